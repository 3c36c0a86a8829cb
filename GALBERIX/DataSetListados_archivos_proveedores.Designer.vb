Partial Public Class DataSetListados_archivos_proveedores
    Inherits Global.System.Data.DataSet

    Private tablePROVEEDORES As PROVEEDORESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_archivos_proveedores"
        Me.tablePROVEEDORES = New PROVEEDORESDataTable()
        MyBase.Tables.Add(Me.tablePROVEEDORES)
    End Sub

    Public ReadOnly Property PROVEEDORES() As PROVEEDORESDataTable
        Get
            Return Me.tablePROVEEDORES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_archivos_proveedores = CType(MyBase.Clone(), DataSetListados_archivos_proveedores)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tablePROVEEDORES = CType(MyBase.Tables("PROVEEDORES"), PROVEEDORESDataTable)
        If Me.tablePROVEEDORES IsNot Nothing Then Me.tablePROVEEDORES.InitVars()
    End Sub

    Partial Public Class PROVEEDORESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PROVEEDORESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "PROVEEDORES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As PROVEEDORESRow
            Get
                Return CType(Me.Rows(index), PROVEEDORESRow)
            End Get
        End Property

        Public Sub AddPROVEEDORESRow(ByVal row As PROVEEDORESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewPROVEEDORESRow() As PROVEEDORESRow
            Return CType(Me.NewRow(), PROVEEDORESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PROVEEDORESDataTable = CType(MyBase.Clone(), PROVEEDORESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PROVEEDORESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PROVEEDORESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PROVEEDORESRow)
        End Function
    End Class

    Partial Public Class PROVEEDORESRow
        Inherits Global.System.Data.DataRow

        Private tablePROVEEDORES As PROVEEDORESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePROVEEDORES = CType(Me.Table, PROVEEDORESDataTable)
        End Sub
    End Class
End Class
