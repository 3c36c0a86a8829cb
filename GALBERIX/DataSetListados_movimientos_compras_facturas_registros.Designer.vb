Partial Public Class DataSetListados_movimientos_compras_facturas_registros
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_FACTURAS As REGISTROS_FACTURASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_facturas_registros"
        Me.tableREGISTROS_FACTURAS = New REGISTROS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_FACTURAS)
    End Sub

    Public ReadOnly Property REGISTROS_FACTURAS() As REGISTROS_FACTURASDataTable
        Get
            Return Me.tableREGISTROS_FACTURAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_facturas_registros = CType(MyBase.Clone(), DataSetListados_movimientos_compras_facturas_registros)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_FACTURAS = CType(MyBase.Tables("REGISTROS_FACTURAS"), REGISTROS_FACTURASDataTable)
        If Me.tableREGISTROS_FACTURAS IsNot Nothing Then Me.tableREGISTROS_FACTURAS.InitVars()
    End Sub

    Partial Public Class REGISTROS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_FACTURASRow
            Get
                Return CType(Me.Rows(index), REGISTROS_FACTURASRow)
            End Get
        End Property

        Public Sub AddREGISTROS_FACTURASRow(ByVal row As REGISTROS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_FACTURASRow() As REGISTROS_FACTURASRow
            Return CType(Me.NewRow(), REGISTROS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_FACTURASDataTable = CType(MyBase.Clone(), REGISTROS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_FACTURASRow)
        End Function
    End Class

    Partial Public Class REGISTROS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_FACTURAS As REGISTROS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_FACTURAS = CType(Me.Table, REGISTROS_FACTURASDataTable)
        End Sub
    End Class
End Class
