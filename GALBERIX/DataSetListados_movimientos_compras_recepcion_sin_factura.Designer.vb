Partial Public Class DataSetListados_movimientos_compras_recepcion_sin_factura
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_COMPRAS_RECEPCION As REGISTROS_COMPRAS_RECEPCIONDataTable
    Private tableREGISTROS_TABLA_ITEMS_VENTA As REGISTROS_TABLA_ITEMS_VENTADataTable
    Private tableREGISTROS_TABLA_PROVEEDORES As REGISTROS_TABLA_PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_recepcion_sin_factura"
        Me.tableREGISTROS_COMPRAS_RECEPCION = New REGISTROS_COMPRAS_RECEPCIONDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_COMPRAS_RECEPCION)
        Me.tableREGISTROS_TABLA_ITEMS_VENTA = New REGISTROS_TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_TABLA_ITEMS_VENTA)
        Me.tableREGISTROS_TABLA_PROVEEDORES = New REGISTROS_TABLA_PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_TABLA_PROVEEDORES)
    End Sub

    Public ReadOnly Property REGISTROS_COMPRAS_RECEPCION() As REGISTROS_COMPRAS_RECEPCIONDataTable
        Get
            Return Me.tableREGISTROS_COMPRAS_RECEPCION
        End Get
    End Property

    Public ReadOnly Property REGISTROS_TABLA_ITEMS_VENTA() As REGISTROS_TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableREGISTROS_TABLA_ITEMS_VENTA
        End Get
    End Property

    Public ReadOnly Property REGISTROS_TABLA_PROVEEDORES() As REGISTROS_TABLA_PROVEEDORESDataTable
        Get
            Return Me.tableREGISTROS_TABLA_PROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_recepcion_sin_factura = CType(MyBase.Clone(), DataSetListados_movimientos_compras_recepcion_sin_factura)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_COMPRAS_RECEPCION = CType(MyBase.Tables("REGISTROS_COMPRAS_RECEPCION"), REGISTROS_COMPRAS_RECEPCIONDataTable)
        If Me.tableREGISTROS_COMPRAS_RECEPCION IsNot Nothing Then Me.tableREGISTROS_COMPRAS_RECEPCION.InitVars()
        Me.tableREGISTROS_TABLA_ITEMS_VENTA = CType(MyBase.Tables("REGISTROS_TABLA_ITEMS_VENTA"), REGISTROS_TABLA_ITEMS_VENTADataTable)
        If Me.tableREGISTROS_TABLA_ITEMS_VENTA IsNot Nothing Then Me.tableREGISTROS_TABLA_ITEMS_VENTA.InitVars()
        Me.tableREGISTROS_TABLA_PROVEEDORES = CType(MyBase.Tables("REGISTROS_TABLA_PROVEEDORES"), REGISTROS_TABLA_PROVEEDORESDataTable)
        If Me.tableREGISTROS_TABLA_PROVEEDORES IsNot Nothing Then Me.tableREGISTROS_TABLA_PROVEEDORES.InitVars()
    End Sub

    Partial Public Class REGISTROS_COMPRAS_RECEPCIONDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_COMPRAS_RECEPCIONRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_COMPRAS_RECEPCION"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_COMPRAS_RECEPCIONRow
            Get
                Return CType(Me.Rows(index), REGISTROS_COMPRAS_RECEPCIONRow)
            End Get
        End Property

        Public Sub AddREGISTROS_COMPRAS_RECEPCIONRow(ByVal row As REGISTROS_COMPRAS_RECEPCIONRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_COMPRAS_RECEPCIONRow() As REGISTROS_COMPRAS_RECEPCIONRow
            Return CType(Me.NewRow(), REGISTROS_COMPRAS_RECEPCIONRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_COMPRAS_RECEPCIONDataTable = CType(MyBase.Clone(), REGISTROS_COMPRAS_RECEPCIONDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_COMPRAS_RECEPCIONDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_COMPRAS_RECEPCIONRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_COMPRAS_RECEPCIONRow)
        End Function
    End Class

    Partial Public Class REGISTROS_COMPRAS_RECEPCIONRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_COMPRAS_RECEPCION As REGISTROS_COMPRAS_RECEPCIONDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_COMPRAS_RECEPCION = CType(Me.Table, REGISTROS_COMPRAS_RECEPCIONDataTable)
        End Sub
    End Class

    Partial Public Class REGISTROS_TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_TABLA_ITEMS_VENTARow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_TABLA_ITEMS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_TABLA_ITEMS_VENTARow
            Get
                Return CType(Me.Rows(index), REGISTROS_TABLA_ITEMS_VENTARow)
            End Get
        End Property

        Public Sub AddREGISTROS_TABLA_ITEMS_VENTARow(ByVal row As REGISTROS_TABLA_ITEMS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_TABLA_ITEMS_VENTARow() As REGISTROS_TABLA_ITEMS_VENTARow
            Return CType(Me.NewRow(), REGISTROS_TABLA_ITEMS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_TABLA_ITEMS_VENTADataTable = CType(MyBase.Clone(), REGISTROS_TABLA_ITEMS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_TABLA_ITEMS_VENTADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_TABLA_ITEMS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_TABLA_ITEMS_VENTARow)
        End Function
    End Class

    Partial Public Class REGISTROS_TABLA_ITEMS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_TABLA_ITEMS_VENTA As REGISTROS_TABLA_ITEMS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_TABLA_ITEMS_VENTA = CType(Me.Table, REGISTROS_TABLA_ITEMS_VENTADataTable)
        End Sub
    End Class

    Partial Public Class REGISTROS_TABLA_PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_TABLA_PROVEEDORESRow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_TABLA_PROVEEDORES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_TABLA_PROVEEDORESRow
            Get
                Return CType(Me.Rows(index), REGISTROS_TABLA_PROVEEDORESRow)
            End Get
        End Property

        Public Sub AddREGISTROS_TABLA_PROVEEDORESRow(ByVal row As REGISTROS_TABLA_PROVEEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_TABLA_PROVEEDORESRow() As REGISTROS_TABLA_PROVEEDORESRow
            Return CType(Me.NewRow(), REGISTROS_TABLA_PROVEEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_TABLA_PROVEEDORESDataTable = CType(MyBase.Clone(), REGISTROS_TABLA_PROVEEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_TABLA_PROVEEDORESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
        End Sub

        Private Sub InitClass()
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_TABLA_PROVEEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_TABLA_PROVEEDORESRow)
        End Function
    End Class

    Partial Public Class REGISTROS_TABLA_PROVEEDORESRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_TABLA_PROVEEDORES As REGISTROS_TABLA_PROVEEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_TABLA_PROVEEDORES = CType(Me.Table, REGISTROS_TABLA_PROVEEDORESDataTable)
        End Sub

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableREGISTROS_TABLA_PROVEEDORES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'REGISTROS_TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGISTROS_TABLA_PROVEEDORES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGISTROS_TABLA_PROVEEDORES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'REGISTROS_TABLA_PROVEEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGISTROS_TABLA_PROVEEDORES.NUMEROColumn) = value
            End Set
        End Property
    End Class
End Class
