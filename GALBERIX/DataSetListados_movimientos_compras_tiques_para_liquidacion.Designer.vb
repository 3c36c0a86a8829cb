Partial Public Class DataSetListados_movimientos_compras_tiques_para_liquidacion
    Inherits Global.System.Data.DataSet

    Private tableIMPRIMIR_REGISTROS As IMPRIMIR_REGISTROSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_compras_tiques_para_liquidacion"
        Me.tableIMPRIMIR_REGISTROS = New IMPRIMIR_REGISTROSDataTable()
        MyBase.Tables.Add(Me.tableIMPRIMIR_REGISTROS)
    End Sub

    Public ReadOnly Property IMPRIMIR_REGISTROS() As IMPRIMIR_REGISTROSDataTable
        Get
            Return Me.tableIMPRIMIR_REGISTROS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_compras_tiques_para_liquidacion = CType(MyBase.Clone(), DataSetListados_movimientos_compras_tiques_para_liquidacion)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableIMPRIMIR_REGISTROS = CType(MyBase.Tables("IMPRIMIR_REGISTROS"), IMPRIMIR_REGISTROSDataTable)
        If Me.tableIMPRIMIR_REGISTROS IsNot Nothing Then Me.tableIMPRIMIR_REGISTROS.InitVars()
    End Sub

    Partial Public Class IMPRIMIR_REGISTROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IMPRIMIR_REGISTROSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "IMPRIMIR_REGISTROS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As IMPRIMIR_REGISTROSRow
            Get
                Return CType(Me.Rows(index), IMPRIMIR_REGISTROSRow)
            End Get
        End Property

        Public Sub AddIMPRIMIR_REGISTROSRow(ByVal row As IMPRIMIR_REGISTROSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewIMPRIMIR_REGISTROSRow() As IMPRIMIR_REGISTROSRow
            Return CType(Me.NewRow(), IMPRIMIR_REGISTROSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IMPRIMIR_REGISTROSDataTable = CType(MyBase.Clone(), IMPRIMIR_REGISTROSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IMPRIMIR_REGISTROSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IMPRIMIR_REGISTROSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IMPRIMIR_REGISTROSRow)
        End Function
    End Class

    Partial Public Class IMPRIMIR_REGISTROSRow
        Inherits Global.System.Data.DataRow

        Private tableIMPRIMIR_REGISTROS As IMPRIMIR_REGISTROSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIMPRIMIR_REGISTROS = CType(Me.Table, IMPRIMIR_REGISTROSDataTable)
        End Sub
    End Class
End Class
