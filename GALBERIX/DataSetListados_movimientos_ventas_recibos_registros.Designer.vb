Partial Public Class DataSetListados_movimientos_ventas_recibos_registros
    Inherits Global.System.Data.DataSet

    Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_recibos_registros"
        Me.tableTABLA_CLIENTES = New TABLA_CLIENTESDataTable()
        MyBase.Tables.Add(Me.tableTABLA_CLIENTES)
    End Sub

    Public ReadOnly Property TABLA_CLIENTES() As TABLA_CLIENTESDataTable
        Get
            Return Me.tableTABLA_CLIENTES
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_recibos_registros = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_recibos_registros)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableTABLA_CLIENTES = CType(MyBase.Tables("TABLA_CLIENTES"), TABLA_CLIENTESDataTable)
        If Me.tableTABLA_CLIENTES IsNot Nothing Then Me.tableTABLA_CLIENTES.InitVars()
    End Sub

    Partial Public Class TABLA_CLIENTESDataTable
        Inherits Global.System.Data.TypedTableBase(Of TABLA_CLIENTESRow)

        Private columnSUM_IMPORTE_FACTURAS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_OTROS As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_PAGO_A_CUENTA As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_TOTAL As Global.System.Data.DataColumn
        Private columnSUM_IMPORTE_VALES_COMPRA As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "TABLA_CLIENTES"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SUM_IMPORTE_FACTURASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_FACTURAS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_OTROSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_OTROS
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_PAGO_A_CUENTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_PAGO_A_CUENTA
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_TOTAL
            End Get
        End Property

        Public ReadOnly Property SUM_IMPORTE_VALES_COMPRAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IMPORTE_VALES_COMPRA
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TABLA_CLIENTESRow
            Get
                Return CType(Me.Rows(index), TABLA_CLIENTESRow)
            End Get
        End Property

        Public Sub AddTABLA_CLIENTESRow(ByVal row As TABLA_CLIENTESRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTABLA_CLIENTESRow() As TABLA_CLIENTESRow
            Return CType(Me.NewRow(), TABLA_CLIENTESRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TABLA_CLIENTESDataTable = CType(MyBase.Clone(), TABLA_CLIENTESDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TABLA_CLIENTESDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSUM_IMPORTE_FACTURAS = MyBase.Columns("SUM_IMPORTE_FACTURAS")
            Me.columnSUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = MyBase.Columns("SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
            Me.columnSUM_IMPORTE_OTROS = MyBase.Columns("SUM_IMPORTE_OTROS")
            Me.columnSUM_IMPORTE_PAGO_A_CUENTA = MyBase.Columns("SUM_IMPORTE_PAGO_A_CUENTA")
            Me.columnSUM_IMPORTE_TOTAL = MyBase.Columns("SUM_IMPORTE_TOTAL")
            Me.columnSUM_IMPORTE_VALES_COMPRA = MyBase.Columns("SUM_IMPORTE_VALES_COMPRA")
        End Sub

        Private Sub InitClass()
            Me.columnSUM_IMPORTE_FACTURAS = New Global.System.Data.DataColumn("SUM_IMPORTE_FACTURAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_FACTURAS)
            Me.columnSUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = New Global.System.Data.DataColumn("SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA)
            Me.columnSUM_IMPORTE_OTROS = New Global.System.Data.DataColumn("SUM_IMPORTE_OTROS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_OTROS)
            Me.columnSUM_IMPORTE_PAGO_A_CUENTA = New Global.System.Data.DataColumn("SUM_IMPORTE_PAGO_A_CUENTA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_PAGO_A_CUENTA)
            Me.columnSUM_IMPORTE_TOTAL = New Global.System.Data.DataColumn("SUM_IMPORTE_TOTAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_TOTAL)
            Me.columnSUM_IMPORTE_VALES_COMPRA = New Global.System.Data.DataColumn("SUM_IMPORTE_VALES_COMPRA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IMPORTE_VALES_COMPRA)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TABLA_CLIENTESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TABLA_CLIENTESRow)
        End Function
    End Class

    Partial Public Class TABLA_CLIENTESRow
        Inherits Global.System.Data.DataRow

        Private tableTABLA_CLIENTES As TABLA_CLIENTESDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTABLA_CLIENTES = CType(Me.Table, TABLA_CLIENTESDataTable)
        End Sub

        Public Property SUM_IMPORTE_FACTURAS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_FACTURASColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_FACTURAS' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_FACTURASColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_OTROS() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_OTROSColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_OTROS' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_OTROSColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_PAGO_A_CUENTA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_PAGO_A_CUENTAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_PAGO_A_CUENTA' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_PAGO_A_CUENTAColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_TOTAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_TOTALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_TOTAL' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_TOTALColumn) = value
            End Set
        End Property

        Public Property SUM_IMPORTE_VALES_COMPRA() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_VALES_COMPRAColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SUM_IMPORTE_VALES_COMPRA' de la tabla 'TABLA_CLIENTES' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTABLA_CLIENTES.SUM_IMPORTE_VALES_COMPRAColumn) = value
            End Set
        End Property
    End Class
End Class
