Partial Public Class DataSetListados_ddjj_iibb_facturacion
    Inherits Global.System.Data.DataSet

    Private tableLIQUIDACION_DDJJ_IIBB As LIQUIDACION_DDJJ_IIBBDataTable
    Private tableRESUMEN As RESUMENDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_ddjj_iibb_facturacion"
        Me.tableLIQUIDACION_DDJJ_IIBB = New LIQUIDACION_DDJJ_IIBBDataTable()
        MyBase.Tables.Add(Me.tableLIQUIDACION_DDJJ_IIBB)
        Me.tableRESUMEN = New RESUMENDataTable()
        MyBase.Tables.Add(Me.tableRESUMEN)
    End Sub

    Public ReadOnly Property LIQUIDACION_DDJJ_IIBB() As LIQUIDACION_DDJJ_IIBBDataTable
        Get
            Return Me.tableLIQUIDACION_DDJJ_IIBB
        End Get
    End Property

    Public ReadOnly Property RESUMEN() As RESUMENDataTable
        Get
            Return Me.tableRESUMEN
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_ddjj_iibb_facturacion = CType(MyBase.Clone(), DataSetListados_ddjj_iibb_facturacion)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableLIQUIDACION_DDJJ_IIBB = CType(MyBase.Tables("LIQUIDACION_DDJJ_IIBB"), LIQUIDACION_DDJJ_IIBBDataTable)
        If Me.tableLIQUIDACION_DDJJ_IIBB IsNot Nothing Then Me.tableLIQUIDACION_DDJJ_IIBB.InitVars()
        Me.tableRESUMEN = CType(MyBase.Tables("RESUMEN"), RESUMENDataTable)
        If Me.tableRESUMEN IsNot Nothing Then Me.tableRESUMEN.InitVars()
    End Sub

    Partial Public Class LIQUIDACION_DDJJ_IIBBDataTable
        Inherits Global.System.Data.TypedTableBase(Of LIQUIDACION_DDJJ_IIBBRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "LIQUIDACION_DDJJ_IIBB"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LIQUIDACION_DDJJ_IIBBRow
            Get
                Return CType(Me.Rows(index), LIQUIDACION_DDJJ_IIBBRow)
            End Get
        End Property

        Public Sub AddLIQUIDACION_DDJJ_IIBBRow(ByVal row As LIQUIDACION_DDJJ_IIBBRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewLIQUIDACION_DDJJ_IIBBRow() As LIQUIDACION_DDJJ_IIBBRow
            Return CType(Me.NewRow(), LIQUIDACION_DDJJ_IIBBRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LIQUIDACION_DDJJ_IIBBDataTable = CType(MyBase.Clone(), LIQUIDACION_DDJJ_IIBBDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LIQUIDACION_DDJJ_IIBBDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LIQUIDACION_DDJJ_IIBBRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LIQUIDACION_DDJJ_IIBBRow)
        End Function
    End Class

    Partial Public Class LIQUIDACION_DDJJ_IIBBRow
        Inherits Global.System.Data.DataRow

        Private tableLIQUIDACION_DDJJ_IIBB As LIQUIDACION_DDJJ_IIBBDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLIQUIDACION_DDJJ_IIBB = CType(Me.Table, LIQUIDACION_DDJJ_IIBBDataTable)
        End Sub
    End Class

    Partial Public Class RESUMENDataTable
        Inherits Global.System.Data.TypedTableBase(Of RESUMENRow)

        Private columnANIO As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_CONDICION_IIBB As Global.System.Data.DataColumn
        Private columnMES As Global.System.Data.DataColumn
        Private columnPORCENTAJE_IIBB As Global.System.Data.DataColumn
        Private columnREGISTRO_CUIT As Global.System.Data.DataColumn
        Private columnTIPO_CONDICION_IIBB As Global.System.Data.DataColumn
        Private columnTOTAL_IMPUESTO As Global.System.Data.DataColumn
        Private columnTOTAL_NETO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESUMEN"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ANIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANIO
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

        Public ReadOnly Property DESCRIPCION_TIPO_CONDICION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_CONDICION_IIBB
            End Get
        End Property

        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
            End Get
        End Property

        Public ReadOnly Property PORCENTAJE_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPORCENTAJE_IIBB
            End Get
        End Property

        Public ReadOnly Property REGISTRO_CUITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO_CUIT
            End Get
        End Property

        Public ReadOnly Property TIPO_CONDICION_IIBBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_CONDICION_IIBB
            End Get
        End Property

        Public ReadOnly Property TOTAL_IMPUESTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_IMPUESTO
            End Get
        End Property

        Public ReadOnly Property TOTAL_NETOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_NETO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESUMENRow
            Get
                Return CType(Me.Rows(index), RESUMENRow)
            End Get
        End Property

        Public Sub AddRESUMENRow(ByVal row As RESUMENRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESUMENRow() As RESUMENRow
            Return CType(Me.NewRow(), RESUMENRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESUMENDataTable = CType(MyBase.Clone(), RESUMENDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESUMENDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnANIO = MyBase.Columns("ANIO")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_TIPO_CONDICION_IIBB = MyBase.Columns("DESCRIPCION_TIPO_CONDICION_IIBB")
            Me.columnMES = MyBase.Columns("MES")
            Me.columnPORCENTAJE_IIBB = MyBase.Columns("PORCENTAJE_IIBB")
            Me.columnREGISTRO_CUIT = MyBase.Columns("REGISTRO_CUIT")
            Me.columnTIPO_CONDICION_IIBB = MyBase.Columns("TIPO_CONDICION_IIBB")
            Me.columnTOTAL_IMPUESTO = MyBase.Columns("TOTAL_IMPUESTO")
            Me.columnTOTAL_NETO = MyBase.Columns("TOTAL_NETO")
        End Sub

        Private Sub InitClass()
            Me.columnANIO = New Global.System.Data.DataColumn("ANIO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANIO)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_TIPO_CONDICION_IIBB = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_CONDICION_IIBB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_CONDICION_IIBB)
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
            Me.columnPORCENTAJE_IIBB = New Global.System.Data.DataColumn("PORCENTAJE_IIBB", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPORCENTAJE_IIBB)
            Me.columnREGISTRO_CUIT = New Global.System.Data.DataColumn("REGISTRO_CUIT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO_CUIT)
            Me.columnTIPO_CONDICION_IIBB = New Global.System.Data.DataColumn("TIPO_CONDICION_IIBB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_CONDICION_IIBB)
            Me.columnTOTAL_IMPUESTO = New Global.System.Data.DataColumn("TOTAL_IMPUESTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_IMPUESTO)
            Me.columnTOTAL_NETO = New Global.System.Data.DataColumn("TOTAL_NETO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_NETO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESUMENRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESUMENRow)
        End Function
    End Class

    Partial Public Class RESUMENRow
        Inherits Global.System.Data.DataRow

        Private tableRESUMEN As RESUMENDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESUMEN = CType(Me.Table, RESUMENDataTable)
        End Sub

        Public Property ANIO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.ANIOColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ANIO' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRESUMEN.ANIOColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_CONDICION_IIBB() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.DESCRIPCION_TIPO_CONDICION_IIBBColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_CONDICION_IIBB' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.DESCRIPCION_TIPO_CONDICION_IIBBColumn) = value
            End Set
        End Property

        Public Property MES() As String
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.MESColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'MES' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESUMEN.MESColumn) = value
            End Set
        End Property

        Public Property PORCENTAJE_IIBB() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.PORCENTAJE_IIBBColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PORCENTAJE_IIBB' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN.PORCENTAJE_IIBBColumn) = value
            End Set
        End Property

        Public Property REGISTRO_CUIT() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.REGISTRO_CUITColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO_CUIT' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRESUMEN.REGISTRO_CUITColumn) = value
            End Set
        End Property

        Public Property TIPO_CONDICION_IIBB() As Integer
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.TIPO_CONDICION_IIBBColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_CONDICION_IIBB' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableRESUMEN.TIPO_CONDICION_IIBBColumn) = value
            End Set
        End Property

        Public Property TOTAL_IMPUESTO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.TOTAL_IMPUESTOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_IMPUESTO' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN.TOTAL_IMPUESTOColumn) = value
            End Set
        End Property

        Public Property TOTAL_NETO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRESUMEN.TOTAL_NETOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_NETO' de la tabla 'RESUMEN' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRESUMEN.TOTAL_NETOColumn) = value
            End Set
        End Property
    End Class
End Class
