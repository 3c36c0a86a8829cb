Partial Public Class DataSetArchivos_precios_desde_excel_proveedor
    Inherits Global.System.Data.DataSet

    Private tableTABLA_EXCEL As TABLA_EXCELDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_precios_desde_excel_proveedor"
        Me.tableTABLA_EXCEL = New TABLA_EXCELDataTable()
        MyBase.Tables.Add(Me.tableTABLA_EXCEL)
    End Sub

    Public ReadOnly Property TABLA_EXCEL() As TABLA_EXCELDataTable
        Get
            Return Me.tableTABLA_EXCEL
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_precios_desde_excel_proveedor = CType(MyBase.Clone(), DataSetArchivos_precios_desde_excel_proveedor)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_EXCEL = CType(MyBase.Tables("TABLA_EXCEL"), TABLA_EXCELDataTable)
        If Me.tableTABLA_EXCEL IsNot Nothing Then Me.tableTABLA_EXCEL.InitVars()
    End Sub

    Partial Public Class TABLA_EXCELDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_EXCELRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnCODIGO_INTERNO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_INTERNO As Global.System.Data.DataColumn
        Private columnFLAG_OK As Global.System.Data.DataColumn
        Private columnOBSERVACIONES As Global.System.Data.DataColumn
        Private columnPRECIO_NETO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_EXCEL"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property CODIGO_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_INTERNO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_INTERNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_INTERNO
            End Get
        End Property

        Public ReadOnly Property FLAG_OKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFLAG_OK
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBSERVACIONES
            End Get
        End Property

        Public ReadOnly Property PRECIO_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRECIO_NETO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_EXCELRow
            Get
                Return CType(Me.Rows(index), TABLA_EXCELRow)
            End Get
        End Property

        Public Sub AddTABLA_EXCELRow(ByVal row As TABLA_EXCELRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_EXCELRow() As TABLA_EXCELRow
            Return CType(Me.NewRow(), TABLA_EXCELRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_EXCELDataTable = CType(MyBase.Clone(), TABLA_EXCELDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_EXCELDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnCODIGO_INTERNO = MyBase.Columns("CODIGO_INTERNO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_INTERNO = MyBase.Columns("DESCRIPCION_INTERNO")
            Me.columnFLAG_OK = MyBase.Columns("FLAG_OK")
            Me.columnOBSERVACIONES = MyBase.Columns("OBSERVACIONES")
            Me.columnPRECIO_NETO = MyBase.Columns("PRECIO_NETO")
        End Sub

        Public Function FindByCODIGO(ByVal CODIGO As String) As TABLA_EXCELRow
            Return CType(Me.Rows.Find(New Object() {CODIGO}), TABLA_EXCELRow)
        End Function

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnCODIGO_INTERNO = New Global.System.Data.DataColumn("CODIGO_INTERNO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_INTERNO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_INTERNO = New Global.System.Data.DataColumn("DESCRIPCION_INTERNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_INTERNO)
            Me.columnFLAG_OK = New Global.System.Data.DataColumn("FLAG_OK", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFLAG_OK)
            Me.columnOBSERVACIONES = New Global.System.Data.DataColumn("OBSERVACIONES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBSERVACIONES)
            Me.columnPRECIO_NETO = New Global.System.Data.DataColumn("PRECIO_NETO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRECIO_NETO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnCODIGO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_EXCELRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_EXCELRow)
        End Function
    End Class

    Partial Public Class TABLA_EXCELRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_EXCEL As TABLA_EXCELDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_EXCEL = CType(Me.Table, TABLA_EXCELDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_EXCEL.CODIGOColumn) = value
            End Set
        End Property

        Public Property CODIGO_INTERNO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.CODIGO_INTERNOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO_INTERNO' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_EXCEL.CODIGO_INTERNOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_EXCEL.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_INTERNO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.DESCRIPCION_INTERNOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_INTERNO' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_EXCEL.DESCRIPCION_INTERNOColumn) = value
            End Set
        End Property

        Public Property FLAG_OK() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.FLAG_OKColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FLAG_OK' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_EXCEL.FLAG_OKColumn) = value
            End Set
        End Property

        Public Property OBSERVACIONES() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.OBSERVACIONESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'OBSERVACIONES' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_EXCEL.OBSERVACIONESColumn) = value
            End Set
        End Property

        Public Property PRECIO_NETO() As Double
            Get
                Try
                    Return CType(Me(Me.tableTABLA_EXCEL.PRECIO_NETOColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PRECIO_NETO' de la tabla 'TABLA_EXCEL' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableTABLA_EXCEL.PRECIO_NETOColumn) = value
            End Set
        End Property
    End Class
End Class
