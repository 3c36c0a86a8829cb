Partial Public Class DataSetListados_archivos_items_venta_listas_precio
    Inherits Global.System.Data.DataSet

    Private tableLISTAS_PRECIO As LISTAS_PRECIODataTable
    Private tableTABLA_FAMILIAS_ITEM As TABLA_FAMILIAS_ITEMDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_archivos_items_venta_listas_precio"
        Me.tableLISTAS_PRECIO = New LISTAS_PRECIODataTable()
        MyBase.Tables.Add(Me.tableLISTAS_PRECIO)
        Me.tableTABLA_FAMILIAS_ITEM = New TABLA_FAMILIAS_ITEMDataTable()
        MyBase.Tables.Add(Me.tableTABLA_FAMILIAS_ITEM)
    End Sub

    Public ReadOnly Property LISTAS_PRECIO() As LISTAS_PRECIODataTable
        Get
            Return Me.tableLISTAS_PRECIO
        End Get
    End Property

    Public ReadOnly Property TABLA_FAMILIAS_ITEM() As TABLA_FAMILIAS_ITEMDataTable
        Get
            Return Me.tableTABLA_FAMILIAS_ITEM
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_archivos_items_venta_listas_precio = CType(MyBase.Clone(), DataSetListados_archivos_items_venta_listas_precio)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableLISTAS_PRECIO = CType(MyBase.Tables("LISTAS_PRECIO"), LISTAS_PRECIODataTable)
        If Me.tableLISTAS_PRECIO IsNot Nothing Then Me.tableLISTAS_PRECIO.InitVars()
        Me.tableTABLA_FAMILIAS_ITEM = CType(MyBase.Tables("TABLA_FAMILIAS_ITEM"), TABLA_FAMILIAS_ITEMDataTable)
        If Me.tableTABLA_FAMILIAS_ITEM IsNot Nothing Then Me.tableTABLA_FAMILIAS_ITEM.InitVars()
    End Sub

    Partial Public Class LISTAS_PRECIODataTable
        Inherits Global.System.Data.TypedTableBase(Of LISTAS_PRECIORow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "LISTAS_PRECIO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LISTAS_PRECIORow
            Get
                Return CType(Me.Rows(index), LISTAS_PRECIORow)
            End Get
        End Property

        Public Sub AddLISTAS_PRECIORow(ByVal row As LISTAS_PRECIORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewLISTAS_PRECIORow() As LISTAS_PRECIORow
            Return CType(Me.NewRow(), LISTAS_PRECIORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LISTAS_PRECIODataTable = CType(MyBase.Clone(), LISTAS_PRECIODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LISTAS_PRECIODataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LISTAS_PRECIORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LISTAS_PRECIORow)
        End Function
    End Class

    Partial Public Class LISTAS_PRECIORow
        Inherits Global.System.Data.DataRow

        Private tableLISTAS_PRECIO As LISTAS_PRECIODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLISTAS_PRECIO = CType(Me.Table, LISTAS_PRECIODataTable)
        End Sub
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_FAMILIAS_ITEMRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_FAMILIAS_ITEM"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_FAMILIAS_ITEMRow
            Get
                Return CType(Me.Rows(index), TABLA_FAMILIAS_ITEMRow)
            End Get
        End Property

        Public Sub AddTABLA_FAMILIAS_ITEMRow(ByVal row As TABLA_FAMILIAS_ITEMRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_FAMILIAS_ITEMRow() As TABLA_FAMILIAS_ITEMRow
            Return CType(Me.NewRow(), TABLA_FAMILIAS_ITEMRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_FAMILIAS_ITEMDataTable = CType(MyBase.Clone(), TABLA_FAMILIAS_ITEMDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_FAMILIAS_ITEMDataTable()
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
            Return New TABLA_FAMILIAS_ITEMRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_FAMILIAS_ITEMRow)
        End Function
    End Class

    Partial Public Class TABLA_FAMILIAS_ITEMRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_FAMILIAS_ITEM As TABLA_FAMILIAS_ITEMDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_FAMILIAS_ITEM = CType(Me.Table, TABLA_FAMILIAS_ITEMDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEM.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_FAMILIAS_ITEM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEM.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_FAMILIAS_ITEM.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_FAMILIAS_ITEM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_FAMILIAS_ITEM.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class
End Class
