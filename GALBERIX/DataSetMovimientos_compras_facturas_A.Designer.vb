Partial Public Class DataSetMovimientos_compras_facturas_A
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS_FACTURAS_IMPUESTOS As COMPRAS_FACTURAS_IMPUESTOSDataTable
    Private tableCOMPRAS_FACTURAS_ORDENES_COMPRA As COMPRAS_FACTURAS_ORDENES_COMPRADataTable
    Private tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
    Private tableIMPUTACIONES_RECEPCION As IMPUTACIONES_RECEPCIONDataTable
    Private tableITEMS As ITEMSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_facturas_A"
        Me.tableCOMPRAS_FACTURAS_IMPUESTOS = New COMPRAS_FACTURAS_IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_IMPUESTOS)
        Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA = New COMPRAS_FACTURAS_ORDENES_COMPRADataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA)
        Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = New COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS)
        Me.tableIMPUTACIONES_RECEPCION = New IMPUTACIONES_RECEPCIONDataTable()
        MyBase.Tables.Add(Me.tableIMPUTACIONES_RECEPCION)
        Me.tableITEMS = New ITEMSDataTable()
        MyBase.Tables.Add(Me.tableITEMS)
    End Sub

    Public ReadOnly Property COMPRAS_FACTURAS_IMPUESTOS() As COMPRAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_IMPUESTOS
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_ORDENES_COMPRA() As COMPRAS_FACTURAS_ORDENES_COMPRADataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA
        End Get
    End Property

    Public ReadOnly Property COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS() As COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS
        End Get
    End Property

    Public ReadOnly Property IMPUTACIONES_RECEPCION() As IMPUTACIONES_RECEPCIONDataTable
        Get
            Return Me.tableIMPUTACIONES_RECEPCION
        End Get
    End Property

    Public ReadOnly Property ITEMS() As ITEMSDataTable
        Get
            Return Me.tableITEMS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_facturas_A = CType(MyBase.Clone(), DataSetMovimientos_compras_facturas_A)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS_FACTURAS_IMPUESTOS = CType(MyBase.Tables("COMPRAS_FACTURAS_IMPUESTOS"), COMPRAS_FACTURAS_IMPUESTOSDataTable)
        If Me.tableCOMPRAS_FACTURAS_IMPUESTOS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_IMPUESTOS.InitVars()
        Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA = CType(MyBase.Tables("COMPRAS_FACTURAS_ORDENES_COMPRA"), COMPRAS_FACTURAS_ORDENES_COMPRADataTable)
        If Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA.InitVars()
        Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS = CType(MyBase.Tables("COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS"), COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable)
        If Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.InitVars()
        Me.tableIMPUTACIONES_RECEPCION = CType(MyBase.Tables("IMPUTACIONES_RECEPCION"), IMPUTACIONES_RECEPCIONDataTable)
        If Me.tableIMPUTACIONES_RECEPCION IsNot Nothing Then Me.tableIMPUTACIONES_RECEPCION.InitVars()
        Me.tableITEMS = CType(MyBase.Tables("ITEMS"), ITEMSDataTable)
        If Me.tableITEMS IsNot Nothing Then Me.tableITEMS.InitVars()
    End Sub

    Partial Public Class COMPRAS_FACTURAS_IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_IMPUESTOSRow)

        Private columnIMPORTE As Global.System.Data.DataColumn
        Private columnTIPO_IMPUESTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property IMPORTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE
            End Get
        End Property

        Public ReadOnly Property TIPO_IMPUESTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_IMPUESTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_IMPUESTOSRow(ByVal row As COMPRAS_FACTURAS_IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_IMPUESTOSRow() As COMPRAS_FACTURAS_IMPUESTOSRow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_IMPUESTOSDataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIMPORTE = MyBase.Columns("IMPORTE")
            Me.columnTIPO_IMPUESTO = MyBase.Columns("TIPO_IMPUESTO")
        End Sub

        Private Sub InitClass()
            Me.columnIMPORTE = New Global.System.Data.DataColumn("IMPORTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE)
            Me.columnTIPO_IMPUESTO = New Global.System.Data.DataColumn("TIPO_IMPUESTO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_IMPUESTO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_IMPUESTOS As COMPRAS_FACTURAS_IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_IMPUESTOS = CType(Me.Table, COMPRAS_FACTURAS_IMPUESTOSDataTable)
        End Sub

        Public Property IMPORTE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_IMPUESTOS.IMPORTEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE' de la tabla 'COMPRAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCOMPRAS_FACTURAS_IMPUESTOS.IMPORTEColumn) = value
            End Set
        End Property

        Public Property TIPO_IMPUESTO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_IMPUESTO' de la tabla 'COMPRAS_FACTURAS_IMPUESTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class COMPRAS_FACTURAS_ORDENES_COMPRADataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_ORDENES_COMPRARow)

        Private columnREGISTRO_ORDEN_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_ORDENES_COMPRA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTRO_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_ORDENES_COMPRARow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_ORDENES_COMPRARow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_ORDENES_COMPRARow(ByVal row As COMPRAS_FACTURAS_ORDENES_COMPRARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_ORDENES_COMPRARow() As COMPRAS_FACTURAS_ORDENES_COMPRARow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_ORDENES_COMPRARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_ORDENES_COMPRADataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_ORDENES_COMPRADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_ORDENES_COMPRADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO_ORDEN_COMPRA = MyBase.Columns("REGISTRO_ORDEN_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO_ORDEN_COMPRA = New Global.System.Data.DataColumn("REGISTRO_ORDEN_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_COMPRA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_ORDENES_COMPRARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_ORDENES_COMPRARow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_ORDENES_COMPRARow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_ORDENES_COMPRA As COMPRAS_FACTURAS_ORDENES_COMPRADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA = CType(Me.Table, COMPRAS_FACTURAS_ORDENES_COMPRADataTable)
        End Sub

        Public Property REGISTRO_ORDEN_COMPRA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ORDEN_COMPRA' de la tabla 'COMPRAS_FACTURAS_ORDENES_COMPRA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA.REGISTRO_ORDEN_COMPRAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnREGISTRO_ORDEN_COMPRA As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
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

        Public ReadOnly Property REGISTRO_ORDEN_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ORDEN_COMPRA
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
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
            Me.columnREGISTRO_ORDEN_COMPRA = MyBase.Columns("REGISTRO_ORDEN_COMPRA")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnRENGLON_ORDEN_COMPRA = MyBase.Columns("RENGLON_ORDEN_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnREGISTRO_ORDEN_COMPRA = New Global.System.Data.DataColumn("REGISTRO_ORDEN_COMPRA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ORDEN_COMPRA)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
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

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.RENGLONColumn) = value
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

    Partial Public Class IMPUTACIONES_RECEPCIONDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPUTACIONES_RECEPCIONRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnPRECIO As Global.System.Data.DataColumn
        Private columnREGISTRO_RECEPCION As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnRENGLON_RECEPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPUTACIONES_RECEPCION"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_RECEPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_RECEPCION
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property RENGLON_RECEPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON_RECEPCION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPUTACIONES_RECEPCIONRow
            Get
                Return CType(Me.Rows(index), IMPUTACIONES_RECEPCIONRow)
            End Get
        End Property

        Public Sub AddIMPUTACIONES_RECEPCIONRow(ByVal row As IMPUTACIONES_RECEPCIONRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPUTACIONES_RECEPCIONRow() As IMPUTACIONES_RECEPCIONRow
            Return CType(Me.NewRow(), IMPUTACIONES_RECEPCIONRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPUTACIONES_RECEPCIONDataTable = CType(MyBase.Clone(), IMPUTACIONES_RECEPCIONDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPUTACIONES_RECEPCIONDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnPRECIO = MyBase.Columns("PRECIO")
            Me.columnREGISTRO_RECEPCION = MyBase.Columns("REGISTRO_RECEPCION")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnRENGLON_RECEPCION = MyBase.Columns("RENGLON_RECEPCION")
        End Sub

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnPRECIO = New Global.System.Data.DataColumn("PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO)
            Me.columnREGISTRO_RECEPCION = New Global.System.Data.DataColumn("REGISTRO_RECEPCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_RECEPCION)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnRENGLON_RECEPCION = New Global.System.Data.DataColumn("RENGLON_RECEPCION", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON_RECEPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPUTACIONES_RECEPCIONRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPUTACIONES_RECEPCIONRow)
        End Function
    End Class

    Partial Public Class IMPUTACIONES_RECEPCIONRow
        Inherits Global.System.Data.DataRow

        Private tableIMPUTACIONES_RECEPCION As IMPUTACIONES_RECEPCIONDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPUTACIONES_RECEPCION = CType(Me.Table, IMPUTACIONES_RECEPCIONDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_RECEPCION.CANTIDADColumn) = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableIMPUTACIONES_RECEPCION.PRECIOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_RECEPCION() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.REGISTRO_RECEPCIONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_RECEPCION' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_RECEPCION.REGISTRO_RECEPCIONColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableIMPUTACIONES_RECEPCION.RENGLONColumn) = value
            End Set
        End Property

        Public Property RENGLON_RECEPCION() As Integer
            Get
                Try
                    Return CType(Me(Me.tableIMPUTACIONES_RECEPCION.RENGLON_RECEPCIONColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON_RECEPCION' de la tabla 'IMPUTACIONES_RECEPCION' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableIMPUTACIONES_RECEPCION.RENGLON_RECEPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ITEMSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCANTIDAD_ANULADO As Global.System.Data.DataColumn
        Private columnCANTIDAD_REMITIDO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCODIGO_ITEM_PROVEEDOR As Global.System.Data.DataColumn
        Private columnCOEFICIENTE_UNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnIMPORTE_BONIFICACION As Global.System.Data.DataColumn
        Private columnIMPORTE_EXENTO As Global.System.Data.DataColumn
        Private columnIMPORTE_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA As Global.System.Data.DataColumn
        Private columnIMPORTE_IVA_COMPUTABLE As Global.System.Data.DataColumn
        Private columnIMPORTE_NO_GRAVADO As Global.System.Data.DataColumn
        Private columnIMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnPORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnPRECIO As Global.System.Data.DataColumn
        Private columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS As Global.System.Data.DataColumn
        Private columnRENGLON As Global.System.Data.DataColumn
        Private columnTIPO_CONCEPTO As Global.System.Data.DataColumn
        Private columnTIPO_IMPUTACION As Global.System.Data.DataColumn
        Private columnTIPO_ITEM_STOCK As Global.System.Data.DataColumn
        Private columnTIPO_PORCENTAJE_IVA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA_COMPRA As Global.System.Data.DataColumn
        Private columnDETALLE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CANTIDADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_ANULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_ANULADO
            End Get
        End Property

        Public ReadOnly Property CANTIDAD_REMITIDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCANTIDAD_REMITIDO
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property CODIGO_ITEM_PROVEEDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ITEM_PROVEEDOR
            End Get
        End Property

        Public ReadOnly Property COEFICIENTE_UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOEFICIENTE_UNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_BONIFICACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_BONIFICACION
            End Get
        End Property

        Public ReadOnly Property IMPORTE_EXENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_EXENTO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA
            End Get
        End Property

        Public ReadOnly Property IMPORTE_IVA_COMPUTABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_IVA_COMPUTABLE
            End Get
        End Property

        Public ReadOnly Property IMPORTE_NO_GRAVADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_NO_GRAVADO
            End Get
        End Property

        Public ReadOnly Property IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO
            End Get
        End Property

        Public ReadOnly Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS
            End Get
        End Property

        Public ReadOnly Property RENGLONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRENGLON
            End Get
        End Property

        Public ReadOnly Property TIPO_CONCEPTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONCEPTO
            End Get
        End Property

        Public ReadOnly Property TIPO_IMPUTACIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_IMPUTACION
            End Get
        End Property

        Public ReadOnly Property TIPO_ITEM_STOCKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ITEM_STOCK
            End Get
        End Property

        Public ReadOnly Property TIPO_PORCENTAJE_IVAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_PORCENTAJE_IVA
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDA_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA_COMPRA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ITEMSRow
            Get
                Return CType(Me.Rows(index), ITEMSRow)
            End Get
        End Property

        Public Sub AddITEMSRow(ByVal row As ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewITEMSRow() As ITEMSRow
            Return CType(Me.NewRow(), ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ITEMSDataTable = CType(MyBase.Clone(), ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCANTIDAD_ANULADO = MyBase.Columns("CANTIDAD_ANULADO")
            Me.columnCANTIDAD_REMITIDO = MyBase.Columns("CANTIDAD_REMITIDO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCODIGO_ITEM_PROVEEDOR = MyBase.Columns("CODIGO_ITEM_PROVEEDOR")
            Me.columnCOEFICIENTE_UNIDAD_MEDIDA = MyBase.Columns("COEFICIENTE_UNIDAD_MEDIDA")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_TIPO_CONCEPTO = MyBase.Columns("DESCRIPCION_TIPO_CONCEPTO")
            Me.columnIMPORTE_BONIFICACION = MyBase.Columns("IMPORTE_BONIFICACION")
            Me.columnIMPORTE_EXENTO = MyBase.Columns("IMPORTE_EXENTO")
            Me.columnIMPORTE_GRAVADO = MyBase.Columns("IMPORTE_GRAVADO")
            Me.columnIMPORTE_IVA = MyBase.Columns("IMPORTE_IVA")
            Me.columnIMPORTE_IVA_COMPUTABLE = MyBase.Columns("IMPORTE_IVA_COMPUTABLE")
            Me.columnIMPORTE_NO_GRAVADO = MyBase.Columns("IMPORTE_NO_GRAVADO")
            Me.columnIMPORTE_TOTAL = MyBase.Columns("IMPORTE_TOTAL")
            Me.columnPORCENTAJE_IVA = MyBase.Columns("PORCENTAJE_IVA")
            Me.columnPRECIO = MyBase.Columns("PRECIO")
            Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS = MyBase.Columns("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS")
            Me.columnRENGLON = MyBase.Columns("RENGLON")
            Me.columnTIPO_CONCEPTO = MyBase.Columns("TIPO_CONCEPTO")
            Me.columnTIPO_IMPUTACION = MyBase.Columns("TIPO_IMPUTACION")
            Me.columnTIPO_ITEM_STOCK = MyBase.Columns("TIPO_ITEM_STOCK")
            Me.columnTIPO_PORCENTAJE_IVA = MyBase.Columns("TIPO_PORCENTAJE_IVA")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
            Me.columnUNIDAD_MEDIDA_COMPRA = MyBase.Columns("UNIDAD_MEDIDA_COMPRA")
            Me.columnDETALLE = MyBase.Columns("DETALLE")
        End Sub

        Public Function FindByRENGLON(ByVal RENGLON As Short) As ITEMSRow
            Return CType(Me.Rows.Find(New Object() {RENGLON}), ITEMSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCANTIDAD_ANULADO = New Global.System.Data.DataColumn("CANTIDAD_ANULADO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_ANULADO)
            Me.columnCANTIDAD_REMITIDO = New Global.System.Data.DataColumn("CANTIDAD_REMITIDO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD_REMITIDO)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCODIGO_ITEM_PROVEEDOR = New Global.System.Data.DataColumn("CODIGO_ITEM_PROVEEDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ITEM_PROVEEDOR)
            Me.columnCOEFICIENTE_UNIDAD_MEDIDA = New Global.System.Data.DataColumn("COEFICIENTE_UNIDAD_MEDIDA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOEFICIENTE_UNIDAD_MEDIDA)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_TIPO_CONCEPTO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_CONCEPTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_CONCEPTO)
            Me.columnIMPORTE_BONIFICACION = New Global.System.Data.DataColumn("IMPORTE_BONIFICACION", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_BONIFICACION)
            Me.columnIMPORTE_EXENTO = New Global.System.Data.DataColumn("IMPORTE_EXENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_EXENTO)
            Me.columnIMPORTE_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_GRAVADO)
            Me.columnIMPORTE_IVA = New Global.System.Data.DataColumn("IMPORTE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA)
            Me.columnIMPORTE_IVA_COMPUTABLE = New Global.System.Data.DataColumn("IMPORTE_IVA_COMPUTABLE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_IVA_COMPUTABLE)
            Me.columnIMPORTE_NO_GRAVADO = New Global.System.Data.DataColumn("IMPORTE_NO_GRAVADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_NO_GRAVADO)
            Me.columnIMPORTE_TOTAL = New Global.System.Data.DataColumn("IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMPORTE_TOTAL)
            Me.columnIMPORTE_BONIFICACION.DefaultValue = CType(0D, Decimal)
            Me.columnIMPORTE_EXENTO.DefaultValue = CType(0D, Decimal)
            Me.columnIMPORTE_GRAVADO.DefaultValue = CType(0D, Decimal)
            Me.columnIMPORTE_IVA.DefaultValue = CType(0D, Decimal)
            Me.columnIMPORTE_IVA_COMPUTABLE.DefaultValue = CType(0D, Decimal)
            Me.columnIMPORTE_NO_GRAVADO.DefaultValue = CType(0D, Decimal)
            Me.columnIMPORTE_TOTAL.DefaultValue = CType(0D, Decimal)
            Me.columnPORCENTAJE_IVA = New Global.System.Data.DataColumn("PORCENTAJE_IVA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_IVA)
            Me.columnPRECIO = New Global.System.Data.DataColumn("PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO)
            Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS = New Global.System.Data.DataColumn("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_ASIENTOS_COSTOS_CONCEPTOS)
            Me.columnRENGLON = New Global.System.Data.DataColumn("RENGLON", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRENGLON)
            Me.columnTIPO_CONCEPTO = New Global.System.Data.DataColumn("TIPO_CONCEPTO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONCEPTO)
            Me.columnTIPO_IMPUTACION = New Global.System.Data.DataColumn("TIPO_IMPUTACION", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_IMPUTACION)
            Me.columnTIPO_ITEM_STOCK = New Global.System.Data.DataColumn("TIPO_ITEM_STOCK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ITEM_STOCK)
            Me.columnTIPO_PORCENTAJE_IVA = New Global.System.Data.DataColumn("TIPO_PORCENTAJE_IVA", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_PORCENTAJE_IVA)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.columnUNIDAD_MEDIDA_COMPRA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA_COMPRA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA_COMPRA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnRENGLON}
            Me.columnDETALLE = New Global.System.Data.DataColumn("DETALLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnDETALLE.DefaultValue = ""
            MyBase.Columns.Add(Me.columnDETALLE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ITEMSRow)
        End Function
    End Class

    Partial Public Class ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableITEMS As ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableITEMS = CType(Me.Table, ITEMSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_ANULADO() As Double
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_ANULADOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_ANULADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableITEMS.CANTIDAD_ANULADOColumn) = value
            End Set
        End Property

        Public Property CANTIDAD_REMITIDO() As Double
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CANTIDAD_REMITIDOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD_REMITIDO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableITEMS.CANTIDAD_REMITIDOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_ITEM_PROVEEDOR() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.CODIGO_ITEM_PROVEEDORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_ITEM_PROVEEDOR' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.CODIGO_ITEM_PROVEEDORColumn) = value
            End Set
        End Property

        Public Property COEFICIENTE_UNIDAD_MEDIDA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.COEFICIENTE_UNIDAD_MEDIDAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'COEFICIENTE_UNIDAD_MEDIDA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.COEFICIENTE_UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_CONCEPTO() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.DESCRIPCION_TIPO_CONCEPTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_CONCEPTO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.DESCRIPCION_TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_BONIFICACION() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_BONIFICACIONColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_BONIFICACION' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_BONIFICACIONColumn) = value
            End Set
        End Property

        Public Property IMPORTE_EXENTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_EXENTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_EXENTO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_EXENTOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_GRAVADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_IVAColumn) = value
            End Set
        End Property

        Public Property IMPORTE_IVA_COMPUTABLE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_IVA_COMPUTABLEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_IVA_COMPUTABLE' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_IVA_COMPUTABLEColumn) = value
            End Set
        End Property

        Public Property IMPORTE_NO_GRAVADO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_NO_GRAVADOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_NO_GRAVADO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_NO_GRAVADOColumn) = value
            End Set
        End Property

        Public Property IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'IMPORTE_TOTAL' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_IVA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.PORCENTAJE_IVAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_IVA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableITEMS.PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableITEMS.PRECIOColumn) = value
            End Set
        End Property

        Public Property REGISTRO_ASIENTOS_COSTOS_CONCEPTOS() As Integer
            Get
                Try
                    Return CType(Me(Me.tableITEMS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_ASIENTOS_COSTOS_CONCEPTOS' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableITEMS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn) = value
            End Set
        End Property

        Public Property RENGLON() As Short
            Get
                Try
                    Return CType(Me(Me.tableITEMS.RENGLONColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RENGLON' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableITEMS.RENGLONColumn) = value
            End Set
        End Property

        Public Property TIPO_CONCEPTO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableITEMS.TIPO_CONCEPTOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONCEPTO' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableITEMS.TIPO_CONCEPTOColumn) = value
            End Set
        End Property

        Public Property TIPO_IMPUTACION() As Byte
            Get
                Try
                    Return CType(Me(Me.tableITEMS.TIPO_IMPUTACIONColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_IMPUTACION' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableITEMS.TIPO_IMPUTACIONColumn) = value
            End Set
        End Property

        Public Property TIPO_ITEM_STOCK() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.TIPO_ITEM_STOCKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ITEM_STOCK' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.TIPO_ITEM_STOCKColumn) = value
            End Set
        End Property

        Public Property TIPO_PORCENTAJE_IVA() As Byte
            Get
                Try
                    Return CType(Me(Me.tableITEMS.TIPO_PORCENTAJE_IVAColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_PORCENTAJE_IVA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableITEMS.TIPO_PORCENTAJE_IVAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA_COMPRA() As String
            Get
                Try
                    Return CType(Me(Me.tableITEMS.UNIDAD_MEDIDA_COMPRAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA_COMPRA' de la tabla 'ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableITEMS.UNIDAD_MEDIDA_COMPRAColumn) = value
            End Set
        End Property

        Public Function IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull() As Boolean
            Return Me.IsNull(Me.tableITEMS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOSColumn)
        End Function
    End Class
End Class
