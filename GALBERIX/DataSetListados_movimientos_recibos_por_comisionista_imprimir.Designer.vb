Partial Public Class DataSetListados_movimientos_recibos_por_comisionista_imprimir
    Inherits Global.System.Data.DataSet

    Private tableRECIBOS As RECIBOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_recibos_por_comisionista_imprimir"
        Me.tableRECIBOS = New RECIBOSDataTable()
        MyBase.Tables.Add(Me.tableRECIBOS)
    End Sub

    Public ReadOnly Property RECIBOS() As RECIBOSDataTable
        Get
            Return Me.tableRECIBOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_recibos_por_comisionista_imprimir = CType(MyBase.Clone(), DataSetListados_movimientos_recibos_por_comisionista_imprimir)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRECIBOS = CType(MyBase.Tables("RECIBOS"), RECIBOSDataTable)
        If Me.tableRECIBOS IsNot Nothing Then Me.tableRECIBOS.InitVars()
    End Sub

    Partial Public Class RECIBOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of RECIBOSRow)

        Private columnVENDEDOR_COMISION_TOTAL As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RECIBOS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property VENDEDOR_COMISION_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENDEDOR_COMISION_TOTAL
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RECIBOSRow
            Get
                Return CType(Me.Rows(index), RECIBOSRow)
            End Get
        End Property

        Public Sub AddRECIBOSRow(ByVal row As RECIBOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRECIBOSRow() As RECIBOSRow
            Return CType(Me.NewRow(), RECIBOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RECIBOSDataTable = CType(MyBase.Clone(), RECIBOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RECIBOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnVENDEDOR_COMISION_TOTAL = MyBase.Columns("VENDEDOR_COMISION_TOTAL")
        End Sub

        Private Sub InitClass()
            Me.columnVENDEDOR_COMISION_TOTAL = New Global.System.Data.DataColumn("VENDEDOR_COMISION_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDEDOR_COMISION_TOTAL)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RECIBOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RECIBOSRow)
        End Function
    End Class

    Partial Public Class RECIBOSRow
        Inherits Global.System.Data.DataRow

        Private tableRECIBOS As RECIBOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRECIBOS = CType(Me.Table, RECIBOSDataTable)
        End Sub

        Public Property VENDEDOR_COMISION_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableRECIBOS.VENDEDOR_COMISION_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'VENDEDOR_COMISION_TOTAL' de la tabla 'RECIBOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableRECIBOS.VENDEDOR_COMISION_TOTALColumn) = value
            End Set
        End Property
    End Class
End Class
