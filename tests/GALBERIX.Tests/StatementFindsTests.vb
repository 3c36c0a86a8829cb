' Checks that the producer, supplier and crew-leader statements build an opening row from the
' movements dated before the start, leave out cancelled rows and list movements in date order, and
' that the treasury ledger report prints each entry line. Each test seeds rows with concatenated
' INSERTs, mostly through the helpers Orden and Tique. Productor and Cuadrillero then open the
' matching screen on the range 01/01/2026–12/12/2026, press Mostrar, assert that no message
' appeared, and return the shown form, which the caller disposes with Using. Opening balances are
' read either from the screen's total boxes or from row 0 of its grid.
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The producers', suppliers' and crew leaders' account statements start from an opening row that sums what came
' before the start date, and list their movements in date order; the treasury ledger's detailed report lists each
' account's entry lines. On a database created by frmBase_datos_crear.
<Collection("mDB")>
Public Class StatementFindsTests
    Implements IDisposable

    ''' <summary>
    ''' Collects shown messages and answers pop-up screens through Acciones, keyed by form name.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' Branch 1 is set before the station is built.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSTF", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Clears messages left by the station setup.
        cajero.Mensajes.Clear()
        ' Supplier/producer 20, whom every helper and test refers to.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Resets the licence expiry so the next test in the collection starts from Date.MinValue.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A payment order of supplier 20 dated 15/12/2025.</summary>
    Private Shared Sub Orden(registro As Integer, facturas As Decimal, a_cuenta As Decimal, anulado As Integer)
        ' IMPORTE_TOTAL is facturas + a_cuenta, e.g. Orden(1, 0, 300, 0) stores 300 as an
        ' unapplied advance; NUMERO2 reuses registro, and anulado 1 marks the order cancelled.
        PointOfSaleTests.Ejecutar("INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO, F_ALTA) " &
                                  "VALUES (@R, " & registro & ", 3, '20251215', 1, " & registro & ", 20, 'PRODUCTOR 20', 'ANTERIOR', " & facturas & ", " & a_cuenta & ", 0, " & (facturas + a_cuenta) & ", " & anulado & ", '20251215')")
    End Sub

    ''' <summary>
    ''' Returns a shown form already calculated; the caller owns it and must dispose it.
    ''' </summary>
    Private Function Productor() As GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores
        Dim frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores()
        frm.Show()
        frm.txtNumero_proveedor.Text = "20"
        frm.txtFecha_desde.Text = "01/01/2026"
        frm.txtFecha_hasta.Text = "12/12/2026"
        ' Fills dg and the opening total boxes for the range.
        frm.MostrarToolStripButton.PerformClick()
        ' Checked here, so every test using this helper fails if the calculation raised a message.
        Assert.Empty(cajero.Mensajes)
        Return frm
    End Function

    <Fact>
    Public Sub Producer_statement_opening_row_carries_the_unapplied_advance_of_an_earlier_order()
        Orden(1, 0D, 300D, 0)
        Using frm = Productor()
            ' The 300 paid on account before the start is carried as an advance in the opening.
            Assert.Equal(Format(300D, "###,###,##0.00"), frm.txtImporte_adelantos.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Producer_statement_opening_balance_leaves_out_a_cancelled_earlier_order()
        Orden(1, 1000D, 0D, 1)
        Using frm = Productor()
            ' The cancelled order of 1000 adds nothing, so the opening balance is 0.
            Assert.Equal(Format(0D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Producer_statement_opening_balance_counts_liquidation_and_invoice_on_credit_before_the_start()
        ' A liquidation (its VAT, 15) and an ordinary invoice (120), both on credit and dated before the start.
        PointOfSaleTests.Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, IMPORTE_IVA, ANULADO) VALUES (@R, 1, 1, 1, 1, '20251205', '20251205', 20, 2, 4, 165, 15, 0)",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, ANULADO) VALUES (@R, 2, 1, 1, 2, '20251207', '20251207', 20, 2, 1, 120, 0)")
        Using frm = Productor()
            ' Row 0 is the opening row; from the liquidation only its VAT counts and from the
            ' ordinary invoice its total: 15 + 120 = 135.
            Assert.Equal(Format(135D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_DEBE")(0))
        End Using
    End Sub

    <Fact>
    Public Sub Producer_statement_lists_back_dated_tickets_and_payment_orders_in_date_order()
        ' Each second ticket and payment order is entered later but dated earlier; the producer's liquidation is read before
        ' the ordinary invoice dated earlier.
        PointOfSaleTests.Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, IMPORTE_TOTAL) VALUES (@R, 1, '20260320', 1, 1, 1, 20, 1000, 100)",
                                  "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, IMPORTE_TOTAL) VALUES (@R, 2, '20260310', 1, 2, 1, 20, 1000, 200)",
                                  "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO, F_ALTA) VALUES (@R, 1, 3, '20260325', 1, 1, 20, 'PRODUCTOR 20', 'OP', 50, 0, 0, 50, 0, '20260325')",
                                  "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO, F_ALTA) VALUES (@R, 2, 3, '20260305', 1, 2, 20, 'PRODUCTOR 20', 'OP', 30, 0, 0, 30, 0, '20260326')",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, IMPORTE_IVA, ANULADO) VALUES (@R, 1, 1, 1, 1, '20260315', '20260315', 20, 1, 4, 110, 10, 0)",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, ANULADO) VALUES (@R, 2, 1, 1, 2, '20260307', '20260307', 20, 1, 1, 40, 0)")
        Using frm = Productor()
            ' The opening row is dated the day before the start (31/12/2025), then the six
            ' movements are sorted by FECHA, not by REGISTRO; "d" formats with the short date of
            ' the current culture, as the grid does.
            Assert.Equal({#12/31/2025#, #3/5/2026#, #3/7/2026#, #3/10/2026#, #3/15/2026#, #3/20/2026#, #3/25/2026#}.Select(Function(d) Format(d, "d")),
                         PointOfSaleTests.Celdas(frm.dg, "FECHA"))
        End Using
    End Sub

    <Fact>
    Public Sub Supplier_statement_opening_balance_leaves_out_the_advance_of_a_cancelled_earlier_order()
        Orden(1, 0D, 400D, 1)
        ' Calls the calculation directly, without a screen; row 0 of the result is the opening
        ' row.
        Dim resumen = GALBERIX.oListadosComprasResumenCuenta.Calcular(20, New Date(2026, 1, 1), New Date(2026, 12, 12))
        Assert.Equal("SALDO INICIAL", resumen(0).DESCRIPCION)
        ' The cancelled order's advance of 400 is left out, so nothing is credited and the balance
        ' stays 0.
        Assert.Equal(0D, resumen(0).IMPORTE_HABER)
        Assert.Equal(0D, resumen(0).SALDO_ACUMULADO)
    End Sub

    <Fact>
    Public Sub Treasury_ledger_detailed_report_lists_the_entry_lines_of_the_account()
        ' Treasury account 1 with an order-payment entry of 250 whose single line, "PAGO DE LUZ",
        ' debits that account.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
                                  "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, TIPO_MONEDA, NUMERO_CAJA, ANULADO, F_ALTA) " &
                                  "VALUES (@R, 1, 1, '20260310', " & CInt(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO) & ", 'OP', 'X', 9, 1, 'NOMBRE', 'ASIENTO', 250, 1, 1, 0, '20260310')",
                                  "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_MONEDA, TIPO_CAMBIO, ESTADO_CONCILIACION) " &
                                  "VALUES (@R, 1, 1, 1, 1, 1, 1, 'PAGO DE LUZ', 250, 0, 1, 1, 0)")
        Dim detallado As String = Nothing
        ' The text of the report viewer's first child control is kept for the Contains check, then
        ' the viewer is closed.
        cajero.Acciones("frmReportesViewerConResumen") =
            Sub(f)
                detallado = CType(f, GALBERIX.frmReportesViewerConResumen).crv1.Controls(0).Text
                f.Close()
            End Sub
        Using listado As New GALBERIX.frmListados_movimientos_tesoreria_mayor()
            listado.Show()
            listado.txtFecha_desde.Text = "01/01/2026"
            listado.txtFecha_hasta.Text = "12/12/2026"
            ' Raises the lost-focus handling of the end-date box, which setting Text alone doesn't
            ' trigger, before printing.
            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(listado.txtFecha_hasta, {EventArgs.Empty})
            ' Prints the detailed report, which opens in frmReportesViewerConResumen.
            listado.ImpresoraToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' The entry line's detail is printed under its account.
        Assert.Contains("PAGO DE LUZ", detallado)
    End Sub

    ''' <summary>A ticket of producer 20 harvested by crew 5 at so much a ton.</summary>
    Private Shared Sub Tique(registro As Integer, fecha As String, importe As Decimal, importe_cuadrillero As Decimal, anulado As Integer)
        ' Ticket number equals registro; importe is the producer's amount and importe_cuadrillero
        ' is the crew's amount, the only one the crew statement uses.
        PointOfSaleTests.Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, IMPORTE_TOTAL, IMPORTE_TOTAL_CUADRILLERO, ANULADO) " &
                                  "VALUES (@R, " & registro & ", '" & fecha & "', 1, " & registro & ", 1, 20, 1000, 1, 5, 1, " & importe & ", " & importe_cuadrillero & ", " & anulado & ")")
    End Sub

    Private Function Cuadrillero() As GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros
        ' Inserts crew leader 5 on every call.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 5, 'CUADRILLERO 5')")
        Dim frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros()
        frm.Show()
        frm.txtNumero_cuadrillero.Text = "5"
        frm.txtFecha_desde.Text = "01/01/2026"
        frm.txtFecha_hasta.Text = "12/12/2026"
        ' Fills dg and txtImporte_saldo for crew 5.
        frm.MostrarToolStripButton.PerformClick()
        Assert.Empty(cajero.Mensajes)
        Return frm
    End Function

    <Fact>
    Public Sub Crew_statement_opening_balance_sums_the_crews_amount_of_earlier_tickets()
        Tique(1, "20251215", 5000D, 400D, 0)
        Using frm = Cuadrillero()
            ' Only the crew's 400 counts; the producer's 5000 on the same ticket is left out.
            Assert.Equal(Format(400D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Crew_statement_leaves_out_cancelled_tickets()
        Tique(1, "20251215", 5000D, 400D, 1)
        Tique(2, "20260310", 5000D, 400D, 1)
        Using frm = Cuadrillero()
            ' Both tickets are cancelled, so only the opening row remains, with a balance of 0.
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal(Format(0D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Crew_statement_opening_balance_nets_earlier_crew_payment_orders_and_carries_its_sign()
        ' ticket 400 and crew order 1 paying 1000 before the start; ticket 100 in the period
        Tique(1, "20251210", 0D, 400D, 0)
        Tique(2, "20260310", 0D, 100D, 0)
        PointOfSaleTests.Ejecutar("INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO) " &
                                  "VALUES (@R, 1, 3, '20251215', 1, 1, 20, 'PRODUCTOR 20', 'COSECHA', 0, 1000, 0, 1000, 0)",
                                  "INSERT INTO ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS (REGISTRO_CUIT, REGISTRO, REGISTRO_TIQUE_BASCULA, IMPORTE) VALUES (@R, 1, 1, 1000)")
        Using frm = Cuadrillero()
            ' The opening nets 400 owed against the 1000 paid = -600, shown as 600 in the credit
            ' column.
            Assert.Equal(Format(600D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_HABER")(0))
            ' Opening -600 + ticket in the period 100 = -500.
            Assert.Equal(Format(-500D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
            ' Row 1 is the March ticket, whose running balance ends at -500.
            Assert.Equal(Format(-500D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "SALDO ACUMULADO")(1))
        End Using
    End Sub

    <Fact>
    Public Sub Crew_statement_lists_tickets_in_date_order_though_entered_out_of_it()
        Tique(1, "20260320", 0D, 100D, 0)
        Tique(2, "20260310", 0D, 200D, 0)
        Using frm = Cuadrillero()
            ' Opening 0, then 10/03 adds 200 = 200, then 20/03 adds 100 = 300; these are the rows
            ' in date order, not in entry order.
            Assert.Equal({Format(0D, "#,###,##0.00"), Format(200D, "#,###,##0.00"), Format(300D, "#,###,##0.00")}, PointOfSaleTests.Celdas(frm.dg, "SALDO ACUMULADO"))
        End Using
    End Sub

End Class
