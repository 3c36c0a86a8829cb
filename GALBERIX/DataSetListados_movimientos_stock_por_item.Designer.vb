Partial Public Class DataSetListados_movimientos_stock_por_item
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_ASIENTOS_STOCK As REGISTROS_ASIENTOS_STOCKDataTable
    Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable
    Private tableTABLA_VENDEDORES As TABLA_VENDEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_stock_por_item"
        Me.tableREGISTROS_ASIENTOS_STOCK = New REGISTROS_ASIENTOS_STOCKDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_ASIENTOS_STOCK)
        Me.tableTABLA_FAMILIAS_ITEMS = New TABLA_FAMILIAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_FAMILIAS_ITEMS)
        Me.tableTABLA_VENDEDORES = New TABLA_VENDEDORESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_VENDEDORES)
    End Sub

    Public ReadOnly Property REGISTROS_ASIENTOS_STOCK() As REGISTROS_ASIENTOS_STOCKDataTable
        Get
            Return Me.tableREGISTROS_ASIENTOS_STOCK
        End Get
    End Property

    Public ReadOnly Property TABLA_FAMILIAS_ITEMS() As TABLA_FAMILIAS_ITEMSDataTable
        Get
            Return Me.tableTABLA_FAMILIAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property TABLA_VENDEDORES() As TABLA_VENDEDORESDataTable
        Get
            Return Me.tableTABLA_VENDEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_stock_por_item = CType(MyBase.Clone(), DataSetListados_movimientos_stock_por_item)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_ASIENTOS_STOCK = CType(MyBase.Tables("REGISTROS_ASIENTOS_STOCK"), REGISTROS_ASIENTOS_STOCKDataTable)
        If Me.tableREGISTROS_ASIENTOS_STOCK IsNot Nothing Then Me.tableREGISTROS_ASIENTOS_STOCK.InitVars()
        Me.tableTABLA_FAMILIAS_ITEMS = CType(MyBase.Tables("TABLA_FAMILIAS_ITEMS"), TABLA_FAMILIAS_ITEMSDataTable)
        If Me.tableTABLA_FAMILIAS_ITEMS IsNot Nothing Then Me.tableTABLA_FAMILIAS_ITEMS.InitVars()
        Me.tableTABLA_VENDEDORES = CType(MyBase.Tables("TABLA_VENDEDORES"), TABLA_VENDEDORESDataTable)
        If Me.tableTABLA_VENDEDORES IsNot Nothing Then Me.tableTABLA_VENDEDORES.InitVars()
    End Sub

    Partial Public Class REGISTROS_ASIENTOS_STOCKDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_ASIENTOS_STOCKRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_ASIENTOS_STOCK"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_ASIENTOS_STOCKRow
            Get
                Return CType(Me.Rows(index), REGISTROS_ASIENTOS_STOCKRow)
            End Get
        End Property

        Public Sub AddREGISTROS_ASIENTOS_STOCKRow(ByVal row As REGISTROS_ASIENTOS_STOCKRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_ASIENTOS_STOCKRow() As REGISTROS_ASIENTOS_STOCKRow
            Return CType(Me.NewRow(), REGISTROS_ASIENTOS_STOCKRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_ASIENTOS_STOCKDataTable = CType(MyBase.Clone(), REGISTROS_ASIENTOS_STOCKDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_ASIENTOS_STOCKDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_ASIENTOS_STOCKRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_ASIENTOS_STOCKRow)
        End Function
    End Class

    Partial Public Class REGISTROS_ASIENTOS_STOCKRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_ASIENTOS_STOCK As REGISTROS_ASIENTOS_STOCKDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_ASIENTOS_STOCK = CType(Me.Table, REGISTROS_ASIENTOS_STOCKDataTable)
        End Sub
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_FAMILIAS_ITEMSRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_FAMILIAS_ITEMS"
            Me.InitClass()
        End Sub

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

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_FAMILIAS_ITEMSRow
            Get
                Return CType(Me.Rows(index), TABLA_FAMILIAS_ITEMSRow)
            End Get
        End Property

        Public Sub AddTABLA_FAMILIAS_ITEMSRow(ByVal row As TABLA_FAMILIAS_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_FAMILIAS_ITEMSRow() As TABLA_FAMILIAS_ITEMSRow
            Return CType(Me.NewRow(), TABLA_FAMILIAS_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_FAMILIAS_ITEMSDataTable = CType(MyBase.Clone(), TABLA_FAMILIAS_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_FAMILIAS_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_FAMILIAS_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_FAMILIAS_ITEMSRow)
        End Function
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_FAMILIAS_ITEMS = CType(Me.Table, TABLA_FAMILIAS_ITEMSDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEMS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_FAMILIAS_ITEMS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEMS.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_VENDEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_VENDEDORESRow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_VENDEDORES"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_VENDEDORESRow
            Get
                Return CType(Me.Rows(index), TABLA_VENDEDORESRow)
            End Get
        End Property

        Public Sub AddTABLA_VENDEDORESRow(ByVal row As TABLA_VENDEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_VENDEDORESRow() As TABLA_VENDEDORESRow
            Return CType(Me.NewRow(), TABLA_VENDEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_VENDEDORESDataTable = CType(MyBase.Clone(), TABLA_VENDEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_VENDEDORESDataTable()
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
            Return New TABLA_VENDEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_VENDEDORESRow)
        End Function
    End Class

    Partial Public Class TABLA_VENDEDORESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_VENDEDORES As TABLA_VENDEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_VENDEDORES = CType(Me.Table, TABLA_VENDEDORESDataTable)
        End Sub

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_VENDEDORES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TABLA_VENDEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_VENDEDORES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_VENDEDORES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_VENDEDORES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_VENDEDORES.NUMEROColumn) = value
            End Set
        End Property
    End Class
End Class
