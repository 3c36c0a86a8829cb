Partial Public Class DataSetArchivos_proveedores
    Inherits Global.System.Data.DataSet

    Private tableTABLA_PROVEEDORES_OPERADOR_INYM As TABLA_PROVEEDORES_OPERADOR_INYMDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_proveedores"
        Me.tableTABLA_PROVEEDORES_OPERADOR_INYM = New TABLA_PROVEEDORES_OPERADOR_INYMDataTable()
        MyBase.Tables.Add(Me.tableTABLA_PROVEEDORES_OPERADOR_INYM)
    End Sub

    Public ReadOnly Property TABLA_PROVEEDORES_OPERADOR_INYM() As TABLA_PROVEEDORES_OPERADOR_INYMDataTable
        Get
            Return Me.tableTABLA_PROVEEDORES_OPERADOR_INYM
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_proveedores = CType(MyBase.Clone(), DataSetArchivos_proveedores)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_PROVEEDORES_OPERADOR_INYM = CType(MyBase.Tables("TABLA_PROVEEDORES_OPERADOR_INYM"), TABLA_PROVEEDORES_OPERADOR_INYMDataTable)
        If Me.tableTABLA_PROVEEDORES_OPERADOR_INYM IsNot Nothing Then Me.tableTABLA_PROVEEDORES_OPERADOR_INYM.InitVars()
    End Sub

    Partial Public Class TABLA_PROVEEDORES_OPERADOR_INYMDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PROVEEDORES_OPERADOR_INYMRow)

        Private columnNUMERO_OPERADOR As Global.System.Data.DataColumn
        Private columnTIPO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PROVEEDORES_OPERADOR_INYM"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NUMERO_OPERADORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO_OPERADOR
            End Get
        End Property

        Public ReadOnly Property TIPOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_PROVEEDORES_OPERADOR_INYMRow
            Get
                Return CType(Me.Rows(index), TABLA_PROVEEDORES_OPERADOR_INYMRow)
            End Get
        End Property

        Public Sub AddTABLA_PROVEEDORES_OPERADOR_INYMRow(ByVal row As TABLA_PROVEEDORES_OPERADOR_INYMRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_PROVEEDORES_OPERADOR_INYMRow() As TABLA_PROVEEDORES_OPERADOR_INYMRow
            Return CType(Me.NewRow(), TABLA_PROVEEDORES_OPERADOR_INYMRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_PROVEEDORES_OPERADOR_INYMDataTable = CType(MyBase.Clone(), TABLA_PROVEEDORES_OPERADOR_INYMDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_PROVEEDORES_OPERADOR_INYMDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNUMERO_OPERADOR = MyBase.Columns("NUMERO_OPERADOR")
            Me.columnTIPO = MyBase.Columns("TIPO")
        End Sub

        Public Function FindByTIPO(ByVal TIPO As Short) As TABLA_PROVEEDORES_OPERADOR_INYMRow
            Return CType(Me.Rows.Find(New Object() {TIPO}), TABLA_PROVEEDORES_OPERADOR_INYMRow)
        End Function

        Private Sub InitClass()
            Me.columnNUMERO_OPERADOR = New Global.System.Data.DataColumn("NUMERO_OPERADOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO_OPERADOR)
            Me.columnTIPO = New Global.System.Data.DataColumn("TIPO", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.columnTIPO}
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PROVEEDORES_OPERADOR_INYMRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PROVEEDORES_OPERADOR_INYMRow)
        End Function
    End Class

    Partial Public Class TABLA_PROVEEDORES_OPERADOR_INYMRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_PROVEEDORES_OPERADOR_INYM As TABLA_PROVEEDORES_OPERADOR_INYMDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PROVEEDORES_OPERADOR_INYM = CType(Me.Table, TABLA_PROVEEDORES_OPERADOR_INYMDataTable)
        End Sub

        Public Property NUMERO_OPERADOR() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES_OPERADOR_INYM.NUMERO_OPERADORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO_OPERADOR' de la tabla 'TABLA_PROVEEDORES_OPERADOR_INYM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_PROVEEDORES_OPERADOR_INYM.NUMERO_OPERADORColumn) = value
            End Set
        End Property

        Public Property TIPO() As Short
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PROVEEDORES_OPERADOR_INYM.TIPOColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TIPO' de la tabla 'TABLA_PROVEEDORES_OPERADOR_INYM' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tableTABLA_PROVEEDORES_OPERADOR_INYM.TIPOColumn) = value
            End Set
        End Property
    End Class
End Class
