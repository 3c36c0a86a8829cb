Partial Public Class DataSetArchivos_cajas_medios_pago
    Inherits Global.System.Data.DataSet

    Private tableTABLA_CAJAS_MEDIOS_PAGO As TABLA_CAJAS_MEDIOS_PAGODataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_cajas_medios_pago"
        Me.tableTABLA_CAJAS_MEDIOS_PAGO = New TABLA_CAJAS_MEDIOS_PAGODataTable()
        MyBase.Tables.Add(Me.tableTABLA_CAJAS_MEDIOS_PAGO)
    End Sub

    Public ReadOnly Property TABLA_CAJAS_MEDIOS_PAGO() As TABLA_CAJAS_MEDIOS_PAGODataTable
        Get
            Return Me.tableTABLA_CAJAS_MEDIOS_PAGO
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_cajas_medios_pago = CType(MyBase.Clone(), DataSetArchivos_cajas_medios_pago)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_CAJAS_MEDIOS_PAGO = CType(MyBase.Tables("TABLA_CAJAS_MEDIOS_PAGO"), TABLA_CAJAS_MEDIOS_PAGODataTable)
        If Me.tableTABLA_CAJAS_MEDIOS_PAGO IsNot Nothing Then Me.tableTABLA_CAJAS_MEDIOS_PAGO.InitVars()
    End Sub

    Partial Public Class TABLA_CAJAS_MEDIOS_PAGODataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CAJAS_MEDIOS_PAGORow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CAJAS_MEDIOS_PAGO"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property CODIGOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CAJAS_MEDIOS_PAGORow
            Get
                Return CType(Me.Rows(index), TABLA_CAJAS_MEDIOS_PAGORow)
            End Get
        End Property

        Public Sub AddTABLA_CAJAS_MEDIOS_PAGORow(ByVal row As TABLA_CAJAS_MEDIOS_PAGORow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CAJAS_MEDIOS_PAGORow() As TABLA_CAJAS_MEDIOS_PAGORow
            Return CType(Me.NewRow(), TABLA_CAJAS_MEDIOS_PAGORow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CAJAS_MEDIOS_PAGODataTable = CType(MyBase.Clone(), TABLA_CAJAS_MEDIOS_PAGODataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CAJAS_MEDIOS_PAGODataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
        End Sub

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CAJAS_MEDIOS_PAGORow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CAJAS_MEDIOS_PAGORow)
        End Function
    End Class

    Partial Public Class TABLA_CAJAS_MEDIOS_PAGORow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_CAJAS_MEDIOS_PAGO As TABLA_CAJAS_MEDIOS_PAGODataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CAJAS_MEDIOS_PAGO = CType(Me.Table, TABLA_CAJAS_MEDIOS_PAGODataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CAJAS_MEDIOS_PAGO.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'TABLA_CAJAS_MEDIOS_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_CAJAS_MEDIOS_PAGO.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CAJAS_MEDIOS_PAGO.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_CAJAS_MEDIOS_PAGO' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_CAJAS_MEDIOS_PAGO.CODIGOColumn) = value
            End Set
        End Property
    End Class
End Class
