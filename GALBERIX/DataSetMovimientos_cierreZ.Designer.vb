Partial Public Class DataSetMovimientos_cierreZ
    Inherits Global.System.Data.DataSet

    Private tableINFORME As INFORMEDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_cierreZ"
        Me.tableINFORME = New INFORMEDataTable()
        MyBase.Tables.Add(Me.tableINFORME)
    End Sub

    Public ReadOnly Property INFORME() As INFORMEDataTable
        Get
            Return Me.tableINFORME
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_cierreZ = CType(MyBase.Clone(), DataSetMovimientos_cierreZ)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableINFORME = CType(MyBase.Tables("INFORME"), INFORMEDataTable)
        If Me.tableINFORME IsNot Nothing Then Me.tableINFORME.InitVars()
    End Sub

    Partial Public Class INFORMEDataTable
        Inherits Global.System.Data.TypedTableBase(Of INFORMERow)

        Private columnTEXTO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "INFORME"
            Me.InitClass()
        End Sub

        Public ReadOnly Property TEXTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEXTO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As INFORMERow
            Get
                Return CType(Me.Rows(index), INFORMERow)
            End Get
        End Property

        Public Sub AddINFORMERow(ByVal row As INFORMERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewINFORMERow() As INFORMERow
            Return CType(Me.NewRow(), INFORMERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As INFORMEDataTable = CType(MyBase.Clone(), INFORMEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New INFORMEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnTEXTO = MyBase.Columns("TEXTO")
        End Sub

        Private Sub InitClass()
            Me.columnTEXTO = New Global.System.Data.DataColumn("TEXTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New INFORMERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(INFORMERow)
        End Function
    End Class

    Partial Public Class INFORMERow
        Inherits Global.System.Data.DataRow

        Private tableINFORME As INFORMEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableINFORME = CType(Me.Table, INFORMEDataTable)
        End Sub

        Public Property TEXTO() As String
            Get
                Try
                    Return CType(Me(Me.tableINFORME.TEXTOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TEXTO' de la tabla 'INFORME' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableINFORME.TEXTOColumn) = value
            End Set
        End Property
    End Class
End Class
