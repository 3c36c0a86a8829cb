Partial Public Class DataSetMovimientos_costos_asientos_costos_mercaderia
    Inherits Global.System.Data.DataSet

    Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetMovimientos_costos_asientos_costos_mercaderia"
        Me.tableTABLA_PUNTOS_VENTA = New TABLA_PUNTOS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_PUNTOS_VENTA)
    End Sub

    Public ReadOnly Property TABLA_PUNTOS_VENTA() As TABLA_PUNTOS_VENTADataTable
        Get
            Return Me.tableTABLA_PUNTOS_VENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetMovimientos_costos_asientos_costos_mercaderia = CType(MyBase.Clone(), DataSetMovimientos_costos_asientos_costos_mercaderia)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_PUNTOS_VENTA = CType(MyBase.Tables("TABLA_PUNTOS_VENTA"), TABLA_PUNTOS_VENTADataTable)
        If Me.tableTABLA_PUNTOS_VENTA IsNot Nothing Then Me.tableTABLA_PUNTOS_VENTA.InitVars()
    End Sub

    Partial Public Class TABLA_PUNTOS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PUNTOS_VENTARow)

        Private columnCHECKED As Global.System.Data.DataColumn
        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PUNTOS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property CHECKEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKED
            End Get
        End Property

        Public ReadOnly Property NUMEROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_PUNTOS_VENTARow
            Get
                Return CType(Me.Rows(index), TABLA_PUNTOS_VENTARow)
            End Get
        End Property

        Public Sub AddTABLA_PUNTOS_VENTARow(ByVal row As TABLA_PUNTOS_VENTARow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_PUNTOS_VENTARow() As TABLA_PUNTOS_VENTARow
            Return CType(Me.NewRow(), TABLA_PUNTOS_VENTARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_PUNTOS_VENTADataTable = CType(MyBase.Clone(), TABLA_PUNTOS_VENTADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_PUNTOS_VENTADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnCHECKED = MyBase.Columns("CHECKED")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
        End Sub

        Private Sub InitClass()
            Me.columnCHECKED = New Global.System.Data.DataColumn("CHECKED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKED)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_PUNTOS_VENTARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_PUNTOS_VENTARow)
        End Function
    End Class

    Partial Public Class TABLA_PUNTOS_VENTARow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_PUNTOS_VENTA = CType(Me.Table, TABLA_PUNTOS_VENTADataTable)
        End Sub

        Public Property CHECKED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.CHECKEDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'CHECKED' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTABLA_PUNTOS_VENTA.CHECKEDColumn) = value
            End Set
        End Property

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_PUNTOS_VENTA.NUMEROColumn) = value
            End Set
        End Property
    End Class
End Class
