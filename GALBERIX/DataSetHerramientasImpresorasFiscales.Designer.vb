Partial Public Class DataSetHerramientasImpresorasFiscales
    Inherits Global.System.Data.DataSet

    Private tableRESPUESTAS As RESPUESTASDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetHerramientasImpresorasFiscales"
        Me.tableRESPUESTAS = New RESPUESTASDataTable()
        MyBase.Tables.Add(Me.tableRESPUESTAS)
    End Sub

    Public ReadOnly Property RESPUESTAS() As RESPUESTASDataTable
        Get
            Return Me.tableRESPUESTAS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetHerramientasImpresorasFiscales = CType(MyBase.Clone(), DataSetHerramientasImpresorasFiscales)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableRESPUESTAS = CType(MyBase.Tables("RESPUESTAS"), RESPUESTASDataTable)
        If Me.tableRESPUESTAS IsNot Nothing Then Me.tableRESPUESTAS.InitVars()
    End Sub

    Partial Public Class RESPUESTASDataTable
        Inherits Global.System.Data.TypedTableBase(Of RESPUESTASRow)

        Private columnCAMPO As Global.System.Data.DataColumn
        Private columnRESPUESTA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "RESPUESTAS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CAMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAMPO
            End Get
        End Property

        Public ReadOnly Property RESPUESTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESPUESTA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RESPUESTASRow
            Get
                Return CType(Me.Rows(index), RESPUESTASRow)
            End Get
        End Property

        Public Sub AddRESPUESTASRow(ByVal row As RESPUESTASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewRESPUESTASRow() As RESPUESTASRow
            Return CType(Me.NewRow(), RESPUESTASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RESPUESTASDataTable = CType(MyBase.Clone(), RESPUESTASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RESPUESTASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCAMPO = MyBase.Columns("CAMPO")
            Me.columnRESPUESTA = MyBase.Columns("RESPUESTA")
        End Sub

        Private Sub InitClass()
            Me.columnCAMPO = New Global.System.Data.DataColumn("CAMPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAMPO)
            Me.columnRESPUESTA = New Global.System.Data.DataColumn("RESPUESTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESPUESTA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RESPUESTASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RESPUESTASRow)
        End Function
    End Class

    Partial Public Class RESPUESTASRow
        Inherits Global.System.Data.DataRow

        Private tableRESPUESTAS As RESPUESTASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRESPUESTAS = CType(Me.Table, RESPUESTASDataTable)
        End Sub

        Public Property CAMPO() As String
            Get
                Try
                    Return CType(Me(Me.tableRESPUESTAS.CAMPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CAMPO' de la tabla 'RESPUESTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESPUESTAS.CAMPOColumn) = value
            End Set
        End Property

        Public Property RESPUESTA() As String
            Get
                Try
                    Return CType(Me(Me.tableRESPUESTAS.RESPUESTAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RESPUESTA' de la tabla 'RESPUESTAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRESPUESTAS.RESPUESTAColumn) = value
            End Set
        End Property
    End Class
End Class
