Partial Public Class DataSetListados_movimientos_tesoreria_diario
    Inherits Global.System.Data.DataSet

    Private tableTABLA_CAJAS As TABLA_CAJASDataTable
    Private tableTABLA_PUNTOS_VENTA As TABLA_PUNTOS_VENTADataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_tesoreria_diario"
        Me.tableTABLA_CAJAS = New TABLA_CAJASDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CAJAS)
        Me.tableTABLA_PUNTOS_VENTA = New TABLA_PUNTOS_VENTADataTable()
        MyBase.Tables.Add(Me.tableTABLA_PUNTOS_VENTA)
    End Sub

    Public ReadOnly Property TABLA_CAJAS() As TABLA_CAJASDataTable
        Get
            Return Me.tableTABLA_CAJAS
        End Get
    End Property

    Public ReadOnly Property TABLA_PUNTOS_VENTA() As TABLA_PUNTOS_VENTADataTable
        Get
            Return Me.tableTABLA_PUNTOS_VENTA
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_tesoreria_diario = CType(MyBase.Clone(), DataSetListados_movimientos_tesoreria_diario)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_CAJAS = CType(MyBase.Tables("TABLA_CAJAS"), TABLA_CAJASDataTable)
        If Me.tableTABLA_CAJAS IsNot Nothing Then Me.tableTABLA_CAJAS.InitVars()
        Me.tableTABLA_PUNTOS_VENTA = CType(MyBase.Tables("TABLA_PUNTOS_VENTA"), TABLA_PUNTOS_VENTADataTable)
        If Me.tableTABLA_PUNTOS_VENTA IsNot Nothing Then Me.tableTABLA_PUNTOS_VENTA.InitVars()
    End Sub

    Partial Public Class TABLA_CAJASDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CAJASRow)

        Private columnNUMERO As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CAJAS"
            Me.InitClass()
        End Sub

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

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CAJASRow
            Get
                Return CType(Me.Rows(index), TABLA_CAJASRow)
            End Get
        End Property

        Public Sub AddTABLA_CAJASRow(ByVal row As TABLA_CAJASRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CAJASRow() As TABLA_CAJASRow
            Return CType(Me.NewRow(), TABLA_CAJASRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CAJASDataTable = CType(MyBase.Clone(), TABLA_CAJASDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CAJASDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnNUMERO = MyBase.Columns("NUMERO")
        End Sub

        Private Sub InitClass()
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CAJASRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CAJASRow)
        End Function
    End Class

    Partial Public Class TABLA_CAJASRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_CAJAS As TABLA_CAJASDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CAJAS = CType(Me.Table, TABLA_CAJASDataTable)
        End Sub

        Public Property NUMERO() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CAJAS.NUMEROColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO' de la tabla 'TABLA_CAJAS' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_CAJAS.NUMEROColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class TABLA_PUNTOS_VENTADataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_PUNTOS_VENTARow)

        Private columnNUMERO1 As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_PUNTOS_VENTA"
            Me.InitClass()
        End Sub

        Public ReadOnly Property NUMERO1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUMERO1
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
            Me.columnNUMERO1 = MyBase.Columns("NUMERO1")
        End Sub

        Private Sub InitClass()
            Me.columnNUMERO1 = New Global.System.Data.DataColumn("NUMERO1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO1)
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

        Public Property NUMERO1() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTABLA_PUNTOS_VENTA.NUMERO1Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'NUMERO1' de la tabla 'TABLA_PUNTOS_VENTA' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTABLA_PUNTOS_VENTA.NUMERO1Column) = value
            End Set
        End Property
    End Class
End Class
