Partial Public Class DataSetMovimientos_compras_facturas_ordenes_compra
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
    Private tableORDENES_COMPRA As ORDENES_COMPRADataTable
    Private tableRESUMEN_ORDENES_COMPRA_ITEMS As RESUMEN_ORDENES_COMPRA_ITEMSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_facturas_ordenes_compra"
        Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = New COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)
        Me.tableORDENES_COMPRA = New ORDENES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableORDENES_COMPRA)
        Me.tableRESUMEN_ORDENES_COMPRA_ITEMS = New RESUMEN_ORDENES_COMPRA_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS)
    End Sub

    Public ReadOnly Property COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS() As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS
        End Get
    End Property

    Public ReadOnly Property ORDENES_COMPRA() As ORDENES_COMPRADataTable
        Get
            Return Me.tableORDENES_COMPRA
        End Get
    End Property

    Public ReadOnly Property RESUMEN_ORDENES_COMPRA_ITEMS() As RESUMEN_ORDENES_COMPRA_ITEMSDataTable
        Get
            Return Me.tableRESUMEN_ORDENES_COMPRA_ITEMS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_facturas_ordenes_compra = CType(MyBase.Clone(), DataSetMovimientos_compras_facturas_ordenes_compra)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = CType(MyBase.Tables("COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS"), COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable)
        If Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.InitVars()
        Me.tableORDENES_COMPRA = CType(MyBase.Tables("ORDENES_COMPRA"), ORDENES_COMPRADataTable)
        If Me.tableORDENES_COMPRA IsNot Nothing Then Me.tableORDENES_COMPRA.InitVars()
        Me.tableRESUMEN_ORDENES_COMPRA_ITEMS = CType(MyBase.Tables("RESUMEN_ORDENES_COMPRA_ITEMS"), RESUMEN_ORDENES_COMPRA_ITEMSDataTable)
        If Me.tableRESUMEN_ORDENES_COMPRA_ITEMS IsNot Nothing Then Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.InitVars()
    End Sub

    Partial Public Class COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnREGISTRO_ORDEN_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON_ORDEN_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property RENGLON_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(ByVal row As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow() As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnREGISTRO_ORDEN_COMPRA = MyBase.Columns("REGISTRO_ORDEN_COMPRA")
            Me.columnRENGLON_ORDEN_COMPRA = MyBase.Columns("RENGLON_ORDEN_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnREGISTRO_ORDEN_COMPRA = New Global.System.Data.DataColumn("REGISTRO_ORDEN_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_COMPRA)
            Me.columnRENGLON_ORDEN_COMPRA = New Global.System.Data.DataColumn("RENGLON_ORDEN_COMPRA", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_ORDEN_COMPRA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = CType(Me.Table, COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_ORDEN_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.REGISTRO_ORDEN_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_COMPRA' de la tabla 'COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.REGISTRO_ORDEN_COMPRAColumn) = value
            End Set
        End Property

        Public Property RENGLON_ORDEN_COMPRA() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLON_ORDEN_COMPRAColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_ORDEN_COMPRA' de la tabla 'COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLON_ORDEN_COMPRAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ORDENES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of ORDENES_COMPRARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnREGISTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ORDENES_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ORDENES_COMPRARow
            Get
                Return CType(Me.Rows(index), ORDENES_COMPRARow)
            End Get
        End Property

        Public Sub AddORDENES_COMPRARow(ByVal row As ORDENES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewORDENES_COMPRARow() As ORDENES_COMPRARow
            Return CType(Me.NewRow(), ORDENES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ORDENES_COMPRADataTable = CType(MyBase.Clone(), ORDENES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ORDENES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
        End Sub

        Public Function FindByREGISTRO(ByVal REGISTRO As Integer) As ORDENES_COMPRARow
            Return CType(Me.Rows.Find(New Object() {REGISTRO}), ORDENES_COMPRARow)
        End Function

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnREGISTRO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ORDENES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ORDENES_COMPRARow)
        End Function
    End Class

    Partial Public Class ORDENES_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableORDENES_COMPRA As ORDENES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableORDENES_COMPRA = CType(Me.Table, ORDENES_COMPRADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableORDENES_COMPRA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableORDENES_COMPRA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableORDENES_COMPRA.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableORDENES_COMPRA.REGISTROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class RESUMEN_ORDENES_COMPRA_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMEN_ORDENES_COMPRA_ITEMSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        Private columnPRECIO As Global.System.Data.DataColumn
        Private columnTOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN_ORDENES_COMPRA_ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property

        Public ReadOnly Property PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO
            End Get
        End Property

        Public ReadOnly Property TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMEN_ORDENES_COMPRA_ITEMSRow
            Get
                Return CType(Me.Rows(index), RESUMEN_ORDENES_COMPRA_ITEMSRow)
            End Get
        End Property

        Public Sub AddRESUMEN_ORDENES_COMPRA_ITEMSRow(ByVal row As RESUMEN_ORDENES_COMPRA_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMEN_ORDENES_COMPRA_ITEMSRow() As RESUMEN_ORDENES_COMPRA_ITEMSRow
            Return CType(Me.NewRow(), RESUMEN_ORDENES_COMPRA_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMEN_ORDENES_COMPRA_ITEMSDataTable = CType(MyBase.Clone(), RESUMEN_ORDENES_COMPRA_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMEN_ORDENES_COMPRA_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
            Me.columnPRECIO = MyBase.Columns("PRECIO")
            Me.columnTOTAL = MyBase.Columns("TOTAL")
        End Sub

        Public Function FindByCODIGO(ByVal CODIGO As String) As RESUMEN_ORDENES_COMPRA_ITEMSRow
            Return CType(Me.Rows.Find(New Object() {CODIGO}), RESUMEN_ORDENES_COMPRA_ITEMSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
            Me.columnPRECIO = New Global.System.Data.DataColumn("PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO)
            Me.columnTOTAL = New Global.System.Data.DataColumn("TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMEN_ORDENES_COMPRA_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMEN_ORDENES_COMPRA_ITEMSRow)
        End Function
    End Class

    Partial Public Class RESUMEN_ORDENES_COMPRA_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableRESUMEN_ORDENES_COMPRA_ITEMS As RESUMEN_ORDENES_COMPRA_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN_ORDENES_COMPRA_ITEMS = CType(Me.Table, RESUMEN_ORDENES_COMPRA_ITEMSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.OBSERVACIONESColumn) = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.PRECIOColumn) = value
            End Set
        End Property

        Public Property TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL' de la tabla 'RESUMEN_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN_ORDENES_COMPRA_ITEMS.TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
