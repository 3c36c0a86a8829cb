Partial Public Class DataSetListados_movimientos_ventas_facturas_sin_remitir
    Inherits Global.System.Data.DataSet

    Private tableREGISTROS_VENTAS_FACTURAS As REGISTROS_VENTAS_FACTURASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_facturas_sin_remitir"
        Me.tableREGISTROS_VENTAS_FACTURAS = New REGISTROS_VENTAS_FACTURASDataTable()
        MyBase.Tables.Add(Me.tableREGISTROS_VENTAS_FACTURAS)
    End Sub

    Public ReadOnly Property REGISTROS_VENTAS_FACTURAS() As REGISTROS_VENTAS_FACTURASDataTable
        Get
            Return Me.tableREGISTROS_VENTAS_FACTURAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_facturas_sin_remitir = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_facturas_sin_remitir)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableREGISTROS_VENTAS_FACTURAS = CType(MyBase.Tables("REGISTROS_VENTAS_FACTURAS"), REGISTROS_VENTAS_FACTURASDataTable)
        If Me.tableREGISTROS_VENTAS_FACTURAS IsNot Nothing Then Me.tableREGISTROS_VENTAS_FACTURAS.InitVars()
    End Sub

    Partial Public Class REGISTROS_VENTAS_FACTURASDataTable
        Inherits Global.System.Data.TypedTableBase(Of REGISTROS_VENTAS_FACTURASRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "REGISTROS_VENTAS_FACTURAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As REGISTROS_VENTAS_FACTURASRow
            Get
                Return CType(Me.Rows(index), REGISTROS_VENTAS_FACTURASRow)
            End Get
        End Property

        Public Sub AddREGISTROS_VENTAS_FACTURASRow(ByVal row As REGISTROS_VENTAS_FACTURASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewREGISTROS_VENTAS_FACTURASRow() As REGISTROS_VENTAS_FACTURASRow
            Return CType(Me.NewRow(), REGISTROS_VENTAS_FACTURASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REGISTROS_VENTAS_FACTURASDataTable = CType(MyBase.Clone(), REGISTROS_VENTAS_FACTURASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REGISTROS_VENTAS_FACTURASDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REGISTROS_VENTAS_FACTURASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REGISTROS_VENTAS_FACTURASRow)
        End Function
    End Class

    Partial Public Class REGISTROS_VENTAS_FACTURASRow
        Inherits Global.System.Data.DataRow

        Private tableREGISTROS_VENTAS_FACTURAS As REGISTROS_VENTAS_FACTURASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREGISTROS_VENTAS_FACTURAS = CType(Me.Table, REGISTROS_VENTAS_FACTURASDataTable)
        End Sub
    End Class
End Class
