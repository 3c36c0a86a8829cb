Partial Public Class DataSetArchivos_items_venta
    Inherits Global.System.Data.DataSet

    Private tableTABLA_ITEMS_VENTA_BULTOS As TABLA_ITEMS_VENTA_BULTOSDataTable
    Private tableTABLA_ITEMS_VENTA_ESTRUCTURA As TABLA_ITEMS_VENTA_ESTRUCTURADataTable
    Private tableTABLA_ITEMS_VENTA_PRECIOS As TABLA_ITEMS_VENTA_PRECIOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_items_venta"
        Me.tableTABLA_ITEMS_VENTA_BULTOS = New TABLA_ITEMS_VENTA_BULTOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA_BULTOS)
        Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA = New TABLA_ITEMS_VENTA_ESTRUCTURADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA)
        Me.tableTABLA_ITEMS_VENTA_PRECIOS = New TABLA_ITEMS_VENTA_PRECIOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA_PRECIOS)
    End Sub

    Public ReadOnly Property TABLA_ITEMS_VENTA_BULTOS() As TABLA_ITEMS_VENTA_BULTOSDataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA_BULTOS
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA_ESTRUCTURA() As TABLA_ITEMS_VENTA_ESTRUCTURADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA_PRECIOS() As TABLA_ITEMS_VENTA_PRECIOSDataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA_PRECIOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_items_venta = CType(MyBase.Clone(), DataSetArchivos_items_venta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_ITEMS_VENTA_BULTOS = CType(MyBase.Tables("TABLA_ITEMS_VENTA_BULTOS"), TABLA_ITEMS_VENTA_BULTOSDataTable)
        If Me.tableTABLA_ITEMS_VENTA_BULTOS IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA_BULTOS.InitVars()
        Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA = CType(MyBase.Tables("TABLA_ITEMS_VENTA_ESTRUCTURA"), TABLA_ITEMS_VENTA_ESTRUCTURADataTable)
        If Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA.InitVars()
        Me.tableTABLA_ITEMS_VENTA_PRECIOS = CType(MyBase.Tables("TABLA_ITEMS_VENTA_PRECIOS"), TABLA_ITEMS_VENTA_PRECIOSDataTable)
        If Me.tableTABLA_ITEMS_VENTA_PRECIOS IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA_PRECIOS.InitVars()
    End Sub

    Partial Public Class TABLA_ITEMS_VENTA_BULTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTA_BULTOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnPORCENTAJE_PRECIO As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA_BULTOS"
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

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_PRECIO
            End Get
        End Property

        Public ReadOnly Property UNIDAD_MEDIDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIDAD_MEDIDA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTA_BULTOSRow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTA_BULTOSRow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTA_BULTOSRow(ByVal row As TABLA_ITEMS_VENTA_BULTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTA_BULTOSRow() As TABLA_ITEMS_VENTA_BULTOSRow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTA_BULTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTA_BULTOSDataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTA_BULTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTA_BULTOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnPORCENTAJE_PRECIO = MyBase.Columns("PORCENTAJE_PRECIO")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Public Function FindByCODIGO(ByVal CODIGO As String) As TABLA_ITEMS_VENTA_BULTOSRow
            Return CType(Me.Rows.Find(New Object() {CODIGO}), TABLA_ITEMS_VENTA_BULTOSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnPORCENTAJE_PRECIO = New Global.System.Data.DataColumn("PORCENTAJE_PRECIO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_PRECIO)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTA_BULTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTA_BULTOSRow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_BULTOSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA_BULTOS As TABLA_ITEMS_VENTA_BULTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA_BULTOS = CType(Me.Table, TABLA_ITEMS_VENTA_BULTOSDataTable)
        End Sub

        Public Property CANTIDAD() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.CANTIDADColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'TABLA_ITEMS_VENTA_BULTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA_BULTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ITEMS_VENTA_BULTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_PRECIO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.PORCENTAJE_PRECIOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_PRECIO' de la tabla 'TABLA_ITEMS_VENTA_BULTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.PORCENTAJE_PRECIOColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'TABLA_ITEMS_VENTA_BULTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_BULTOS.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_ESTRUCTURADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTA_ESTRUCTURARow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA_ESTRUCTURA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTA_ESTRUCTURARow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTA_ESTRUCTURARow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTA_ESTRUCTURARow(ByVal row As TABLA_ITEMS_VENTA_ESTRUCTURARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTA_ESTRUCTURARow() As TABLA_ITEMS_VENTA_ESTRUCTURARow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTA_ESTRUCTURARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTA_ESTRUCTURADataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTA_ESTRUCTURADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTA_ESTRUCTURADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTA_ESTRUCTURARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTA_ESTRUCTURARow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_ESTRUCTURARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA_ESTRUCTURA As TABLA_ITEMS_VENTA_ESTRUCTURADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA_ESTRUCTURA = CType(Me.Table, TABLA_ITEMS_VENTA_ESTRUCTURADataTable)
        End Sub
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_PRECIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTA_PRECIOSRow)

        Private columnCANTIDAD As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_ACTUALIZACION_PRECIO As Global.System.Data.DataColumn
        Private columnFECHA As Global.System.Data.DataColumn
        Private columnPORCENTAJE_DIFERENCIAL As Global.System.Data.DataColumn
        Private columnPORCENTAJE_UTILIDADES As Global.System.Data.DataColumn
        Private columnPRECIO_FINAL As Global.System.Data.DataColumn
        Private columnPRECIO_NETO As Global.System.Data.DataColumn
        Private columnTIPO_ACTUALIZACION_PRECIO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA_PRECIOS"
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

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_ACTUALIZACION_PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_ACTUALIZACION_PRECIO
            End Get
        End Property

        Public ReadOnly Property FECHAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_DIFERENCIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_DIFERENCIAL
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_UTILIDADESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_UTILIDADES
            End Get
        End Property

        Public ReadOnly Property PRECIO_FINALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_FINAL
            End Get
        End Property

        Public ReadOnly Property PRECIO_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_NETO
            End Get
        End Property

        Public ReadOnly Property TIPO_ACTUALIZACION_PRECIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ACTUALIZACION_PRECIO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTA_PRECIOSRow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTA_PRECIOSRow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTA_PRECIOSRow(ByVal row As TABLA_ITEMS_VENTA_PRECIOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTA_PRECIOSRow() As TABLA_ITEMS_VENTA_PRECIOSRow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTA_PRECIOSRow)
        End Function

        Public Sub RemoveTABLA_ITEMS_VENTA_PRECIOSRow(ByVal row As TABLA_ITEMS_VENTA_PRECIOSRow)
            Me.Rows.Remove(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTA_PRECIOSDataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTA_PRECIOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTA_PRECIOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCANTIDAD = MyBase.Columns("CANTIDAD")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_TIPO_ACTUALIZACION_PRECIO = MyBase.Columns("DESCRIPCION_TIPO_ACTUALIZACION_PRECIO")
            Me.columnFECHA = MyBase.Columns("FECHA")
            Me.columnPORCENTAJE_DIFERENCIAL = MyBase.Columns("PORCENTAJE_DIFERENCIAL")
            Me.columnPORCENTAJE_UTILIDADES = MyBase.Columns("PORCENTAJE_UTILIDADES")
            Me.columnPRECIO_FINAL = MyBase.Columns("PRECIO_FINAL")
            Me.columnPRECIO_NETO = MyBase.Columns("PRECIO_NETO")
            Me.columnTIPO_ACTUALIZACION_PRECIO = MyBase.Columns("TIPO_ACTUALIZACION_PRECIO")
        End Sub

        Public Function FindByCODIGO(ByVal CODIGO As Integer) As TABLA_ITEMS_VENTA_PRECIOSRow
            Return CType(Me.Rows.Find(New Object() {CODIGO}), TABLA_ITEMS_VENTA_PRECIOSRow)
        End Function

        Private Sub InitClass()
            Me.columnCANTIDAD = New Global.System.Data.DataColumn("CANTIDAD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCANTIDAD)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_TIPO_ACTUALIZACION_PRECIO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_ACTUALIZACION_PRECIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_ACTUALIZACION_PRECIO)
            Me.columnFECHA = New Global.System.Data.DataColumn("FECHA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA)
            Me.columnPORCENTAJE_DIFERENCIAL = New Global.System.Data.DataColumn("PORCENTAJE_DIFERENCIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_DIFERENCIAL)
            Me.columnPORCENTAJE_UTILIDADES = New Global.System.Data.DataColumn("PORCENTAJE_UTILIDADES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_UTILIDADES)
            Me.columnPRECIO_FINAL = New Global.System.Data.DataColumn("PRECIO_FINAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_FINAL)
            Me.columnPRECIO_NETO = New Global.System.Data.DataColumn("PRECIO_NETO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_NETO)
            Me.columnTIPO_ACTUALIZACION_PRECIO = New Global.System.Data.DataColumn("TIPO_ACTUALIZACION_PRECIO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ACTUALIZACION_PRECIO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTA_PRECIOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTA_PRECIOSRow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_PRECIOSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA_PRECIOS As TABLA_ITEMS_VENTA_PRECIOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA_PRECIOS = CType(Me.Table, TABLA_ITEMS_VENTA_PRECIOSDataTable)
        End Sub

        Public Property CANTIDAD() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CANTIDADColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CANTIDAD' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CANTIDADColumn) = value
            End Set
        End Property

        Public Property CODIGO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CODIGOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_ACTUALIZACION_PRECIO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.DESCRIPCION_TIPO_ACTUALIZACION_PRECIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_ACTUALIZACION_PRECIO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.DESCRIPCION_TIPO_ACTUALIZACION_PRECIOColumn) = value
            End Set
        End Property

        Public Property FECHA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.FECHAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.FECHAColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_DIFERENCIAL() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_DIFERENCIALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_DIFERENCIAL' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_DIFERENCIALColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_UTILIDADES() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_UTILIDADESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_UTILIDADES' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_UTILIDADESColumn) = value
            End Set
        End Property

        Public Property PRECIO_FINAL() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_FINALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_FINAL' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_FINALColumn) = value
            End Set
        End Property

        Public Property PRECIO_NETO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_NETOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_NETO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_NETOColumn) = value
            End Set
        End Property

        Public Property TIPO_ACTUALIZACION_PRECIO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_ACTUALIZACION_PRECIO' de la tabla 'TABLA_ITEMS_VENTA_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIOColumn) = value
            End Set
        End Property

        Public Function IsFECHANull() As Boolean
            Return Me.IsNull(Me.tableTABLA_ITEMS_VENTA_PRECIOS.FECHAColumn)
        End Function

        Public Function IsPRECIO_NETONull() As Boolean
            Return Me.IsNull(Me.tableTABLA_ITEMS_VENTA_PRECIOS.PRECIO_NETOColumn)
        End Function

        Public Function IsTIPO_ACTUALIZACION_PRECIONull() As Boolean
            Return Me.IsNull(Me.tableTABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIOColumn)
        End Function
    End Class
End Class
