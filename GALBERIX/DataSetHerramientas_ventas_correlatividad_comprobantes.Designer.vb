Partial Public Class DataSetHerramientas_ventas_correlatividad_comprobantes
    Inherits Global.System.Data.DataSet

    Private tableINEXISTENTES As INEXISTENTESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetHerramientas_ventas_correlatividad_comprobantes"
        Me.tableINEXISTENTES = New INEXISTENTESDataTable()
        MyBase.Tables.Add(Me.tableINEXISTENTES)
    End Sub

    Public ReadOnly Property INEXISTENTES() As INEXISTENTESDataTable
        Get
            Return Me.tableINEXISTENTES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetHerramientas_ventas_correlatividad_comprobantes = CType(MyBase.Clone(), DataSetHerramientas_ventas_correlatividad_comprobantes)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableINEXISTENTES = CType(MyBase.Tables("INEXISTENTES"), INEXISTENTESDataTable)
        If Me.tableINEXISTENTES IsNot Nothing Then Me.tableINEXISTENTES.InitVars()
    End Sub

    Partial Public Class INEXISTENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of INEXISTENTESRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "INEXISTENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As INEXISTENTESRow
            Get
                Return CType(Me.Rows(index), INEXISTENTESRow)
            End Get
        End Property

        Public Sub AddINEXISTENTESRow(ByVal row As INEXISTENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewINEXISTENTESRow() As INEXISTENTESRow
            Return CType(Me.NewRow(), INEXISTENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As INEXISTENTESDataTable = CType(MyBase.Clone(), INEXISTENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New INEXISTENTESDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
            ' The voucher kind, the missing number and what is known of the gap, as the result screen shows them.
            MyBase.Columns.Add("TIPO", GetType(String))
            MyBase.Columns.Add("NUMERO", GetType(Integer))
            MyBase.Columns.Add("OBSERVACIONES", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New INEXISTENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(INEXISTENTESRow)
        End Function
    End Class

    Partial Public Class INEXISTENTESRow
        Inherits Global.System.Data.DataRow

        Private tableINEXISTENTES As INEXISTENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableINEXISTENTES = CType(Me.Table, INEXISTENTESDataTable)
        End Sub
    End Class
End Class
