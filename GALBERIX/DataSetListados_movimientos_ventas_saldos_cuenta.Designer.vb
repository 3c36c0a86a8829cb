Partial Public Class DataSetListados_movimientos_ventas_saldos_cuenta
    Inherits Global.System.Data.DataSet

    Private tableCUENTAS_CORRIENTE As CUENTAS_CORRIENTEDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DataSetListados_movimientos_ventas_saldos_cuenta"
        Me.tableCUENTAS_CORRIENTE = New CUENTAS_CORRIENTEDataTable()
        MyBase.Tables.Add(Me.tableCUENTAS_CORRIENTE)
    End Sub

    Public ReadOnly Property CUENTAS_CORRIENTE() As CUENTAS_CORRIENTEDataTable
        Get
            Return Me.tableCUENTAS_CORRIENTE
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetListados_movimientos_ventas_saldos_cuenta = CType(MyBase.Clone(), DataSetListados_movimientos_ventas_saldos_cuenta)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableCUENTAS_CORRIENTE = CType(MyBase.Tables("CUENTAS_CORRIENTE"), CUENTAS_CORRIENTEDataTable)
        If Me.tableCUENTAS_CORRIENTE IsNot Nothing Then Me.tableCUENTAS_CORRIENTE.InitVars()
    End Sub

    Partial Public Class CUENTAS_CORRIENTEDataTable
        Inherits Global.System.Data.TypedTableBase(Of CUENTAS_CORRIENTERow)

        Private columnSALDO_INICIAL As Global.System.Data.DataColumn
        Private columnTOTAL_DEBE As Global.System.Data.DataColumn
        Private columnTOTAL_HABER As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "CUENTAS_CORRIENTE"
            Me.InitClass()
        End Sub

        Public ReadOnly Property SALDO_INICIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO_INICIAL
            End Get
        End Property

        Public ReadOnly Property TOTAL_DEBEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_DEBE
            End Get
        End Property

        Public ReadOnly Property TOTAL_HABERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_HABER
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CUENTAS_CORRIENTERow
            Get
                Return CType(Me.Rows(index), CUENTAS_CORRIENTERow)
            End Get
        End Property

        Public Sub AddCUENTAS_CORRIENTERow(ByVal row As CUENTAS_CORRIENTERow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewCUENTAS_CORRIENTERow() As CUENTAS_CORRIENTERow
            Return CType(Me.NewRow(), CUENTAS_CORRIENTERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CUENTAS_CORRIENTEDataTable = CType(MyBase.Clone(), CUENTAS_CORRIENTEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CUENTAS_CORRIENTEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSALDO_INICIAL = MyBase.Columns("SALDO_INICIAL")
            Me.columnTOTAL_DEBE = MyBase.Columns("TOTAL_DEBE")
            Me.columnTOTAL_HABER = MyBase.Columns("TOTAL_HABER")
        End Sub

        Private Sub InitClass()
            Me.columnSALDO_INICIAL = New Global.System.Data.DataColumn("SALDO_INICIAL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO_INICIAL)
            Me.columnTOTAL_DEBE = New Global.System.Data.DataColumn("TOTAL_DEBE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_DEBE)
            Me.columnTOTAL_HABER = New Global.System.Data.DataColumn("TOTAL_HABER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_HABER)
            ' The customer and the other figures of the balance, read by the grid, the report and the Excel export.
            MyBase.Columns.Add("NUMERO", GetType(Integer))
            MyBase.Columns.Add("NOMBRE", GetType(String))
            MyBase.Columns.Add("NUMERO_DOCUMENTO", GetType(String))
            For Each columna As String In {"OPCIONAL_RESUMEN_DEUDA", "TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL", "TOTAL_DEBE_VALES_COMPRA", "TOTAL_DEBE_RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA",
                                           "TOTAL_HABER_RECIBOS_IMPORTE_FACTURAS", "TOTAL_HABER_RECIBOS_IMPORTE_VALES", "TOTAL_HABER_RECIBOS_IMPORTE_PAGOS_A_CUENTA",
                                           "TOTAL_HABER_FACTURAS_IMPORTE_CONTADO", "TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS", "TOTAL_SALDO"}
                MyBase.Columns.Add(columna, GetType(Decimal))
            Next
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CUENTAS_CORRIENTERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CUENTAS_CORRIENTERow)
        End Function
    End Class

    Partial Public Class CUENTAS_CORRIENTERow
        Inherits Global.System.Data.DataRow

        Private tableCUENTAS_CORRIENTE As CUENTAS_CORRIENTEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCUENTAS_CORRIENTE = CType(Me.Table, CUENTAS_CORRIENTEDataTable)
        End Sub

        Public Property SALDO_INICIAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.SALDO_INICIALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'SALDO_INICIAL' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.SALDO_INICIALColumn) = value
            End Set
        End Property

        Public Property TOTAL_DEBE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_DEBE' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_DEBEColumn) = value
            End Set
        End Property

        Public Property TOTAL_HABER() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABERColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TOTAL_HABER' de la tabla 'CUENTAS_CORRIENTE' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCUENTAS_CORRIENTE.TOTAL_HABERColumn) = value
            End Set
        End Property
    End Class
End Class
