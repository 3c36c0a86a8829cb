Partial Public Class DataSetListados_archivos_ventas_items_de_venta
    Inherits Global.System.Data.DataSet

    Private tableTABLA_DEPARTAMENTOS As TABLA_DEPARTAMENTOSDataTable
    Private tableTABLA_FAMILIAS_ITEMS As TABLA_FAMILIAS_ITEMSDataTable
    Private tableTABLA_ITEMS_VENTA As TABLA_ITEMS_VENTADataTable
    Private tableTIPOS_PORCENTAJE_IVA As TIPOS_PORCENTAJE_IVADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_archivos_ventas_items_de_venta"
        Me.tableTABLA_DEPARTAMENTOS = New TABLA_DEPARTAMENTOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_DEPARTAMENTOS)
        Me.tableTABLA_FAMILIAS_ITEMS = New TABLA_FAMILIAS_ITEMSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_FAMILIAS_ITEMS)
        Me.tableTABLA_ITEMS_VENTA = New TABLA_ITEMS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_ITEMS_VENTA)
        Me.tableTIPOS_PORCENTAJE_IVA = New TIPOS_PORCENTAJE_IVADataTable()
        MyBase.Tables.Add(Me.tableTIPOS_PORCENTAJE_IVA)
    End Sub

    Public ReadOnly Property TABLA_DEPARTAMENTOS() As TABLA_DEPARTAMENTOSDataTable
        Get
            Return Me.tableTABLA_DEPARTAMENTOS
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

    Public ReadOnly Property TIPOS_PORCENTAJE_IVA() As TIPOS_PORCENTAJE_IVADataTable
        Get
            Return Me.tableTIPOS_PORCENTAJE_IVA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_archivos_ventas_items_de_venta = CType(MyBase.Clone(), DataSetListados_archivos_ventas_items_de_venta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_DEPARTAMENTOS = CType(MyBase.Tables("TABLA_DEPARTAMENTOS"), TABLA_DEPARTAMENTOSDataTable)
        If Me.tableTABLA_DEPARTAMENTOS IsNot Nothing Then Me.tableTABLA_DEPARTAMENTOS.InitVars()
        Me.tableTABLA_FAMILIAS_ITEMS = CType(MyBase.Tables("TABLA_FAMILIAS_ITEMS"), TABLA_FAMILIAS_ITEMSDataTable)
        If Me.tableTABLA_FAMILIAS_ITEMS IsNot Nothing Then Me.tableTABLA_FAMILIAS_ITEMS.InitVars()
        Me.tableTABLA_ITEMS_VENTA = CType(MyBase.Tables("TABLA_ITEMS_VENTA"), TABLA_ITEMS_VENTADataTable)
        If Me.tableTABLA_ITEMS_VENTA IsNot Nothing Then Me.tableTABLA_ITEMS_VENTA.InitVars()
        Me.tableTIPOS_PORCENTAJE_IVA = CType(MyBase.Tables("TIPOS_PORCENTAJE_IVA"), TIPOS_PORCENTAJE_IVADataTable)
        If Me.tableTIPOS_PORCENTAJE_IVA IsNot Nothing Then Me.tableTIPOS_PORCENTAJE_IVA.InitVars()
    End Sub

    Partial Public Class TABLA_DEPARTAMENTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_DEPARTAMENTOSRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_DEPARTAMENTOS"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_DEPARTAMENTOSRow
            Get
                Return CType(Me.Rows(index), TABLA_DEPARTAMENTOSRow)
            End Get
        End Property

        Public Sub AddTABLA_DEPARTAMENTOSRow(ByVal row As TABLA_DEPARTAMENTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_DEPARTAMENTOSRow() As TABLA_DEPARTAMENTOSRow
            Return CType(Me.NewRow(), TABLA_DEPARTAMENTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_DEPARTAMENTOSDataTable = CType(MyBase.Clone(), TABLA_DEPARTAMENTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_DEPARTAMENTOSDataTable()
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
            Return New TABLA_DEPARTAMENTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_DEPARTAMENTOSRow)
        End Function
    End Class

    Partial Public Class TABLA_DEPARTAMENTOSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_DEPARTAMENTOS As TABLA_DEPARTAMENTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_DEPARTAMENTOS = CType(Me.Table, TABLA_DEPARTAMENTOSDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_DEPARTAMENTOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_DEPARTAMENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_DEPARTAMENTOS.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_DEPARTAMENTOS.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_DEPARTAMENTOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_DEPARTAMENTOS.DESCRIPCIONColumn) = value
            End Set
        End Property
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

    Partial Public Class TIPOS_PORCENTAJE_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_PORCENTAJE_IVARow)

        Private columnDESCRIPCION As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_PORCENTAJE_IVA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_PORCENTAJE_IVARow
            Get
                Return CType(Me.Rows(index), TIPOS_PORCENTAJE_IVARow)
            End Get
        End Property

        Public Sub AddTIPOS_PORCENTAJE_IVARow(ByVal row As TIPOS_PORCENTAJE_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_PORCENTAJE_IVARow() As TIPOS_PORCENTAJE_IVARow
            Return CType(Me.NewRow(), TIPOS_PORCENTAJE_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_PORCENTAJE_IVADataTable = CType(MyBase.Clone(), TIPOS_PORCENTAJE_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_PORCENTAJE_IVADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Private Sub InitClass()
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_PORCENTAJE_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_PORCENTAJE_IVARow)
        End Function
    End Class

    Partial Public Class TIPOS_PORCENTAJE_IVARow
        Inherits Global.System.Data.DataRow

        Private tableTIPOS_PORCENTAJE_IVA As TIPOS_PORCENTAJE_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_PORCENTAJE_IVA = CType(Me.Table, TIPOS_PORCENTAJE_IVADataTable)
        End Sub

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_PORCENTAJE_IVA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIPOS_PORCENTAJE_IVA.DESCRIPCIONColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_PORCENTAJE_IVA.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TIPOS_PORCENTAJE_IVA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTIPOS_PORCENTAJE_IVA.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
