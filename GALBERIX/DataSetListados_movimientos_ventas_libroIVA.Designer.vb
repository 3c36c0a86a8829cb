Partial Public Class DataSetListados_movimientos_ventas_libroIVA
    Inherits Global.System.Data.DataSet

    Private tableLIBRO_IVA As LIBRO_IVADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_libroIVA"
        Me.tableLIBRO_IVA = New LIBRO_IVADataTable()
        MyBase.Tables.Add(Me.tableLIBRO_IVA)
    End Sub

    Public ReadOnly Property LIBRO_IVA() As LIBRO_IVADataTable
        Get
            Return Me.tableLIBRO_IVA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_libroIVA = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_libroIVA)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableLIBRO_IVA = CType(MyBase.Tables("LIBRO_IVA"), LIBRO_IVADataTable)
        If Me.tableLIBRO_IVA IsNot Nothing Then Me.tableLIBRO_IVA.InitVars()
    End Sub

    Partial Public Class LIBRO_IVADataTable
        Inherits Global.System.Data.TypedTableBase(Of LIBRO_IVARow)


        Public Sub New()
            MyBase.New()
            Me.TableName = "LIBRO_IVA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As LIBRO_IVARow
            Get
                Return CType(Me.Rows(index), LIBRO_IVARow)
            End Get
        End Property

        Public Sub AddLIBRO_IVARow(ByVal row As LIBRO_IVARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewLIBRO_IVARow() As LIBRO_IVARow
            Return CType(Me.NewRow(), LIBRO_IVARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LIBRO_IVADataTable = CType(MyBase.Clone(), LIBRO_IVADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LIBRO_IVADataTable()
        End Function

        Friend Sub InitVars()
        End Sub

        Private Sub InitClass()
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LIBRO_IVARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LIBRO_IVARow)
        End Function
    End Class

    Partial Public Class LIBRO_IVARow
        Inherits Global.System.Data.DataRow

        Private tableLIBRO_IVA As LIBRO_IVADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLIBRO_IVA = CType(Me.Table, LIBRO_IVADataTable)
        End Sub
    End Class
End Class
