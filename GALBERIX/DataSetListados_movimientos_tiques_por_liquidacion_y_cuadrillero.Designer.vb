Partial Public Class DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero
    Inherits Global.System.Data.DataSet

    Private tableTABLA_REGISTROS As TABLA_REGISTROSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero"
        Me.tableTABLA_REGISTROS = New TABLA_REGISTROSDataTable()
        MyBase.Tables.Add(Me.tableTABLA_REGISTROS)
    End Sub

    Public ReadOnly Property TABLA_REGISTROS() As TABLA_REGISTROSDataTable
        Get
            Return Me.tableTABLA_REGISTROS
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero = CType(MyBase.Clone(), DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_REGISTROS = CType(MyBase.Tables("TABLA_REGISTROS"), TABLA_REGISTROSDataTable)
        If Me.tableTABLA_REGISTROS IsNot Nothing Then Me.tableTABLA_REGISTROS.InitVars()
    End Sub

    Partial Public Class TABLA_REGISTROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_REGISTROSRow)

        Private columnREGISTRO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_REGISTROS"
            Me.InitClass()
        End Sub

        Public ReadOnly Property REGISTROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREGISTRO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_REGISTROSRow
            Get
                Return CType(Me.Rows(index), TABLA_REGISTROSRow)
            End Get
        End Property

        Public Sub AddTABLA_REGISTROSRow(ByVal row As TABLA_REGISTROSRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_REGISTROSRow() As TABLA_REGISTROSRow
            Return CType(Me.NewRow(), TABLA_REGISTROSRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_REGISTROSDataTable = CType(MyBase.Clone(), TABLA_REGISTROSDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_REGISTROSDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnREGISTRO = MyBase.Columns("REGISTRO")
        End Sub

        Private Sub InitClass()
            Me.columnREGISTRO = New Global.System.Data.DataColumn("REGISTRO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREGISTRO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_REGISTROSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_REGISTROSRow)
        End Function
    End Class

    Partial Public Class TABLA_REGISTROSRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_REGISTROS As TABLA_REGISTROSDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_REGISTROS = CType(Me.Table, TABLA_REGISTROSDataTable)
        End Sub

        Public Property REGISTRO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_REGISTROS.REGISTROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'REGISTRO' de la tabla 'TABLA_REGISTROS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_REGISTROS.REGISTROColumn) = value
            End Set
        End Property
    End Class
End Class
