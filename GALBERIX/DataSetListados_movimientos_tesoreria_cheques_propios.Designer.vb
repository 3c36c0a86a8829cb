Partial Public Class DataSetListados_movimientos_tesoreria_cheques_propios
    Inherits Global.System.Data.DataSet

    Private tableTABLA_CUENTAS_TESORERIA As TABLA_CUENTAS_TESORERIADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tesoreria_cheques_propios"
        Me.tableTABLA_CUENTAS_TESORERIA = New TABLA_CUENTAS_TESORERIADataTable()
        MyBase.Tables.Add(Me.tableTABLA_CUENTAS_TESORERIA)
    End Sub

    Public ReadOnly Property TABLA_CUENTAS_TESORERIA() As TABLA_CUENTAS_TESORERIADataTable
        Get
            Return Me.tableTABLA_CUENTAS_TESORERIA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tesoreria_cheques_propios = CType(MyBase.Clone(), DataSetListados_movimientos_tesoreria_cheques_propios)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_CUENTAS_TESORERIA = CType(MyBase.Tables("TABLA_CUENTAS_TESORERIA"), TABLA_CUENTAS_TESORERIADataTable)
        If Me.tableTABLA_CUENTAS_TESORERIA IsNot Nothing Then Me.tableTABLA_CUENTAS_TESORERIA.InitVars()
    End Sub

    Partial Public Class TABLA_CUENTAS_TESORERIADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CUENTAS_TESORERIARow)

        Private columnCODIGO As Global.System.Data.DataColumn
        Private columnDESCRIPCION As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CUENTAS_TESORERIA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRIPCION
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CUENTAS_TESORERIARow
            Get
                Return CType(Me.Rows(index), TABLA_CUENTAS_TESORERIARow)
            End Get
        End Property

        Public Sub AddTABLA_CUENTAS_TESORERIARow(ByVal row As TABLA_CUENTAS_TESORERIARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CUENTAS_TESORERIARow() As TABLA_CUENTAS_TESORERIARow
            Return CType(Me.NewRow(), TABLA_CUENTAS_TESORERIARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CUENTAS_TESORERIADataTable = CType(MyBase.Clone(), TABLA_CUENTAS_TESORERIADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CUENTAS_TESORERIADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCODIGO = MyBase.Columns("CODIGO")
            Me.columnDESCRIPCION = MyBase.Columns("DESCRIPCION")
        End Sub

        Private Sub InitClass()
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
            Me.columnDESCRIPCION = New Global.System.Data.DataColumn("DESCRIPCION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRIPCION)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CUENTAS_TESORERIARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CUENTAS_TESORERIARow)
        End Function
    End Class

    Partial Public Class TABLA_CUENTAS_TESORERIARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_CUENTAS_TESORERIA As TABLA_CUENTAS_TESORERIADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CUENTAS_TESORERIA = CType(Me.Table, TABLA_CUENTAS_TESORERIADataTable)
        End Sub

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUENTAS_TESORERIA.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_CUENTAS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUENTAS_TESORERIA.CODIGOColumn) = value
            End Set
        End Property

        Public Property DESCRIPCION() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CUENTAS_TESORERIA.DESCRIPCIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'DESCRIPCION' de la tabla 'TABLA_CUENTAS_TESORERIA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CUENTAS_TESORERIA.DESCRIPCIONColumn) = value
            End Set
        End Property
    End Class
End Class
