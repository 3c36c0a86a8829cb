Partial Public Class DataSetArchivos_parametros_locales_comprobantes
    Inherits Global.System.Data.DataSet

    Private tableCOMPROBANTES As COMPROBANTESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_parametros_locales_comprobantes"
        Me.tableCOMPROBANTES = New COMPROBANTESDataTable()
        MyBase.Tables.Add(Me.tableCOMPROBANTES)
    End Sub

    Public ReadOnly Property COMPROBANTES() As COMPROBANTESDataTable
        Get
            Return Me.tableCOMPROBANTES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_parametros_locales_comprobantes = CType(MyBase.Clone(), DataSetArchivos_parametros_locales_comprobantes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPROBANTES = CType(MyBase.Tables("COMPROBANTES"), COMPROBANTESDataTable)
        If Me.tableCOMPROBANTES IsNot Nothing Then Me.tableCOMPROBANTES.InitVars()
    End Sub

    Partial Public Class COMPROBANTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPROBANTESRow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnDESCRIPCION_TIPO_FORMA_EMISION_FACTURA As Global.System.Data.DataColumn
        Private columnPUNTO_VENTA As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPROBANTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property DESCRIPCION_TIPO_FORMA_EMISION_FACTURAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_FORMA_EMISION_FACTURA
            End Get
        End Property

        Public ReadOnly Property PUNTO_VENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPUNTO_VENTA
            End Get
        End Property

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPROBANTESRow
            Get
                Return CType(Me.Rows(index), COMPROBANTESRow)
            End Get
        End Property

        Public Sub AddCOMPROBANTESRow(ByVal row As COMPROBANTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPROBANTESRow() As COMPROBANTESRow
            Return CType(Me.NewRow(), COMPROBANTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPROBANTESDataTable = CType(MyBase.Clone(), COMPROBANTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPROBANTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION_FACTURA = MyBase.Columns("DESCRIPCION_TIPO_FORMA_EMISION_FACTURA")
            Me.columnPUNTO_VENTA = MyBase.Columns("PUNTO_VENTA")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnDESCRIPCION_TIPO_FORMA_EMISION_FACTURA = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_FORMA_EMISION_FACTURA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_FORMA_EMISION_FACTURA)
            Me.columnPUNTO_VENTA = New Global.System.Data.DataColumn("PUNTO_VENTA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNTO_VENTA)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPROBANTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPROBANTESRow)
        End Function
    End Class

    Partial Public Class COMPROBANTESRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPROBANTES As COMPROBANTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPROBANTES = CType(Me.Table, COMPROBANTESDataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION_TIPO_FORMA_EMISION_FACTURA() As String
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.DESCRIPCION_TIPO_FORMA_EMISION_FACTURAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_FORMA_EMISION_FACTURA' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCOMPROBANTES.DESCRIPCION_TIPO_FORMA_EMISION_FACTURAColumn) = value
            End Set
        End Property

        Public Property PUNTO_VENTA() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.PUNTO_VENTAColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PUNTO_VENTA' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableCOMPROBANTES.PUNTO_VENTAColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableCOMPROBANTES.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'COMPROBANTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableCOMPROBANTES.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
