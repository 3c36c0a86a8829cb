Partial Public Class DataSetListados_archivos_clientes
    Inherits Global.System.Data.DataSet

    Private tableCLIENTES As CLIENTESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_archivos_clientes"
        Me.tableCLIENTES = New CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableCLIENTES)
    End Sub

    Public ReadOnly Property CLIENTES() As CLIENTESDataTable
        Get
            Return Me.tableCLIENTES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_archivos_clientes = CType(MyBase.Clone(), DataSetListados_archivos_clientes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCLIENTES = CType(MyBase.Tables("CLIENTES"), CLIENTESDataTable)
        If Me.tableCLIENTES IsNot Nothing Then Me.tableCLIENTES.InitVars()
    End Sub

    Partial Public Class CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of CLIENTESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "CLIENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CLIENTESRow
            Get
                Return CType(Me.Rows(index), CLIENTESRow)
            End Get
        End Property

        Public Sub AddCLIENTESRow(ByVal row As CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCLIENTESRow() As CLIENTESRow
            Return CType(Me.NewRow(), CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CLIENTESDataTable = CType(MyBase.Clone(), CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CLIENTESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CLIENTESRow)
        End Function
    End Class

    Partial Public Class CLIENTESRow
        Inherits Global.System.Data.DataRow

        Private tableCLIENTES As CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCLIENTES = CType(Me.Table, CLIENTESDataTable)
        End Sub
    End Class
End Class
