Partial Public Class DataSetListados_movimientos_ventas_remitos_sin_factura
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_TABLA_CLIENTES As REGISTROS_TABLA_CLIENTESDataTable
    Private tableREGISTROS_TABLA_ITEMS_VENTA As REGISTROS_TABLA_ITEMS_VENTADataTable
    Private tableREGISTROS_VENTAS_REMITOS As REGISTROS_VENTAS_REMITOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_remitos_sin_factura"
        Me.tableREGISTROS_TABLA_CLIENTES = New REGISTROS_TABLA_CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_TABLA_CLIENTES)
        Me.tableREGISTROS_TABLA_ITEMS_VENTA = New REGISTROS_TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_TABLA_ITEMS_VENTA)
        Me.tableREGISTROS_VENTAS_REMITOS = New REGISTROS_VENTAS_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_VENTAS_REMITOS)
    End Sub

    Public ReadOnly Property REGISTROS_TABLA_CLIENTES() As REGISTROS_TABLA_CLIENTESDataTable
        Get
            Return Me.tableREGISTROS_TABLA_CLIENTES
        End Get
    End Property

    Public ReadOnly Property REGISTROS_TABLA_ITEMS_VENTA() As REGISTROS_TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableREGISTROS_TABLA_ITEMS_VENTA
        End Get
    End Property

    Public ReadOnly Property REGISTROS_VENTAS_REMITOS() As REGISTROS_VENTAS_REMITOSDataTable
        Get
            Return Me.tableREGISTROS_VENTAS_REMITOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_remitos_sin_factura = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_remitos_sin_factura)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_TABLA_CLIENTES = CType(MyBase.Tables("REGISTROS_TABLA_CLIENTES"), REGISTROS_TABLA_CLIENTESDataTable)
        If Me.tableREGISTROS_TABLA_CLIENTES IsNot Nothing Then Me.tableREGISTROS_TABLA_CLIENTES.InitVars()
        Me.tableREGISTROS_TABLA_ITEMS_VENTA = CType(MyBase.Tables("REGISTROS_TABLA_ITEMS_VENTA"), REGISTROS_TABLA_ITEMS_VENTADataTable)
        If Me.tableREGISTROS_TABLA_ITEMS_VENTA IsNot Nothing Then Me.tableREGISTROS_TABLA_ITEMS_VENTA.InitVars()
        Me.tableREGISTROS_VENTAS_REMITOS = CType(MyBase.Tables("REGISTROS_VENTAS_REMITOS"), REGISTROS_VENTAS_REMITOSDataTable)
        If Me.tableREGISTROS_VENTAS_REMITOS IsNot Nothing Then Me.tableREGISTROS_VENTAS_REMITOS.InitVars()
    End Sub

    Partial Public Class REGISTROS_TABLA_CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_TABLA_CLIENTESRow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_TABLA_CLIENTES"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_TABLA_CLIENTESRow
            Get
                Return CType(Me.Rows(index), REGISTROS_TABLA_CLIENTESRow)
            End Get
        End Property

        Public Sub AddREGISTROS_TABLA_CLIENTESRow(ByVal row As REGISTROS_TABLA_CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_TABLA_CLIENTESRow() As REGISTROS_TABLA_CLIENTESRow
            Return CType(Me.NewRow(), REGISTROS_TABLA_CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_TABLA_CLIENTESDataTable = CType(MyBase.Clone(), REGISTROS_TABLA_CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_TABLA_CLIENTESDataTable()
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
            Return New REGISTROS_TABLA_CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_TABLA_CLIENTESRow)
        End Function
    End Class

    Partial Public Class REGISTROS_TABLA_CLIENTESRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_TABLA_CLIENTES As REGISTROS_TABLA_CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_TABLA_CLIENTES = CType(Me.Table, REGISTROS_TABLA_CLIENTESDataTable)
        End Sub

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableREGISTROS_TABLA_CLIENTES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'REGISTROS_TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableREGISTROS_TABLA_CLIENTES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableREGISTROS_TABLA_CLIENTES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'REGISTROS_TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableREGISTROS_TABLA_CLIENTES.NUMEROColumn) = value
            End Set
        End Property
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

    Partial Public Class REGISTROS_VENTAS_REMITOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_VENTAS_REMITOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_VENTAS_REMITOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_VENTAS_REMITOSRow
            Get
                Return CType(Me.Rows(index), REGISTROS_VENTAS_REMITOSRow)
            End Get
        End Property

        Public Sub AddREGISTROS_VENTAS_REMITOSRow(ByVal row As REGISTROS_VENTAS_REMITOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_VENTAS_REMITOSRow() As REGISTROS_VENTAS_REMITOSRow
            Return CType(Me.NewRow(), REGISTROS_VENTAS_REMITOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_VENTAS_REMITOSDataTable = CType(MyBase.Clone(), REGISTROS_VENTAS_REMITOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_VENTAS_REMITOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_VENTAS_REMITOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_VENTAS_REMITOSRow)
        End Function
    End Class

    Partial Public Class REGISTROS_VENTAS_REMITOSRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_VENTAS_REMITOS As REGISTROS_VENTAS_REMITOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_VENTAS_REMITOS = CType(Me.Table, REGISTROS_VENTAS_REMITOSDataTable)
        End Sub
    End Class
End Class
