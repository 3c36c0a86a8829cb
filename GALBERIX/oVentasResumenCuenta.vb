' Builds a customer's current-account statement as a typed RESUMEN_CUENTA table. Calcular first
' stores its arguments in shared fields, then sums every movement dated before the start date into
' one opening-balance row. It then loads the invoices, vouchers and receipts inside the range
' through SQL_FACTURAS, SQL_VALES_COMPRA and SQL_RECIBOS. It merges them into one list, sorts it
' by date and entry time, and recomputes line numbers and the running balance. The SQL builders
' read the shared fields, so they only give correct text after Calcular has assigned them.
Imports GALBERIX.DataSetListados_movimientos_ventas_resumen_cuenta
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales

''' <summary>
''' Stateless apart from the shared filter fields below; every call to Calcular overwrites them.
''' </summary>
Public Class oVentasResumenCuenta

    ''' <summary>
    ''' The shared fields hold the current request's filters. SQL_FACTURAS and SQL_RECIBOS read them
    ''' instead of taking parameters.
    ''' </summary>
    Private Shared NUMERO_CLIENTE As Integer
    Private Shared TIPO_CONVERSION_MONETARIA As TiposConversionMonetariaENUM
    Private Shared TIPO_MONEDA_EMISION As TiposMonedaENUM
    ''' <summary>
    ''' A Date left at its default (Nothing) means no lower bound in the range queries and no day
    ''' shift for the opening row.
    ''' </summary>
    Private Shared FECHA_DESDE As Date
    Private Shared FECHA_HASTA As Date
    ''' <summary>
    ''' When True, invoices flagged INCOBRABLE are left out of the invoice sums and listings. The
    ''' voucher queries do not look at this flag.
    ''' </summary>
    Private Shared EXCLUIR_INCOBRABLES As Boolean

    ''' <summary>
    ''' Returns the statement sorted by FECHA, F_ALTA and then provisional line. Row 1 is the
    ''' opening balance. SALDO_ACUMULADO on each row is the running total of IMPORTE_DEBE minus
    ''' IMPORTE_HABER.
    ''' </summary>
    Public Shared Function Calcular(ByVal p_numero_cliente As Integer, ByVal p_tipo_conversion_monetaria As TiposConversionMonetariaENUM, ByVal p_tipo_moneda_emision As TiposMonedaENUM, ByVal p_fecha_desde As Date, ByVal p_fecha_hasta As Date, ByVal p_excluir_incobrables As Boolean) As DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTADataTable

        ' These must be assigned before any SQL builder is called, because the builders read the
        ' shared fields and not the arguments.
        NUMERO_CLIENTE = p_numero_cliente
        TIPO_CONVERSION_MONETARIA = p_tipo_conversion_monetaria
        TIPO_MONEDA_EMISION = p_tipo_moneda_emision
        FECHA_DESDE = p_fecha_desde
        FECHA_HASTA = p_fecha_hasta
        EXCLUIR_INCOBRABLES = p_excluir_incobrables

        Dim dt_facturas As New DataTable
        Dim dt_vales_compra As New DataTable
        Dim dt_recibos As New DataTable

        ' The first three totals make up the opening row's debit side.
        Dim sum_ventas_facturas_importe_total As Decimal = 0
        Dim sum_vales_compra_importe As Decimal = 0
        Dim sum_recibos_importe_pago_a_cuenta As Decimal = 0

        ' These five totals make up the opening row's credit side. pago_a_cuenta is declared above
        ' but is also added to the credit side.
        Dim sum_ventas_facturas_importe_contado As Decimal = 0
        Dim sum_ventas_facturas_importe_otros_creditos As Decimal = 0
        Dim sum_recibos_importe_facturas As Decimal = 0
        Dim sum_recibos_importe_vales_compra As Decimal = 0
        Dim sum_recibos_importe_pago_a_cuenta_saldo_inicial As Decimal = 0

        ' Rows are first added in query order, then copied into a sorted table further down.
        Dim resumen_cuenta As New DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTADataTable
        Dim resumen_cuenta_row As DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTARow

        Dim renglon As Integer
        Dim dt_datos_ordenados As DataTable
        Dim resumen_cuenta_datos_ordenados As DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTADataTable

        Dim saldo_progresivo_dinamico As Decimal

        ' One connection serves the five opening-balance aggregate queries. The range queries
        ' below use their own adapters.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())

            cn.Open()

            ' Each query repeats the same filter idiom "(col = x OR 1 = flag)". When the flag is
            ' 1, the OR is always true and that filter is switched off. For example,
            ' MONEDA_LOCAL_TODAS turns the currency test into "1 = 1", so every currency passes.
            Dim sql As String

            'VENTAS FACTURAS
            sql = "SELECT ISNULL(SUM(IMPORTE_TOTAL), 0) AS SUM_IMPORTE_TOTAL FROM (" & oVENTAS_FACTURAS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS VENTAS_FACTURAS " & _
                    "WHERE VENTAS_FACTURAS.TIPO_INTERNO <> " & mFacturacionElectronica.TipoInternoTipoComprobante.FACT_ELECTRON & " AND " & _
                    "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
                    "(VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & mTiposGeneral.TIPO_COMPROBANTE_1001_SIN_DETERMINAR & " Or " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
                    "VENTAS_FACTURAS.ANULADO = 0 AND " & _
                    "(VENTAS_FACTURAS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " OR 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ") AND " & _
                    "(VENTAS_FACTURAS.INCOBRABLE = 0 OR 1 = " & IIf(EXCLUIR_INCOBRABLES = False, "1", "0").ToString & ") AND " & _
                    "VENTAS_FACTURAS.NUMERO_CLIENTE = " & CStr(NUMERO_CLIENTE) & " AND " & _
                    "VENTAS_FACTURAS.CONDICION_VENTA = " & CStr(CondicionVentaENUM.Cuenta_corriente) & " AND " & _
                    "VENTAS_FACTURAS.FECHA < '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"

            ' Sums the total of current-account invoices dated strictly before FECHA_DESDE. These
            ' are the opening debits from invoices.
            Using cm As New SqlClient.SqlCommand(sql, cn)
                ' ISNULL(SUM(...), 0) always returns exactly one row, so the Else branches are
                ' defensive. Assigning Nothing to a Decimal gives 0.
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    sum_ventas_facturas_importe_total = CDec(dr("SUM_IMPORTE_TOTAL"))
                Else
                    sum_ventas_facturas_importe_total = Nothing
                End If
                dr.Close()
            End Using

            'VALES_COMPRA
            sql = "SELECT ISNULL(SUM(IMPORTE), 0) AS SUM_IMPORTE FROM VALES_COMPRA " & _
                   "WHERE VALES_COMPRA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
                   "VALES_COMPRA.ANULADO = 0 AND " & _
                   "VALES_COMPRA.REGISTRO_PRIMITIVO IS NULL" & " AND " & _
                   "VALES_COMPRA.NUMERO_CLIENTE = " & CStr(NUMERO_CLIENTE) & " AND " & _
                    "FECHA < '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"

            ' Sums the voucher amounts issued before the start date. Only vouchers with no
            ' REGISTRO_PRIMITIVO are counted.
            Using cm As New SqlClient.SqlCommand(sql, cn)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    sum_vales_compra_importe = CDec(dr("SUM_IMPORTE"))
                Else
                    sum_vales_compra_importe = Nothing
                End If
                dr.Close()
            End Using

            'VENTAS FACTURAS DEL PRIMER RENGLON DE RESUMEN DE CUENTA
            sql = "SELECT ISNULL(SUM(IMPORTE_CONTADO), 0) AS SUM_IMPORTE_CONTADO, ISNULL(SUM(IMPORTE_OTROS_CREDITOS), 0) AS SUM_IMPORTE_OTROS_CREDITOS FROM (" & oVENTAS_FACTURAS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS VENTAS_FACTURAS " & _
                   "WHERE VENTAS_FACTURAS.TIPO_INTERNO <> " & mFacturacionElectronica.TipoInternoTipoComprobante.FACT_ELECTRON & " AND " & _
                   "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
                   "(VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & mTiposGeneral.TIPO_COMPROBANTE_1001_SIN_DETERMINAR & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
                   "VENTAS_FACTURAS.ANULADO = 0 AND " & _
                   "(VENTAS_FACTURAS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " OR 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ") AND " & _
                   "(VENTAS_FACTURAS.INCOBRABLE = 0 Or 1 = " & IIf(EXCLUIR_INCOBRABLES = False, "1", "0").ToString & ") AND " & _
                   "VENTAS_FACTURAS.NUMERO_CLIENTE = " & CStr(p_numero_cliente) & " AND " & _
                   "VENTAS_FACTURAS.CONDICION_VENTA = " & CStr(CondicionVentaENUM.Cuenta_corriente) & " AND " & _
                   "VENTAS_FACTURAS.FECHA < '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"

            ' Uses the same filters as the first invoice query, so the two must stay in step. This
            ' one sums the cash and other-credit parts of those invoices, which are the opening
            ' credits.
            Using cm As New SqlClient.SqlCommand(sql, cn)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    sum_ventas_facturas_importe_contado = CDec(dr("SUM_IMPORTE_CONTADO"))
                    sum_ventas_facturas_importe_otros_creditos = CDec(dr("SUM_IMPORTE_OTROS_CREDITOS"))
                Else
                    sum_ventas_facturas_importe_contado = Nothing
                    sum_ventas_facturas_importe_otros_creditos = Nothing
                End If
                dr.Close()
            End Using

            'RECIBOS X FACTURAS
            sql = "SELECT ISNULL(SUM(RECIBOS_FACTURAS.IMPORTE), 0) AS SUM_RECIBO_FACTURAS FROM (" & oRECIBOS_FACTURAS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS RECIBOS_FACTURAS " & _
                  "INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT And RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO " & _
                  "INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA " & _
                  "WHERE (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & mTiposGeneral.TIPO_COMPROBANTE_1001_SIN_DETERMINAR & " Or " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
                  "RECIBOS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
                  "RECIBOS.NUMERO_CLIENTE = " & CStr(p_numero_cliente) & " AND " & _
                  "RECIBOS.ANULADO = 0 AND " & _
                  "(RECIBOS_FACTURAS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " Or 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ") AND " & _
                  "RECIBOS.FECHA < '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"

            ' Sums the receipt amounts applied to invoices. The join to VENTAS_FACTURAS applies
            ' the comprobante-type filter to the invoice being paid. The client, cancellation and
            ' date filters come from the RECIBOS table.
            Using cm As New SqlClient.SqlCommand(sql, cn)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    sum_recibos_importe_facturas = CDec(dr("SUM_RECIBO_FACTURAS"))
                Else
                    sum_recibos_importe_facturas = Nothing
                End If
                dr.Close()
            End Using

            'RECIBOS X VALES, PAGOS A CUENTA E IMPUTACION DE PAGOS A CUENTA
            sql = "SELECT ISNULL(SUM(IMPORTE_VALES_COMPRA), 0) AS SUM_RECIBO_VALES_COMPRA, ISNULL(SUM(IMPORTE_PAGO_A_CUENTA), 0) AS SUM_PAGO_A_CUENTA, ISNULL(SUM(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA), 0) AS SUM_IMPUTACIONES_PAGOS_A_CUENTA FROM (" & oRECIBOS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS RECIBOS " & _
                  "WHERE RECIBOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
                  "RECIBOS.NUMERO_CLIENTE = " & CStr(p_numero_cliente) & " AND " & _
                  "RECIBOS.ANULADO = 0 AND " & _
                  "(RECIBOS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " OR 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ") AND " & _
                  "RECIBOS.FECHA < '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"

            ' A single pass over the receipts gives three opening figures: amounts paid against
            ' vouchers, unapplied payments on account, and later imputations of those payments.
            Using cm As New SqlClient.SqlCommand(sql, cn)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    sum_recibos_importe_vales_compra = CDec(dr("SUM_RECIBO_VALES_COMPRA"))
                    sum_recibos_importe_pago_a_cuenta = CDec(dr("SUM_PAGO_A_CUENTA"))
                    sum_recibos_importe_pago_a_cuenta_saldo_inicial = CDec(dr("SUM_IMPUTACIONES_PAGOS_A_CUENTA"))
                Else
                    sum_recibos_importe_vales_compra = Nothing
                    sum_recibos_importe_pago_a_cuenta = Nothing
                    sum_recibos_importe_pago_a_cuenta_saldo_inicial = Nothing
                End If
                dr.Close()
            End Using

        End Using

        'SALDO INICIAL
        resumen_cuenta_row = resumen_cuenta.NewRESUMEN_CUENTARow
        resumen_cuenta_row.RENGLON = 0
        ' With no start date, the row keeps the default date. Otherwise it is dated the day before
        ' the range. DateSerial turns day 0 into the last day of the previous month, so a range
        ' starting on day 1 still gets a valid date.
        If FECHA_DESDE = Nothing Then
            resumen_cuenta_row.FECHA = FECHA_DESDE
        Else
            resumen_cuenta_row.FECHA = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month, FECHA_DESDE.Day - 1)
        End If
        resumen_cuenta_row.NUMERO_COMPROBANTE = ""
        resumen_cuenta_row.DESCRIPCION = "SALDO INICIAL"
        ' The opening row carries the requested currency and a zero exchange rate, because it
        ' aggregates many documents.
        resumen_cuenta_row.TIPO_MONEDA = TIPO_MONEDA_EMISION
        resumen_cuenta_row.COTIZACION_MONEDA = 0
        resumen_cuenta_row.SIGNO_MONEDA = oTIPOS_MONEDA.SELECT_SIGNO(TIPO_MONEDA_EMISION)
        ' Worked example: invoices 1000, vouchers 200 and imputations 50 give DEBE 1250. Cash 100,
        ' other credits 0, receipts on invoices 700, payments on account 80 and receipts on
        ' vouchers 150 give HABER 1030. The opening SALDO_ACUMULADO is then 220.
        resumen_cuenta_row.IMPORTE_DEBE = sum_ventas_facturas_importe_total + sum_vales_compra_importe + sum_recibos_importe_pago_a_cuenta_saldo_inicial
        resumen_cuenta_row.IMPORTE_HABER = sum_ventas_facturas_importe_contado + sum_ventas_facturas_importe_otros_creditos + sum_recibos_importe_facturas + sum_recibos_importe_pago_a_cuenta + sum_recibos_importe_vales_compra
        ' This value is overwritten by the recalculation loop at the end. The loop yields the same
        ' figure because this row sorts first.
        resumen_cuenta_row.SALDO_ACUMULADO = resumen_cuenta_row.IMPORTE_DEBE - resumen_cuenta_row.IMPORTE_HABER

        ' The component columns keep the breakdown behind DEBE and HABER on every row. Movement
        ' rows set the components that do not apply to them to 0.
        resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_TOTAL = sum_ventas_facturas_importe_total
        resumen_cuenta_row.VALES_COMPRA_IMPORTE = sum_vales_compra_importe
        resumen_cuenta_row.RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = sum_recibos_importe_pago_a_cuenta_saldo_inicial

        resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_CONTADO = sum_ventas_facturas_importe_contado
        resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS = sum_ventas_facturas_importe_otros_creditos
        resumen_cuenta_row.RECIBOS_IMPORTE_FACTURAS = sum_recibos_importe_facturas
        resumen_cuenta_row.RECIBOS_IMPORTE_VALES_COMPRA = sum_recibos_importe_vales_compra
        resumen_cuenta_row.RECIBOS_IMPORTE_PAGO_A_CUENTA = sum_recibos_importe_pago_a_cuenta
        resumen_cuenta.AddRESUMEN_CUENTARow(resumen_cuenta_row)


        ' Each adapter opens and closes its own connection during Fill. The shared fields must
        ' already be set because the SQL builders read them.
        Using da As New SqlClient.SqlDataAdapter(SQL_FACTURAS(), CADENA_CONEXION_SQLSERVER())
            da.Fill(dt_facturas)
        End Using

        Using da As New SqlClient.SqlDataAdapter(SQL_VALES_COMPRA(NUMERO_CLIENTE, FECHA_DESDE, FECHA_HASTA, EXCLUIR_INCOBRABLES), CADENA_CONEXION_SQLSERVER())
            da.Fill(dt_vales_compra)
        End Using

        Using da As New SqlClient.SqlDataAdapter(SQL_RECIBOS(), CADENA_CONEXION_SQLSERVER())
            da.Fill(dt_recibos)
        End Using

        ' renglon keeps counting across all three loops. Each row gets a distinct provisional
        ' number, which is the last sort key, so on equal FECHA and F_ALTA invoices come before
        ' vouchers and vouchers before receipts.
        renglon = 0

        'FACTURAS
        For i As Integer = 0 To dt_facturas.Rows.Count - 1
            renglon = renglon + 1
            resumen_cuenta_row = resumen_cuenta.NewRESUMEN_CUENTARow
            With dt_facturas.Rows(i)
                resumen_cuenta_row.RENGLON = renglon
                resumen_cuenta_row.FECHA = .Item("FECHA")
                resumen_cuenta_row.F_ALTA = .Item("F_ALTA")
                resumen_cuenta_row.NUMERO_COMPROBANTE = .Item("NUMERO_COMPROBANTE").ToString
                resumen_cuenta_row.DESCRIPCION = .Item("DESCRIPCION").ToString
                resumen_cuenta_row.TIPO_MONEDA = .Item("TIPO_MONEDA")
                resumen_cuenta_row.COTIZACION_MONEDA = .Item("COTIZACION_MONEDA")
                resumen_cuenta_row.SIGNO_MONEDA = .Item("SIGNO_MONEDA").ToString
                ' An invoice debits its full total and credits the parts settled at sale time
                ' (cash plus other credits). Only the difference is left owing on the account.
                resumen_cuenta_row.IMPORTE_DEBE = .Item("IMPORTE_TOTAL")
                resumen_cuenta_row.IMPORTE_HABER = CDec(.Item("IMPORTE_CONTADO")) + CDec(.Item("IMPORTE_OTROS_CREDITOS"))

                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_TOTAL = .Item("IMPORTE_TOTAL")
                resumen_cuenta_row.VALES_COMPRA_IMPORTE = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = 0

                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_CONTADO = .Item("IMPORTE_CONTADO")
                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS = .Item("IMPORTE_OTROS_CREDITOS")
                resumen_cuenta_row.RECIBOS_IMPORTE_FACTURAS = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_VALES_COMPRA = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_PAGO_A_CUENTA = 0

            End With
            resumen_cuenta.AddRESUMEN_CUENTARow(resumen_cuenta_row)
        Next

        'VALES_COMPRA
        For i As Integer = 0 To dt_vales_compra.Rows.Count - 1
            renglon = renglon + 1
            resumen_cuenta_row = resumen_cuenta.NewRESUMEN_CUENTARow
            With dt_vales_compra.Rows(i)
                resumen_cuenta_row.RENGLON = renglon
                resumen_cuenta_row.FECHA = .Item("FECHA")
                resumen_cuenta_row.F_ALTA = .Item("F_ALTA")
                resumen_cuenta_row.NUMERO_COMPROBANTE = .Item("NUMERO_COMPROBANTE").ToString
                ' Voucher rows get an empty description and leave the currency columns unset,
                ' although the query returns OBSERVACIONES as DESCRIPCION.
                resumen_cuenta_row.DESCRIPCION = ""
                ' A voucher is a pure debit with nothing credited.
                resumen_cuenta_row.IMPORTE_DEBE = .Item("IMPORTE")
                resumen_cuenta_row.IMPORTE_HABER = 0

                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_TOTAL = 0
                resumen_cuenta_row.VALES_COMPRA_IMPORTE = .Item("IMPORTE")
                resumen_cuenta_row.RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = 0

                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_CONTADO = 0
                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_FACTURAS = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_VALES_COMPRA = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_PAGO_A_CUENTA = 0

            End With
            resumen_cuenta.AddRESUMEN_CUENTARow(resumen_cuenta_row)
        Next

        'RECIBOS
        For i As Integer = 0 To dt_recibos.Rows.Count - 1
            renglon = renglon + 1
            resumen_cuenta_row = resumen_cuenta.NewRESUMEN_CUENTARow
            With dt_recibos.Rows(i)
                resumen_cuenta_row.RENGLON = renglon
                resumen_cuenta_row.FECHA = .Item("FECHA")
                resumen_cuenta_row.F_ALTA = .Item("F_ALTA")
                resumen_cuenta_row.NUMERO_COMPROBANTE = .Item("NUMERO_COMPROBANTE").ToString
                resumen_cuenta_row.DESCRIPCION = .Item("DESCRIPCION").ToString
                resumen_cuenta_row.TIPO_MONEDA = .Item("TIPO_MONEDA")
                resumen_cuenta_row.COTIZACION_MONEDA = .Item("COTIZACION_MONEDA")
                ' The currency sign is looked up per receipt from its TIPO_MONEDA, because the
                ' receipt query does not select the sign.
                resumen_cuenta_row.SIGNO_MONEDA = oTIPOS_MONEDA.SELECT_SIGNO(CType(.Item("TIPO_MONEDA"), TiposMonedaENUM))
                ' Imputations of payments on account are debits. They reverse the credit the
                ' payment gave earlier when it is applied to a document.
                resumen_cuenta_row.IMPORTE_DEBE = .Item("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")
                ' Credit is the sum of the amounts applied to invoices, to vouchers and as a new
                ' payment on account. For example, 500 + 0 + 100 gives HABER 600.
                resumen_cuenta_row.IMPORTE_HABER = CDec(.Item("IMPORTE_FACTURAS")) + CDec(.Item("IMPORTE_VALES_COMPRA")) + CDec(.Item("IMPORTE_PAGO_A_CUENTA"))

                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_TOTAL = 0
                resumen_cuenta_row.VALES_COMPRA_IMPORTE = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = .Item("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA")

                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_CONTADO = 0
                resumen_cuenta_row.VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS = 0
                resumen_cuenta_row.RECIBOS_IMPORTE_FACTURAS = .Item("IMPORTE_FACTURAS")
                resumen_cuenta_row.RECIBOS_IMPORTE_VALES_COMPRA = .Item("IMPORTE_VALES_COMPRA")
                resumen_cuenta_row.RECIBOS_IMPORTE_PAGO_A_CUENTA = .Item("IMPORTE_PAGO_A_CUENTA")

            End With
            resumen_cuenta.AddRESUMEN_CUENTARow(resumen_cuenta_row)
        Next


        ' RENGLON breaks ties between rows with the same date and entry time, so the merged order
        ' is deterministic.
        resumen_cuenta.DefaultView.Sort = "FECHA, F_ALTA, RENGLON"
        ' ToTable returns an untyped DataTable in the view's sort order. The loop below copies it
        ' back into a typed RESUMEN_CUENTA table for the caller.
        dt_datos_ordenados = resumen_cuenta.DefaultView.ToTable

        resumen_cuenta_datos_ordenados = New DataSetListados_movimientos_ventas_resumen_cuenta.RESUMEN_CUENTADataTable

        'MUEVE LOS DATOS A lIST-GESTION
        For i As Integer = 0 To dt_datos_ordenados.Rows.Count - 1
            resumen_cuenta_row = resumen_cuenta_datos_ordenados.NewRESUMEN_CUENTARow
            For h As Integer = 0 To dt_datos_ordenados.Columns.Count - 1
                ' Copies by column name, so the source and target columns do not need to be in the
                ' same position. Both come from the same schema.
                resumen_cuenta_row(dt_datos_ordenados.Columns(h).ColumnName) = dt_datos_ordenados.Rows(i)(h)
            Next
            resumen_cuenta_datos_ordenados.AddRESUMEN_CUENTARow(resumen_cuenta_row)
        Next

        'RECALCULA SALDOS ACUMULADOS
        saldo_progresivo_dinamico = 0
        ' Recomputes line numbers from 1 and the running balance in sorted order. Continuing the
        ' example, opening 220, then an invoice with DEBE 500 and HABER 100 gives 620, then a
        ' receipt with HABER 600 gives 20.
        For i As Integer = 0 To resumen_cuenta_datos_ordenados.Count - 1
            resumen_cuenta_row = resumen_cuenta_datos_ordenados.Item(i)
            resumen_cuenta_row.RENGLON = i + 1
            saldo_progresivo_dinamico = saldo_progresivo_dinamico + resumen_cuenta_row.IMPORTE_DEBE - resumen_cuenta_row.IMPORTE_HABER
            resumen_cuenta_row.SALDO_ACUMULADO = saldo_progresivo_dinamico
        Next


        ' Returns the sorted copy. The unsorted resumen_cuenta is discarded.
        Calcular = resumen_cuenta_datos_ordenados

    End Function

    ''' <summary>
    ''' Builds the invoice listing for the range from the shared fields. The filters are the same as
    ''' the opening queries except that the date test is a range and not "before FECHA_DESDE".
    ''' </summary>
    Private Shared Function SQL_FACTURAS() As String

        ' "1 = 1" lets each optional date condition be appended without checking whether a
        ' previous condition exists.
        Dim sql_filtros As String = "1 = 1"

        ' CAST to DATE compares by calendar day, so invoices at any time on the FECHA_HASTA day
        ' are included. The yyyyMMdd literal is read by SQL Server the same way under any language
        ' setting.
        If FECHA_DESDE <> Nothing Then
            sql_filtros = sql_filtros & "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"
        End If

        If FECHA_HASTA <> Nothing Then
            sql_filtros = sql_filtros & "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'"
        End If

        ' NUMERO_COMPROBANTE is the type's short description followed by NUMERO1 padded to 5
        ' digits and NUMERO2 padded to 8. For example, NUMERO1 3 and NUMERO2 127 become "00003 -
        ' 00000127" after the description.
        Return "SELECT VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.F_ALTA, TIPOS_COMPROBANTE.DESCRIPCION_CORTA + ' ' + RIGHT('00000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO2)),8) AS NUMERO_COMPROBANTE, VENTAS_FACTURAS.DESCRIPCION, VENTAS_FACTURAS.TIPO_MONEDA, VENTAS_FACTURAS.COTIZACION_MONEDA, TIPOS_MONEDA.SIGNO AS SIGNO_MONEDA, VENTAS_FACTURAS.IMPORTE_TOTAL, VENTAS_FACTURAS.IMPORTE_CONTADO, VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS, VENTAS_FACTURAS.IMPORTE_PAGADO " & _
               "FROM (" & oVENTAS_FACTURAS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS VENTAS_FACTURAS " & _
               "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " & _
               "LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = VENTAS_FACTURAS.TIPO_MONEDA " & _
               "WHERE VENTAS_FACTURAS.TIPO_INTERNO <> " & mFacturacionElectronica.TipoInternoTipoComprobante.FACT_ELECTRON & " AND " & _
               "(VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & mTiposGeneral.TIPO_COMPROBANTE_1001_SIN_DETERMINAR & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
               "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
               "VENTAS_FACTURAS.NUMERO_CLIENTE = " & CStr(NUMERO_CLIENTE) & " AND " & _
               "VENTAS_FACTURAS.CONDICION_VENTA = " & CStr(CondicionVentaENUM.Cuenta_corriente) & " AND " & _
               "VENTAS_FACTURAS.ANULADO = 0 AND " & _
               "(VENTAS_FACTURAS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " OR 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ") AND " & _
               "(VENTAS_FACTURAS.INCOBRABLE = 0 OR 1 = " & IIf(EXCLUIR_INCOBRABLES = False, "1", "0").ToString & ") AND " & _
               sql_filtros & " " & _
               "ORDER BY FECHA, F_ALTA"

    End Function

    ''' <summary>
    ''' Builds the receipt listing for the range from the shared fields. Each receipt's amount
    ''' applied to invoices comes from a correlated subquery and not from the receipt row itself.
    ''' </summary>
    Private Shared Function SQL_RECIBOS() As String

        Dim sql_filtros As String = "1 = 1"
        Dim sql_common As String

        ' The date filters here compare RECIBOS.FECHA directly, without the CAST used for
        ' invoices.
        If FECHA_DESDE <> Nothing Then
            sql_filtros = sql_filtros & "AND RECIBOS.FECHA >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"
        End If

        If FECHA_HASTA <> Nothing Then
            sql_filtros = sql_filtros & "AND RECIBOS.FECHA <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'"
        End If

        ' Correlated subquery that sums the invoice applications of the outer receipt, matched on
        ' REGISTRO_CUIT and REGISTRO. It only counts invoices that pass the comprobante-type
        ' filter and applications in the selected currency.
        sql_common = "SELECT " & vbCrLf & _
                    "SUM(RECIBOS_FACTURAS.IMPORTE) " & vbCrLf & _
                    "FROM (" & oRECIBOS_FACTURAS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS RECIBOS_FACTURAS  " & vbCrLf & _
                    "INNER JOIN VENTAS_FACTURAS ON " & vbCrLf & _
                    "VENTAS_FACTURAS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND " & vbCrLf & _
                    "VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA AND " & vbCrLf & _
                    "VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA " & vbCrLf & _
                    "WHERE " & vbCrLf & _
                    "(VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & mTiposGeneral.TIPO_COMPROBANTE_1001_SIN_DETERMINAR & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & vbCrLf & _
                    "RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND " & vbCrLf & _
                    "RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO AND" & vbCrLf & _
                    "(RECIBOS_FACTURAS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " OR 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ")"

        ' ISNULL turns a receipt with no matching applications into 0. The final parenthesized
        ' test drops receipts whose four stored amounts are all zero, since they would produce
        ' empty statement lines.
        SQL_RECIBOS = "SELECT " & vbCrLf & _
              "RECIBOS.FECHA, " & vbCrLf & _
              "RECIBOS.F_ALTA, " & vbCrLf & _
              "'REC X ' + RIGHT('00000' + LTRIM(STR(RECIBOS.NUMERO1)), 5) + ' - ' + RIGHT('00000000' + LTRIM(STR(RECIBOS.NUMERO2)),8) AS NUMERO_COMPROBANTE, " & vbCrLf & _
              "RECIBOS.DESCRIPCION, " & vbCrLf & _
              "RECIBOS.TIPO_MONEDA," & vbCrLf & _
              "RECIBOS.COTIZACION_MONEDA," & vbCrLf & _
              "ISNULL((" & sql_common & "), 0) AS IMPORTE_FACTURAS," & vbCrLf & _
              "RECIBOS.IMPORTE_VALES_COMPRA, " & vbCrLf & _
              "RECIBOS.IMPORTE_PAGO_A_CUENTA, " & vbCrLf & _
              "RECIBOS.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA " & vbCrLf & _
              "FROM (" & oRECIBOS.get_SQL(TIPO_CONVERSION_MONETARIA) & ") AS RECIBOS " & vbCrLf & _
              "WHERE " & vbCrLf & _
              "RECIBOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND" & vbCrLf & _
              "RECIBOS.NUMERO_CLIENTE = " & NUMERO_CLIENTE & " AND " & vbCrLf & _
              "RECIBOS.ANULADO = 0 AND" & vbCrLf & _
              "(RECIBOS.TIPO_MONEDA = " & CByte(TIPO_MONEDA_EMISION) & " OR 1 = " & IIf(TIPO_MONEDA_EMISION = TiposMonedaENUM.MONEDA_LOCAL_TODAS, "1", "0").ToString & ") AND " & vbCrLf & _
              "(" & vbCrLf & _
              "RECIBOS.IMPORTE_FACTURAS <> 0 OR" & vbCrLf & _
              "RECIBOS.IMPORTE_VALES_COMPRA <> 0 OR" & vbCrLf & _
              "RECIBOS.IMPORTE_PAGO_A_CUENTA <> 0 OR" & vbCrLf & _
              "RECIBOS.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA <> 0" & vbCrLf & _
              ") AND " & sql_filtros & vbCrLf & _
              "ORDER BY FECHA, F_ALTA"


    End Function

    ''' <summary>
    ''' Takes its filters as parameters instead of the shared fields. The incobrables argument is
    ''' not used in the text it builds.
    ''' </summary>
    Private Shared Function SQL_VALES_COMPRA(ByVal numero_cliente As Integer, ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal incobrables As Boolean) As String

        Dim sql_filtros As String = "1 = 1"

        ' A default Date skips that bound, so passing Nothing for both lists all of the customer's
        ' active vouchers.
        If fecha_desde <> Nothing Then
            sql_filtros = sql_filtros & "And VALES_COMPRA.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "'"
        End If

        If fecha_hasta <> Nothing Then
            sql_filtros = sql_filtros & "AND VALES_COMPRA.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "'"
        End If

        ' Voucher numbers are "VALE " followed by the SERIE and the NUMERO padded to 8 digits.
        ' OBSERVACIONES is returned under the name DESCRIPCION.
        Return "SELECT VALES_COMPRA.FECHA, VALES_COMPRA.F_ALTA, 'VALE ' + SERIE + ' - ' + RIGHT('00000000' + LTRIM(STR(VALES_COMPRA.NUMERO)),8) AS NUMERO_COMPROBANTE, VALES_COMPRA.OBSERVACIONES AS DESCRIPCION, VALES_COMPRA.IMPORTE, VALES_COMPRA.IMPORTE_PAGADO " & _
               "FROM VALES_COMPRA " & _
               "WHERE VALES_COMPRA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
               "VALES_COMPRA.ANULADO = 0 AND " & _
               "VALES_COMPRA.REGISTRO_PRIMITIVO IS NULL" & " AND " & _
               "VALES_COMPRA.NUMERO_CLIENTE = " & CStr(numero_cliente) & " AND " & _
               sql_filtros & _
               " ORDER BY FECHA, F_ALTA"

    End Function


End Class
