Partial Public Class DataSetListados_numeracion_hojas
    Inherits Global.System.Data.DataSet

    Private tableHOJAS As HOJASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_numeracion_hojas"
        Me.tableHOJAS = New HOJASDataTable()
        MyBase.Tables.Add(Me.tableHOJAS)
    End Sub

    Public ReadOnly Property HOJAS() As HOJASDataTable
        Get
            Return Me.tableHOJAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_numeracion_hojas = CType(MyBase.Clone(), DataSetListados_numeracion_hojas)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableHOJAS = CType(MyBase.Tables("HOJAS"), HOJASDataTable)
        If Me.tableHOJAS IsNot Nothing Then Me.tableHOJAS.InitVars()
    End Sub

    Partial Public Class HOJASDataTable
        Inherits Global.System.Data.TypedTableBase(Of HOJASRow)

        Private columnPAGINA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "HOJAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property PAGINAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAGINA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As HOJASRow
            Get
                Return CType(Me.Rows(index), HOJASRow)
            End Get
        End Property

        Public Sub AddHOJASRow(ByVal row As HOJASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewHOJASRow() As HOJASRow
            Return CType(Me.NewRow(), HOJASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HOJASDataTable = CType(MyBase.Clone(), HOJASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HOJASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnPAGINA = MyBase.Columns("PAGINA")
        End Sub

        Private Sub InitClass()
            Me.columnPAGINA = New Global.System.Data.DataColumn("PAGINA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAGINA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HOJASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HOJASRow)
        End Function
    End Class

    Partial Public Class HOJASRow
        Inherits Global.System.Data.DataRow

        Private tableHOJAS As HOJASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHOJAS = CType(Me.Table, HOJASDataTable)
        End Sub

        Public Property PAGINA() As String
            Get
                Try
                    Return CType(Me(Me.tableHOJAS.PAGINAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'PAGINA' de la tabla 'HOJAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHOJAS.PAGINAColumn) = value
            End Set
        End Property
    End Class
End Class
