Partial Public Class DataSetLISTADOS_ENCABEZADOS_XLSX
    Inherits Global.System.Data.DataSet

    Private tableENCABEZADO As ENCABEZADODataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetLISTADOS_ENCABEZADOS_XLSX"
        Me.tableENCABEZADO = New ENCABEZADODataTable()
        MyBase.Tables.Add(Me.tableENCABEZADO)
    End Sub

    Public ReadOnly Property ENCABEZADO() As ENCABEZADODataTable
        Get
            Return Me.tableENCABEZADO
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetLISTADOS_ENCABEZADOS_XLSX = CType(MyBase.Clone(), DataSetLISTADOS_ENCABEZADOS_XLSX)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableENCABEZADO = CType(MyBase.Tables("ENCABEZADO"), ENCABEZADODataTable)
        If Me.tableENCABEZADO IsNot Nothing Then Me.tableENCABEZADO.InitVars()
    End Sub

    Partial Public Class ENCABEZADODataTable
        Inherits Global.System.Data.TypedTableBase(Of ENCABEZADORow)

        Private columnALINEADO As Global.System.Data.DataColumn
        Private columnCAMPO As Global.System.Data.DataColumn
        Private columnFORMATO As Global.System.Data.DataColumn
        Private columnLEYENDA As Global.System.Data.DataColumn
        Private columnTOTALIZA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "ENCABEZADO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property ALINEADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALINEADO
            End Get
        End Property

        Public ReadOnly Property CAMPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAMPO
            End Get
        End Property

        Public ReadOnly Property FORMATOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFORMATO
            End Get
        End Property

        Public ReadOnly Property LEYENDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLEYENDA
            End Get
        End Property

        Public ReadOnly Property TOTALIZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTALIZA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ENCABEZADORow
            Get
                Return CType(Me.Rows(index), ENCABEZADORow)
            End Get
        End Property

        Public Sub AddENCABEZADORow(ByVal row As ENCABEZADORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewENCABEZADORow() As ENCABEZADORow
            Return CType(Me.NewRow(), ENCABEZADORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ENCABEZADODataTable = CType(MyBase.Clone(), ENCABEZADODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ENCABEZADODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALINEADO = MyBase.Columns("ALINEADO")
            Me.columnCAMPO = MyBase.Columns("CAMPO")
            Me.columnFORMATO = MyBase.Columns("FORMATO")
            Me.columnLEYENDA = MyBase.Columns("LEYENDA")
            Me.columnTOTALIZA = MyBase.Columns("TOTALIZA")
        End Sub

        Private Sub InitClass()
            Me.columnALINEADO = New Global.System.Data.DataColumn("ALINEADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALINEADO)
            Me.columnCAMPO = New Global.System.Data.DataColumn("CAMPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAMPO)
            Me.columnFORMATO = New Global.System.Data.DataColumn("FORMATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFORMATO)
            Me.columnLEYENDA = New Global.System.Data.DataColumn("LEYENDA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLEYENDA)
            Me.columnTOTALIZA = New Global.System.Data.DataColumn("TOTALIZA", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTALIZA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ENCABEZADORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ENCABEZADORow)
        End Function
    End Class

    Partial Public Class ENCABEZADORow
        Inherits Global.System.Data.DataRow

        Private tableENCABEZADO As ENCABEZADODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableENCABEZADO = CType(Me.Table, ENCABEZADODataTable)
        End Sub

        Public Property ALINEADO() As String
            Get
                Try
                    Return CType(Me(Me.tableENCABEZADO.ALINEADOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ALINEADO' de la tabla 'ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableENCABEZADO.ALINEADOColumn) = value
            End Set
        End Property

        Public Property CAMPO() As String
            Get
                Try
                    Return CType(Me(Me.tableENCABEZADO.CAMPOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CAMPO' de la tabla 'ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableENCABEZADO.CAMPOColumn) = value
            End Set
        End Property

        Public Property FORMATO() As String
            Get
                Try
                    Return CType(Me(Me.tableENCABEZADO.FORMATOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'FORMATO' de la tabla 'ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableENCABEZADO.FORMATOColumn) = value
            End Set
        End Property

        Public Property LEYENDA() As String
            Get
                Try
                    Return CType(Me(Me.tableENCABEZADO.LEYENDAColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'LEYENDA' de la tabla 'ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableENCABEZADO.LEYENDAColumn) = value
            End Set
        End Property

        Public Property TOTALIZA() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableENCABEZADO.TOTALIZAColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTALIZA' de la tabla 'ENCABEZADO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableENCABEZADO.TOTALIZAColumn) = value
            End Set
        End Property
    End Class
End Class
