Partial Public Class DataSetArchivos_tabla_items_venta_almacenes
    Inherits Global.System.Data.DataSet

    Private tableTABLA_ITEMS_VENTA_ALMACENES As TABLA_ITEMS_VENTA_ALMACENESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_tabla_items_venta_almacenes"
        Me.tableTABLA_ITEMS_VENTA_ALMACENES = New TABLA_ITEMS_VENTA_ALMACENESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA_ALMACENES)
    End Sub

    Public ReadOnly Property TABLA_ITEMS_VENTA_ALMACENES() As TABLA_ITEMS_VENTA_ALMACENESDataTable
        Get
            Return Me.tableTABLA_ITEMS_VENTA_ALMACENES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_tabla_items_venta_almacenes = CType(MyBase.Clone(), DataSetArchivos_tabla_items_venta_almacenes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_ITEMS_VENTA_ALMACENES = CType(MyBase.Tables("TABLA_ITEMS_VENTA_ALMACENES"), TABLA_ITEMS_VENTA_ALMACENESDataTable)
        If Me.tableTABLA_ITEMS_VENTA_ALMACENES IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA_ALMACENES.InitVars()
    End Sub

    Partial Public Class TABLA_ITEMS_VENTA_ALMACENESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_ITEMS_VENTA_ALMACENESRow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnFECHA_INICIO As Global.System.Data.DataColumn
        Private columnFECHA_INVENTARIO As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn
        Private columnSTOCK_MAXIMO As Global.System.Data.DataColumn
        Private columnSTOCK_MINIMO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_ITEMS_VENTA_ALMACENES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property FECHA_INICIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_INICIO
            End Get
        End Property

        Public ReadOnly Property FECHA_INVENTARIOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFECHA_INVENTARIO
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property STOCK_MAXIMOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTOCK_MAXIMO
            End Get
        End Property

        Public ReadOnly Property STOCK_MINIMOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTOCK_MINIMO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_ITEMS_VENTA_ALMACENESRow
            Get
                Return CType(Me.Rows(index), TABLA_ITEMS_VENTA_ALMACENESRow)
            End Get
        End Property

        Public Sub AddTABLA_ITEMS_VENTA_ALMACENESRow(ByVal row As TABLA_ITEMS_VENTA_ALMACENESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_ITEMS_VENTA_ALMACENESRow() As TABLA_ITEMS_VENTA_ALMACENESRow
            Return CType(Me.NewRow(), TABLA_ITEMS_VENTA_ALMACENESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_ITEMS_VENTA_ALMACENESDataTable = CType(MyBase.Clone(), TABLA_ITEMS_VENTA_ALMACENESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_ITEMS_VENTA_ALMACENESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnFECHA_INICIO = MyBase.Columns("FECHA_INICIO")
            Me.columnFECHA_INVENTARIO = MyBase.Columns("FECHA_INVENTARIO")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnSTOCK_MAXIMO = MyBase.Columns("STOCK_MAXIMO")
            Me.columnSTOCK_MINIMO = MyBase.Columns("STOCK_MINIMO")
        End Sub

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnFECHA_INICIO = New Global.System.Data.DataColumn("FECHA_INICIO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_INICIO)
            Me.columnFECHA_INVENTARIO = New Global.System.Data.DataColumn("FECHA_INVENTARIO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFECHA_INVENTARIO)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnSTOCK_MAXIMO = New Global.System.Data.DataColumn("STOCK_MAXIMO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_MAXIMO)
            Me.columnSTOCK_MINIMO = New Global.System.Data.DataColumn("STOCK_MINIMO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTOCK_MINIMO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_ITEMS_VENTA_ALMACENESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_ITEMS_VENTA_ALMACENESRow)
        End Function
    End Class

    Partial Public Class TABLA_ITEMS_VENTA_ALMACENESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_ITEMS_VENTA_ALMACENES As TABLA_ITEMS_VENTA_ALMACENESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_ITEMS_VENTA_ALMACENES = CType(Me.Table, TABLA_ITEMS_VENTA_ALMACENESDataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.CHECKEDColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property FECHA_INICIO() As Date
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.FECHA_INICIOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_INICIO' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.FECHA_INICIOColumn) = value
            End Set
        End Property

        Public Property FECHA_INVENTARIO() As Object
            Get
                Try
                    Return Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.FECHA_INVENTARIOColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FECHA_INVENTARIO' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Object)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.FECHA_INVENTARIOColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.NUMEROColumn) = value
            End Set
        End Property

        Public Property STOCK_MAXIMO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.STOCK_MAXIMOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_MAXIMO' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.STOCK_MAXIMOColumn) = value
            End Set
        End Property

        Public Property STOCK_MINIMO() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.STOCK_MINIMOColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'STOCK_MINIMO' de la tabla 'TABLA_ITEMS_VENTA_ALMACENES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_ITEMS_VENTA_ALMACENES.STOCK_MINIMOColumn) = value
            End Set
        End Property
    End Class
End Class
