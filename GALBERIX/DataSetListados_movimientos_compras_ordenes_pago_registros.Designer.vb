Partial Public Class DataSetListados_movimientos_compras_ordenes_pago_registros
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_ORDENES_PAGO As REGISTROS_ORDENES_PAGODataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_ordenes_pago_registros"
        Me.tableREGISTROS_ORDENES_PAGO = New REGISTROS_ORDENES_PAGODataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_ORDENES_PAGO)
    End Sub

    Public ReadOnly Property REGISTROS_ORDENES_PAGO() As REGISTROS_ORDENES_PAGODataTable
        Get
            Return Me.tableREGISTROS_ORDENES_PAGO
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_ordenes_pago_registros = CType(MyBase.Clone(), DataSetListados_movimientos_compras_ordenes_pago_registros)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_ORDENES_PAGO = CType(MyBase.Tables("REGISTROS_ORDENES_PAGO"), REGISTROS_ORDENES_PAGODataTable)
        If Me.tableREGISTROS_ORDENES_PAGO IsNot Nothing Then Me.tableREGISTROS_ORDENES_PAGO.InitVars()
    End Sub

    Partial Public Class REGISTROS_ORDENES_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_ORDENES_PAGORow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_ORDENES_PAGO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_ORDENES_PAGORow
            Get
                Return CType(Me.Rows(index), REGISTROS_ORDENES_PAGORow)
            End Get
        End Property

        Public Sub AddREGISTROS_ORDENES_PAGORow(ByVal row As REGISTROS_ORDENES_PAGORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_ORDENES_PAGORow() As REGISTROS_ORDENES_PAGORow
            Return CType(Me.NewRow(), REGISTROS_ORDENES_PAGORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_ORDENES_PAGODataTable = CType(MyBase.Clone(), REGISTROS_ORDENES_PAGODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_ORDENES_PAGODataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_ORDENES_PAGORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_ORDENES_PAGORow)
        End Function
    End Class

    Partial Public Class REGISTROS_ORDENES_PAGORow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_ORDENES_PAGO As REGISTROS_ORDENES_PAGODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_ORDENES_PAGO = CType(Me.Table, REGISTROS_ORDENES_PAGODataTable)
        End Sub
    End Class
End Class
