Imports Fenix_Datos_GT
Imports System.Data.SqlClient
''' <summary>
''' Customer current-account balances of a date range, as oListados_movimientos_compras_cuentas
''' does for suppliers: ds keeps the result of the last Calcular run and CrearReport reads it, so
''' Calcular must run first. CANCELAR is checked between customers and EventoProgreso reports each
''' one done.
''' </summary>
Public Class oListados_movimientos_ventas_cuentas
    Public Shared CANCELAR As Boolean
    Public Shared ds As DataSetListados_movimientos_ventas_saldos_cuenta
    Public Shared Event EventoProgreso(ByVal i As Integer, ByVal n As Integer)

    ' The range of the last run, for the report's heading.
    Private Shared fecha_desde_calculo As Date
    Private Shared fecha_hasta_calculo As Date

    ''' <summary>
    ''' One row per customer: opening balance (up to the day before fecha_desde; none when it is
    ''' Nothing), what the range adds to the debit and credit side and the closing balance, in the
    ''' currency tipo_moneda. excluir_incobrables leaves bad-debt invoices out; resumen_deuda adds the
    ''' customer's whole unpaid debt less unapplied advances.
    ''' </summary>
    Public Shared Sub Calcular(ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal excluir_incobrables As Boolean, ByVal resumen_deuda As Boolean, ByVal tipo_moneda As Byte)

        CANCELAR = False
        fecha_desde_calculo = fecha_desde
        fecha_hasta_calculo = fecha_hasta

        ds = New DataSetListados_movimientos_ventas_saldos_cuenta

        Dim moneda As mTiposGeneral.TiposMonedaENUM = CType(tipo_moneda, mTiposGeneral.TiposMonedaENUM)
        Dim incluir_incobrables As Boolean = Not excluir_incobrables
        ' Purchase vouchers are kept only in local currency.
        Dim con_vales As Boolean = CInt(moneda) = CInt(mTiposGeneral.TiposMonedaENUM.PESOS)

        Dim dt As New DataTable
        Using DAClientes As New SqlDataAdapter("SELECT NUMERO, NOMBRE, NUMERO_DOCUMENTO FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER())
            DAClientes.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DAClientes.Fill(dt)
        End Using

        For fila As Integer = 0 To dt.Rows.Count - 1

            With dt.Rows(fila)

                Dim numero_cliente As Integer = CInt(.Item("NUMERO"))

                Dim saldo_inicial As Decimal = 0
                If fecha_desde <> Nothing Then
                    saldo_inicial = oTABLA_CLIENTES.SELECT_CTACTE_SALDO(numero_cliente, Nothing, fecha_desde.AddDays(-1), True, incluir_incobrables, moneda)
                End If

                Dim debe_facturas As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_CTACTE_IMPORTE_TOTAL(numero_cliente, fecha_desde, fecha_hasta, True, incluir_incobrables, moneda)
                Dim debe_vales As Decimal = If(con_vales, oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VALES_COMPRA_IMPORTE_CTACTE(numero_cliente, fecha_desde, fecha_hasta), 0D)
                Dim debe_imputaciones As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_IMPUTACIONES_ADELANTOS(numero_cliente, fecha_desde, fecha_hasta, moneda)

                Dim haber_recibos_facturas As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_FACTURAS(numero_cliente, fecha_desde, fecha_hasta, True, moneda)
                Dim haber_recibos_vales As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_VALES_COMPRA(numero_cliente, fecha_desde, fecha_hasta, moneda)
                Dim haber_recibos_adelantos As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_ADELANTOS(numero_cliente, fecha_desde, fecha_hasta, moneda)
                Dim haber_contado As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_IMPORTE_CONTADO(numero_cliente, fecha_desde, fecha_hasta, True, moneda)
                Dim haber_otros_creditos As Decimal = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS(numero_cliente, fecha_desde, fecha_hasta, True, moneda)

                Dim total_debe As Decimal = debe_facturas + debe_vales + debe_imputaciones
                Dim total_haber As Decimal = haber_recibos_facturas + haber_recibos_vales + haber_recibos_adelantos + haber_contado + haber_otros_creditos

                Dim nrow As DataSetListados_movimientos_ventas_saldos_cuenta.CUENTAS_CORRIENTERow = ds.CUENTAS_CORRIENTE.NewCUENTAS_CORRIENTERow
                nrow("NUMERO") = numero_cliente
                nrow("NOMBRE") = .Item("NOMBRE").ToString
                nrow("NUMERO_DOCUMENTO") = .Item("NUMERO_DOCUMENTO").ToString
                nrow.SALDO_INICIAL = saldo_inicial
                nrow.TOTAL_DEBE = total_debe
                nrow.TOTAL_HABER = total_haber
                nrow("TOTAL_DEBE_FACTURAS_IMPORTE_TOTAL") = debe_facturas
                nrow("TOTAL_DEBE_VALES_COMPRA") = debe_vales
                nrow("TOTAL_DEBE_RECIBOS_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA") = debe_imputaciones
                nrow("TOTAL_HABER_RECIBOS_IMPORTE_FACTURAS") = haber_recibos_facturas
                nrow("TOTAL_HABER_RECIBOS_IMPORTE_VALES") = haber_recibos_vales
                nrow("TOTAL_HABER_RECIBOS_IMPORTE_PAGOS_A_CUENTA") = haber_recibos_adelantos
                nrow("TOTAL_HABER_FACTURAS_IMPORTE_CONTADO") = haber_contado
                nrow("TOTAL_HABER_FACTURAS_IMPORTE_OTROS_CREDITOS") = haber_otros_creditos
                nrow("TOTAL_SALDO") = saldo_inicial + total_debe - total_haber

                ' The debt summary passes no dates, so it covers the customer's whole history.
                If resumen_deuda Then
                    nrow("OPCIONAL_RESUMEN_DEUDA") = oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VENTAS_FACTURAS(numero_cliente, 0, Nothing, Nothing, True, moneda) +
                                                     If(con_vales, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VALES(numero_cliente, 0, Nothing, Nothing), 0D) -
                                                     oTABLA_CLIENTES.SELECT_SALDO_DEUDA_RECIBOS(numero_cliente, 0, Nothing, Nothing, moneda)
                Else
                    nrow("OPCIONAL_RESUMEN_DEUDA") = 0D
                End If

                ds.CUENTAS_CORRIENTE.AddCUENTAS_CORRIENTERow(nrow)

                ' The handler pumps the messages, so a cancel click sets CANCELAR. Rows already
                ' added stay in ds.
                RaiseEvent EventoProgreso(fila, dt.Rows.Count - 1)
                If CANCELAR Then Exit For

            End With
        Next fila

    End Sub

    Public Shared Function CrearReport(ByVal mostrar_subtotales_concepto As Boolean) As crListados_movimientos_ventas_saldos_cuenta

        Dim rpt As New crListados_movimientos_ventas_saldos_cuenta
        rpt.Database.Tables(0).SetDataSource(ds.CUENTAS_CORRIENTE)
        rpt.VerifyDatabase()

        rpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))

        ' An unset date reaches the report as an empty string.
        If fecha_desde_calculo <> Nothing Then rpt.SetParameterValue("FECHA_DESDE", fecha_desde_calculo) Else rpt.SetParameterValue("FECHA_DESDE", "")
        If fecha_hasta_calculo <> Nothing Then rpt.SetParameterValue("FECHA_HASTA", fecha_hasta_calculo) Else rpt.SetParameterValue("FECHA_HASTA", "")

        rpt.SetParameterValue("MOSTRAR_SUBTOTALES_CONCEPTO", mostrar_subtotales_concepto)

        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return rpt

    End Function

End Class
