Partial Public Class DataSetArchivos_listas_precios_consumidores_finales
    Inherits Global.System.Data.DataSet

    Private tableTABLA_LISTAS_PRECIOS As TABLA_LISTAS_PRECIOSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetArchivos_listas_precios_consumidores_finales"
        Me.tableTABLA_LISTAS_PRECIOS = New TABLA_LISTAS_PRECIOSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_LISTAS_PRECIOS)
    End Sub

    Public ReadOnly Property TABLA_LISTAS_PRECIOS() As TABLA_LISTAS_PRECIOSDataTable
        Get
            Return Me.tableTABLA_LISTAS_PRECIOS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetArchivos_listas_precios_consumidores_finales = CType(MyBase.Clone(), DataSetArchivos_listas_precios_consumidores_finales)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_LISTAS_PRECIOS = CType(MyBase.Tables("TABLA_LISTAS_PRECIOS"), TABLA_LISTAS_PRECIOSDataTable)
        If Me.tableTABLA_LISTAS_PRECIOS IsNot Nothing Then Me.tableTABLA_LISTAS_PRECIOS.InitVars()
    End Sub

    Partial Public Class TABLA_LISTAS_PRECIOSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_LISTAS_PRECIOSRow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnCODIGO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_LISTAS_PRECIOS"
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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_LISTAS_PRECIOSRow
            Get
                Return CType(Me.Rows(index), TABLA_LISTAS_PRECIOSRow)
            End Get
        End Property

        Public Sub AddTABLA_LISTAS_PRECIOSRow(ByVal row As TABLA_LISTAS_PRECIOSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_LISTAS_PRECIOSRow() As TABLA_LISTAS_PRECIOSRow
            Return CType(Me.NewRow(), TABLA_LISTAS_PRECIOSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_LISTAS_PRECIOSDataTable = CType(MyBase.Clone(), TABLA_LISTAS_PRECIOSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_LISTAS_PRECIOSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnCODIGO = MyBase.Columns("CODIGO")
        End Sub

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnCHECKED.DefaultValue = CType(False, Boolean)
            Me.columnCODIGO = New Global.System.Data.DataColumn("CODIGO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_LISTAS_PRECIOSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_LISTAS_PRECIOSRow)
        End Function
    End Class

    Partial Public Class TABLA_LISTAS_PRECIOSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_LISTAS_PRECIOS As TABLA_LISTAS_PRECIOSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_LISTAS_PRECIOS = CType(Me.Table, TABLA_LISTAS_PRECIOSDataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_LISTAS_PRECIOS.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'TABLA_LISTAS_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_LISTAS_PRECIOS.CHECKEDColumn) = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Try
                    Return CType(Me(Me.tableTABLA_LISTAS_PRECIOS.CODIGOColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CODIGO' de la tabla 'TABLA_LISTAS_PRECIOS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTABLA_LISTAS_PRECIOS.CODIGOColumn) = value
            End Set
        End Property
    End Class
End Class
