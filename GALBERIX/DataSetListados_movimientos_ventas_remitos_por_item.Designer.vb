Partial Public Class DataSetListados_movimientos_ventas_remitos_por_item
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_VENTAS_REMITOS As REGISTROS_VENTAS_REMITOSDataTable
    Private tableTABLA_ALMACEN As TABLA_ALMACENDataTable
    Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable
    Private tableTABLA_ESTABLECIMIENTOS As TABLA_ESTABLECIMIENTOSDataTable
    Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable
    Private tableTABLA_VENDEDORES As TABLA_VENDEDORESDataTable
    Private tableTIPOS_DESTINATARIO As TIPOS_DESTINATARIODataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_remitos_por_item"
        Me.tableREGISTROS_VENTAS_REMITOS = New REGISTROS_VENTAS_REMITOSDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_VENTAS_REMITOS)
        Me.tableTABLA_ALMACEN = New TABLA_ALMACENDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ALMACEN)
        Me.tableTABLA_CLIENTES = New TABLA_CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CLIENTES)
        Me.tableTABLA_ESTABLECIMIENTOS = New TABLA_ESTABLECIMIENTOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ESTABLECIMIENTOS)
        Me.tableTABLA_FAMILIAS_ITEMS = New TABLA_FAMILIAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_FAMILIAS_ITEMS)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
        Me.tableTABLA_VENDEDORES = New TABLA_VENDEDORESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_VENDEDORES)
        Me.tableTIPOS_DESTINATARIO = New TIPOS_DESTINATARIODataTable()
        MyBase.Tables.Add(Me.tableTIPOS_DESTINATARIO)
    End Sub

    Public ReadOnly Property REGISTROS_VENTAS_REMITOS() As REGISTROS_VENTAS_REMITOSDataTable
        Get
            Return Me.tableREGISTROS_VENTAS_REMITOS
        End Get
    End Property

    Public ReadOnly Property TABLA_ALMACEN() As TABLA_ALMACENDataTable
        Get
            Return Me.tableTABLA_ALMACEN
        End Get
    End Property

    Public ReadOnly Property TABLA_CLIENTES() As TABLA_CLIENTESDataTable
        Get
            Return Me.tableTABLA_CLIENTES
        End Get
    End Property

    Public ReadOnly Property TABLA_ESTABLECIMIENTOS() As TABLA_ESTABLECIMIENTOSDataTable
        Get
            Return Me.tableTABLA_ESTABLECIMIENTOS
        End Get
    End Property

    Public ReadOnly Property TABLA_FAMILIAS_ITEMS() As TABLA_FAMILIAS_ITEMSDataTable
        Get
            Return Me.tableTABLA_FAMILIAS_ITEMS
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA() As TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA
        End Get
    End Property

    Public ReadOnly Property TABLA_VENDEDORES() As TABLA_VENDEDORESDataTable
        Get
            Return Me.tableTABLA_VENDEDORES
        End Get
    End Property

    Public ReadOnly Property TIPOS_DESTINATARIO() As TIPOS_DESTINATARIODataTable
        Get
            Return Me.tableTIPOS_DESTINATARIO
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_remitos_por_item = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_remitos_por_item)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_VENTAS_REMITOS = CType(MyBase.Tables("REGISTROS_VENTAS_REMITOS"), REGISTROS_VENTAS_REMITOSDataTable)
        If Me.tableREGISTROS_VENTAS_REMITOS IsNot Nothing Then Me.tableREGISTROS_VENTAS_REMITOS.InitVars()
        Me.tableTABLA_ALMACEN = CType(MyBase.Tables("TABLA_ALMACEN"), TABLA_ALMACENDataTable)
        If Me.tableTABLA_ALMACEN IsNot Nothing Then Me.tableTABLA_ALMACEN.InitVars()
        Me.tableTABLA_CLIENTES = CType(MyBase.Tables("TABLA_CLIENTES"), TABLA_CLIENTESDataTable)
        If Me.tableTABLA_CLIENTES IsNot Nothing Then Me.tableTABLA_CLIENTES.InitVars()
        Me.tableTABLA_ESTABLECIMIENTOS = CType(MyBase.Tables("TABLA_ESTABLECIMIENTOS"), TABLA_ESTABLECIMIENTOSDataTable)
        If Me.tableTABLA_ESTABLECIMIENTOS IsNot Nothing Then Me.tableTABLA_ESTABLECIMIENTOS.InitVars()
        Me.tableTABLA_FAMILIAS_ITEMS = CType(MyBase.Tables("TABLA_FAMILIAS_ITEMS"), TABLA_FAMILIAS_ITEMSDataTable)
        If Me.tableTABLA_FAMILIAS_ITEMS IsNot Nothing Then Me.tableTABLA_FAMILIAS_ITEMS.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
        Me.tableTABLA_VENDEDORES = CType(MyBase.Tables("TABLA_VENDEDORES"), TABLA_VENDEDORESDataTable)
        If Me.tableTABLA_VENDEDORES IsNot Nothing Then Me.tableTABLA_VENDEDORES.InitVars()
        Me.tableTIPOS_DESTINATARIO = CType(MyBase.Tables("TIPOS_DESTINATARIO"), TIPOS_DESTINATARIODataTable)
        If Me.tableTIPOS_DESTINATARIO IsNot Nothing Then Me.tableTIPOS_DESTINATARIO.InitVars()
    End Sub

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

    Partial Public Class TABLA_ALMACENDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ALMACENRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ALMACEN"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ALMACENRow
            Get
                Return CType(Me.Rows(index), TABLA_ALMACENRow)
            End Get
        End Property

        Public Sub AddTABLA_ALMACENRow(ByVal row As TABLA_ALMACENRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ALMACENRow() As TABLA_ALMACENRow
            Return CType(Me.NewRow(), TABLA_ALMACENRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ALMACENDataTable = CType(MyBase.Clone(), TABLA_ALMACENDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ALMACENDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ALMACENRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ALMACENRow)
        End Function
    End Class

    Partial Public Class TABLA_ALMACENRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ALMACEN As TABLA_ALMACENDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ALMACEN = CType(Me.Table, TABLA_ALMACENDataTable)
        End Sub
    End Class

    Partial Public Class TABLA_CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CLIENTESRow)

        Private columnDESCRIPCION_TIPO_DESTINATARIO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnTIPO_DESTINATARIO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CLIENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCION_TIPO_DESTINATARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION_TIPO_DESTINATARIO
            End Get
        End Property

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

        Public ReadOnly Property TIPO_DESTINATARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DESTINATARIO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CLIENTESRow
            Get
                Return CType(Me.Rows(index), TABLA_CLIENTESRow)
            End Get
        End Property

        Public Sub AddTABLA_CLIENTESRow(ByVal row As TABLA_CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CLIENTESRow() As TABLA_CLIENTESRow
            Return CType(Me.NewRow(), TABLA_CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CLIENTESDataTable = CType(MyBase.Clone(), TABLA_CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CLIENTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION_TIPO_DESTINATARIO = MyBase.Columns("DESCRIPCION_TIPO_DESTINATARIO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnTIPO_DESTINATARIO = MyBase.Columns("TIPO_DESTINATARIO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION_TIPO_DESTINATARIO = New Global.System.Data.DataColumn("DESCRIPCION_TIPO_DESTINATARIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION_TIPO_DESTINATARIO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnTIPO_DESTINATARIO = New Global.System.Data.DataColumn("TIPO_DESTINATARIO", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DESTINATARIO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CLIENTESRow)
        End Function
    End Class

    Partial Public Class TABLA_CLIENTESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CLIENTES = CType(Me.Table, TABLA_CLIENTESDataTable)
        End Sub

        Public Property DESCRIPCION_TIPO_DESTINATARIO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.DESCRIPCION_TIPO_DESTINATARIOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION_TIPO_DESTINATARIO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CLIENTES.DESCRIPCION_TIPO_DESTINATARIOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CLIENTES.NOMBREColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_CLIENTES.NUMEROColumn) = value
            End Set
        End Property

        Public Property TIPO_DESTINATARIO() As Byte
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.TIPO_DESTINATARIOColumn), Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO_DESTINATARIO' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte)
                Me(Me.tableTABLA_CLIENTES.TIPO_DESTINATARIOColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ESTABLECIMIENTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ESTABLECIMIENTOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ESTABLECIMIENTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ESTABLECIMIENTOSRow
            Get
                Return CType(Me.Rows(index), TABLA_ESTABLECIMIENTOSRow)
            End Get
        End Property

        Public Sub AddTABLA_ESTABLECIMIENTOSRow(ByVal row As TABLA_ESTABLECIMIENTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ESTABLECIMIENTOSRow() As TABLA_ESTABLECIMIENTOSRow
            Return CType(Me.NewRow(), TABLA_ESTABLECIMIENTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ESTABLECIMIENTOSDataTable = CType(MyBase.Clone(), TABLA_ESTABLECIMIENTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ESTABLECIMIENTOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ESTABLECIMIENTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ESTABLECIMIENTOSRow)
        End Function
    End Class

    Partial Public Class TABLA_ESTABLECIMIENTOSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ESTABLECIMIENTOS As TABLA_ESTABLECIMIENTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ESTABLECIMIENTOS = CType(Me.Table, TABLA_ESTABLECIMIENTOSDataTable)
        End Sub
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_FAMILIAS_ITEMSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_FAMILIAS_ITEMS"
            Me.InitClass()
        End Sub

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
        End Sub

        Private Sub InitClass()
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
    End Class

    Partial Public Class TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTARow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTARow(ByVal row As TABLA_ITEMS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTARow() As TABLA_ITEMS_VENTARow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTADataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA = CType(Me.Table, TABLA_ITEMS_VENTADataTable)
        End Sub
    End Class

    Partial Public Class TABLA_VENDEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_VENDEDORESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_VENDEDORES"
            Me.InitClass()
        End Sub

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
        End Sub

        Private Sub InitClass()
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
    End Class

    Partial Public Class TIPOS_DESTINATARIODataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_DESTINATARIORow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_DESTINATARIO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_DESTINATARIORow
            Get
                Return CType(Me.Rows(index), TIPOS_DESTINATARIORow)
            End Get
        End Property

        Public Sub AddTIPOS_DESTINATARIORow(ByVal row As TIPOS_DESTINATARIORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_DESTINATARIORow() As TIPOS_DESTINATARIORow
            Return CType(Me.NewRow(), TIPOS_DESTINATARIORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_DESTINATARIODataTable = CType(MyBase.Clone(), TIPOS_DESTINATARIODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_DESTINATARIODataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_DESTINATARIORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_DESTINATARIORow)
        End Function
    End Class

    Partial Public Class TIPOS_DESTINATARIORow
        Inherits Global.System.Data.DataRow

        Private tableTIPOS_DESTINATARIO As TIPOS_DESTINATARIODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_DESTINATARIO = CType(Me.Table, TIPOS_DESTINATARIODataTable)
        End Sub
    End Class
End Class
