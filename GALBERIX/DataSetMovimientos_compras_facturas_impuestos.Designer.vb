Partial Public Class DataSetMovimientos_compras_facturas_impuestos
    Inherits Global.System.Data.DataSet

    Private tableCOMPRAS_FACTURAS_IMPUESTOS As COMPRAS_FACTURAS_IMPUESTOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_compras_facturas_impuestos"
        Me.tableCOMPRAS_FACTURAS_IMPUESTOS = New COMPRAS_FACTURAS_IMPUESTOSDataTable()
        MyBase.Tables.Add(Me.tableCOMPRAS_FACTURAS_IMPUESTOS)
    End Sub

    Public ReadOnly Property COMPRAS_FACTURAS_IMPUESTOS() As COMPRAS_FACTURAS_IMPUESTOSDataTable
        Get
            Return Me.tableCOMPRAS_FACTURAS_IMPUESTOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_compras_facturas_impuestos = CType(MyBase.Clone(), DataSetMovimientos_compras_facturas_impuestos)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCOMPRAS_FACTURAS_IMPUESTOS = CType(MyBase.Tables("COMPRAS_FACTURAS_IMPUESTOS"), COMPRAS_FACTURAS_IMPUESTOSDataTable)
        If Me.tableCOMPRAS_FACTURAS_IMPUESTOS IsNot Nothing Then Me.tableCOMPRAS_FACTURAS_IMPUESTOS.InitVars()
    End Sub

    Partial Public Class COMPRAS_FACTURAS_IMPUESTOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of COMPRAS_FACTURAS_IMPUESTOSRow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "COMPRAS_FACTURAS_IMPUESTOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As COMPRAS_FACTURAS_IMPUESTOSRow
            Get
                Return CType(Me.Rows(index), COMPRAS_FACTURAS_IMPUESTOSRow)
            End Get
        End Property

        Public Sub AddCOMPRAS_FACTURAS_IMPUESTOSRow(ByVal row As COMPRAS_FACTURAS_IMPUESTOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCOMPRAS_FACTURAS_IMPUESTOSRow() As COMPRAS_FACTURAS_IMPUESTOSRow
            Return CType(Me.NewRow(), COMPRAS_FACTURAS_IMPUESTOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As COMPRAS_FACTURAS_IMPUESTOSDataTable = CType(MyBase.Clone(), COMPRAS_FACTURAS_IMPUESTOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New COMPRAS_FACTURAS_IMPUESTOSDataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New COMPRAS_FACTURAS_IMPUESTOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(COMPRAS_FACTURAS_IMPUESTOSRow)
        End Function
    End Class

    Partial Public Class COMPRAS_FACTURAS_IMPUESTOSRow
        Inherits Global.System.Data.DataRow

        Private tableCOMPRAS_FACTURAS_IMPUESTOS As COMPRAS_FACTURAS_IMPUESTOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCOMPRAS_FACTURAS_IMPUESTOS = CType(Me.Table, COMPRAS_FACTURAS_IMPUESTOSDataTable)
        End Sub
    End Class
End Class
