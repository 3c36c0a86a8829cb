Partial Public Class DataSetListadosArchivos_proveedores_pantalla_por_provincia
    Inherits Global.System.Data.DataSet

    Private tableTIPOS_PROVINCIAS As TIPOS_PROVINCIASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListadosArchivos_proveedores_pantalla_por_provincia"
        Me.tableTIPOS_PROVINCIAS = New TIPOS_PROVINCIASDataTable()
        MyBase.Tables.Add(Me.tableTIPOS_PROVINCIAS)
    End Sub

    Public ReadOnly Property TIPOS_PROVINCIAS() As TIPOS_PROVINCIASDataTable
        Get
            Return Me.tableTIPOS_PROVINCIAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListadosArchivos_proveedores_pantalla_por_provincia = CType(MyBase.Clone(), DataSetListadosArchivos_proveedores_pantalla_por_provincia)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTIPOS_PROVINCIAS = CType(MyBase.Tables("TIPOS_PROVINCIAS"), TIPOS_PROVINCIASDataTable)
        If Me.tableTIPOS_PROVINCIAS IsNot Nothing Then Me.tableTIPOS_PROVINCIAS.InitVars()
    End Sub

    Partial Public Class TIPOS_PROVINCIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of TIPOS_PROVINCIASRow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnNOMBRE As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TIPOS_PROVINCIAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property NOMBREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOMBRE
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TIPOS_PROVINCIASRow
            Get
                Return CType(Me.Rows(index), TIPOS_PROVINCIASRow)
            End Get
        End Property

        Public Sub AddTIPOS_PROVINCIASRow(ByVal row As TIPOS_PROVINCIASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTIPOS_PROVINCIASRow() As TIPOS_PROVINCIASRow
            Return CType(Me.NewRow(), TIPOS_PROVINCIASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TIPOS_PROVINCIASDataTable = CType(MyBase.Clone(), TIPOS_PROVINCIASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TIPOS_PROVINCIASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnNOMBRE = MyBase.Columns("NOMBRE")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnNOMBRE = New Global.System.Data.DataColumn("NOMBRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOMBRE)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TIPOS_PROVINCIASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TIPOS_PROVINCIASRow)
        End Function
    End Class

    Partial Public Class TIPOS_PROVINCIASRow
        Inherits Global.System.Data.DataRow

        Private tableTIPOS_PROVINCIAS As TIPOS_PROVINCIASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTIPOS_PROVINCIAS = CType(Me.Table, TIPOS_PROVINCIASDataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_PROVINCIAS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TIPOS_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIPOS_PROVINCIAS.CODIGOColumn) = value
            End Set
        End Property

        Public Property NOMBRE() As String
            Get
                Try
                    Return CType(Me(Me.tableTIPOS_PROVINCIAS.NOMBREColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NOMBRE' de la tabla 'TIPOS_PROVINCIAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTIPOS_PROVINCIAS.NOMBREColumn) = value
            End Set
        End Property
    End Class
End Class
