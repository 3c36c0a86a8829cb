Partial Public Class DataSetListados_movimientos_remitos_internos_por_item
    Inherits Global.System.Data.DataSet

    Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable
    Private tableVENTAS_REMITOS_ITEMS As VENTAS_REMITOS_ITEMSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_remitos_internos_por_item"
        Me.tableTABLA_CLIENTES = New TABLA_CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CLIENTES)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
        Me.tableVENTAS_REMITOS_ITEMS = New VENTAS_REMITOS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableVENTAS_REMITOS_ITEMS)
    End Sub

    Public ReadOnly Property TABLA_CLIENTES() As TABLA_CLIENTESDataTable
        Get
            Return Me.tableTABLA_CLIENTES
        End Get
    End Property

    Public ReadOnly Property TABLA_ITEMS_VENTA() As TABLA_ITEMS_VENTADataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA
        End Get
    End Property

    Public ReadOnly Property VENTAS_REMITOS_ITEMS() As VENTAS_REMITOS_ITEMSDataTable
        Get
            Return Me.tableVENTAS_REMITOS_ITEMS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_remitos_internos_por_item = CType(MyBase.Clone(), DataSetListados_movimientos_remitos_internos_por_item)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_CLIENTES = CType(MyBase.Tables("TABLA_CLIENTES"), TABLA_CLIENTESDataTable)
        If Me.tableTABLA_CLIENTES IsNot Nothing Then Me.tableTABLA_CLIENTES.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
        Me.tableVENTAS_REMITOS_ITEMS = CType(MyBase.Tables("VENTAS_REMITOS_ITEMS"), VENTAS_REMITOS_ITEMSDataTable)
        If Me.tableVENTAS_REMITOS_ITEMS IsNot Nothing Then Me.tableVENTAS_REMITOS_ITEMS.InitVars()
    End Sub

    Partial Public Class TABLA_CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CLIENTESRow)

        Private columnNOMBRE As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CLIENTES"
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

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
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
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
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

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_ITEMS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTARow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnUNIDAD_MEDIDA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA"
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

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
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
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnUNIDAD_MEDIDA = MyBase.Columns("UNIDAD_MEDIDA")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnUNIDAD_MEDIDA = New Global.System.Data.DataColumn("UNIDAD_MEDIDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIDAD_MEDIDA)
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

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property UNIDAD_MEDIDA() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA.UNIDAD_MEDIDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'UNIDAD_MEDIDA' de la tabla 'TABLA_ITEMS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA.UNIDAD_MEDIDAColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class VENTAS_REMITOS_ITEMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of VENTAS_REMITOS_ITEMSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "VENTAS_REMITOS_ITEMS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As VENTAS_REMITOS_ITEMSRow
            Get
                Return CType(Me.Rows(index), VENTAS_REMITOS_ITEMSRow)
            End Get
        End Property

        Public Sub AddVENTAS_REMITOS_ITEMSRow(ByVal row As VENTAS_REMITOS_ITEMSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewVENTAS_REMITOS_ITEMSRow() As VENTAS_REMITOS_ITEMSRow
            Return CType(Me.NewRow(), VENTAS_REMITOS_ITEMSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As VENTAS_REMITOS_ITEMSDataTable = CType(MyBase.Clone(), VENTAS_REMITOS_ITEMSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New VENTAS_REMITOS_ITEMSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New VENTAS_REMITOS_ITEMSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(VENTAS_REMITOS_ITEMSRow)
        End Function
    End Class

    Partial Public Class VENTAS_REMITOS_ITEMSRow
        Inherits Global.System.Data.DataRow

        Private tableVENTAS_REMITOS_ITEMS As VENTAS_REMITOS_ITEMSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableVENTAS_REMITOS_ITEMS = CType(Me.Table, VENTAS_REMITOS_ITEMSDataTable)
        End Sub
    End Class
End Class
