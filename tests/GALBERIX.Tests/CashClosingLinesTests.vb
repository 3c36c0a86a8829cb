' Drives the cash-sale and treasury screens end to end on a fresh station, then checks the
' collections and payments dialogs and the crews' debt listing. Every modal dialog is handled by
' an action in cajero.Acciones, registered before the click or key that opens it. Cobros builds
' the till, accounts and means of payment and returns an unshown collections form. Tarjeta enters
' a credit-card coupon on that form, and PagoEnEfectivo builds the recorded cash line with which a
' read-only collection or payment is opened. The cajero's messages double as assertion text and
' are cleared before any step whose messages a test compares.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix
Imports GALBERIX.Tests.PointOfSaleTests

' Cierre de caja (administradores) > Imprimir of a box that holds a cash sale and a manual treasury
' entry, on a new database of the SQL Server stand-in (PointOfSaleTests.Estacion). Also the
' collections and payments dialogs a till's money goes through, and the crews' debt on screen.
<Collection("mDB")>
Public Class CashClosingLinesTests
    Implements IDisposable

    ''' <summary>
    ''' Local 1, the NUMERO_LOCAL of the tills and movements these tests make.
    ''' </summary>
    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The licence date is a shared global; it goes back to MinValue so that the next test in
        ' the mDB collection starts from it.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Una_caja_con_una_venta_en_efectivo_y_un_asiento_de_tesoreria_se_cierra_e_imprime()
        Using cajero As New Cajero()
            Sucursal(cajero)

            ' A counter sale of one alfajor paid in cash.
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'ALF"
                    Tecla(pv.txtEscaner, Keys.Enter)
                    ' F10 is pressed while the payment and cash actions below are registered; the
                    ' form is closed once the key returns.
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    ' The description cell of the first payment row is made current so that Enter
                    ' acts on that means of payment.
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    Tecla(pago.dg, Keys.Enter)
                    ' Re-enabled before F10, because a dialog that ends by Hide can leave it
                    ' disabled under Mono, as Tarjeta notes.
                    pago.Enabled = True
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    ' The cash tendered for the sale, typed and confirmed with Enter rather than a
                    ' button.
                    efectivo.txtImporte.Text = "121"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                ' Opens the point-of-sale form modally; the three actions above complete the sale,
                ' so this click returns only after that form is closed.
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using

            ' Asientos de tesorería: 50.00 in cash into the box.
            cajero.Acciones("frmMovimientos_valores_efectivo_con_codigo_cuenta") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmMovimientos_valores_efectivo_con_codigo_cuenta)
                    efectivo.txtImporte.Text = "50"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using entrada As New GALBERIX.frmMovimientos_tesoreria_transacciones_grabar()
                ' Till 1, the same box that the closing below cuts.
                entrada.PARAMETRO_NUMERO_CAJA = 1
                entrada.Show()
                ' Written day first, the way the screens read dates in the tests' locale.
                entrada.txtFecha.Text = Format(Today, "dd/MM/yyyy")
                entrada.opEventual.Checked = True
                entrada.txtTipo_documento.SelectedValue = CShort(99)
                entrada.txtNombre.Text = "APORTE"
                ' The cash-entry menu opens the cash dialog, whose action types 50 and confirms;
                ' Enabled is restored afterwards for the same Mono reason as in Tarjeta.
                entrada.IngresosEfectivoToolStripMenuItem1.PerformClick()
                entrada.Enabled = True
                entrada.cmdGrabar.PerformClick()
                ' PARAMETRO_REGISTRO becomes positive only once the entry is saved; the cajero's
                ' messages become the failure text.
                Assert.True(entrada.PARAMETRO_REGISTRO > 0, String.Join(" | ", cajero.Mensajes))
            End Using
            ' Counted over the whole company, so rows from both the sale and the entry are
            ' included.
            Assert.Equal(2, Leer("SELECT RENGLON FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R").Rows.Count)

            ' The box closed by its cashier, then printed by an administrator.
            Using cierre As New GALBERIX.frmMovimientos_tesoreria_cierres_caja_cajeros()
                ' The cashier's closing of till 1; PRAMETRO_NUMERO_CAJA is spelt as the form
                ' declares it.
                cierre.PRAMETRO_NUMERO_CAJA = 1
                cierre.Show()
                cierre.CerrarToolStripButton1.PerformClick()
            End Using
            ' Cleared so that the assertion after printing sees only what the administrator's
            ' screen produced.
            cajero.Mensajes.Clear()
            Using admin As New GALBERIX.frmMovimientos_tesoreria_cierres_caja1()
                admin.Show()
                ' One closing listed: the one just made.
                Assert.Equal(1, admin.dg2.Rows.Count)
                admin.ImprimirToolStripButton.PerformClick()
            End Using
            ' Printing is checked by the viewer's form name appearing in Vistos, with no message
            ' box on the way.
            Assert.Contains("frmMovimientos_tesoreria_cierres_caja3_viewer", cajero.Vistos)
            Assert.Empty(cajero.Mensajes)
        End Using
    End Sub

    ''' <summary>
    ''' Till 1 with a credit card (code 3) for collections, and cash (code 1) when conEfectivo; the
    ''' collections dialog opened on it for a document of total, with payments pagos already in.
    ''' </summary>
    Private Shared Function Cobros(conEfectivo As Boolean, total As Decimal, pagos As DataSetASIENTOS_TESORERIA) As GALBERIX.frmMovimientos_tesoreria_cobros
        ' Till 1 on local 1, a cash account 1 and a card account 2, and credit means 3 bound to
        ' account 2 and enabled on till 1 for collections only.
        For Each orden In {
            "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 2, 'TARJETAS', 1, 1, 1)",
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 3, 'CREDITO', 3, 1, 0, 2, 1, 'CREDITO', 0)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 3)"}
            Ejecutar(orden)
        Next
        ' Cash means 1 on account 1, allowed to give change; without it the form has no cash means
        ' in which to pay change, the case Sin_medio_de_pago_en_efectivo_no_se_da_vuelto tests.
        If conEfectivo Then
            Ejecutar("INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
                     "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)")
        End If
        ' Parameters are set before the form is shown, and the caller shows it; pagos is the
        ' dataset the tests later read back through PARAMETRO_ASIENTOS_TESORERIA.
        Dim cobro As New GALBERIX.frmMovimientos_tesoreria_cobros()
        cobro.PARAMETRO_NUMERO_CAJA = 1
        cobro.PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.FacturasVenta
        cobro.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = 1
        cobro.PARAMETRO_TOTAL_COMPROBANTE = total
        cobro.PARAMETRO_ASIENTOS_TESORERIA = pagos
        cobro.PARAMETRO_FECHA = Today
        Return cobro
    End Function

    ''' <summary>A coupon of importe on the credit card, entered from the list of means of payment.</summary>
    Private Shared Sub Tarjeta(cajero As Cajero, cobro As GALBERIX.frmMovimientos_tesoreria_cobros, importe As String)
        ' Registered before the click below that opens the card dialog; the coupon number is fixed
        ' and only the amount varies.
        cajero.Acciones("frmMovimientos_valores_ingresos_tarjeta") =
            Sub(f)
                Dim t = CType(f, GALBERIX.frmMovimientos_valores_ingresos_tarjeta)
                t.txtNumero_cupon.Text = "123"
                t.txtImporte.Text = importe
                t.cmdAceptar.PerformClick()
            End Sub
        ' The means of payment is found by its code in the second column; Single throws if code 3
        ' is missing or listed twice.
        cobro.lv.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "3").Selected = True
        ' ListView has no PerformClick, so its protected OnClick is called through reflection to
        ' raise Click as a mouse click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cobro.lv, {EventArgs.Empty})
        ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
        cobro.Enabled = True
    End Sub

    <Fact>
    Public Sub Un_cobro_con_tarjeta_de_credito_guarda_el_cupon_como_tarjeta_de_credito()
        Using cajero As New Cajero()
            Estacion("GTCB", cajero)
            Using cobro = Cobros(True, 100D, New DataSetASIENTOS_TESORERIA())
                cobro.Show()
                ' A coupon of exactly the total, so no change arises.
                Tarjeta(cajero, cobro, "100")
                cobro.cmdAceptar.PerformClick()
                Assert.False(cobro.CANCELADO, String.Join(" | ", cajero.Mensajes))
                Dim pagos = cobro.PARAMETRO_ASIENTOS_TESORERIA
                ' The first imputation line is typed as a credit card, and the coupon goes only to
                ' the credit-card table, linked back to that line by its RENGLON.
                Assert.Equal(CInt(TiposMedioPagoENUM.Tarjeta_de_Credito), CInt(pagos.ASIENTOS_TESORERIA_IMPUTACIONES(0).TIPO_MEDIO_PAGO))
                Assert.Empty(pagos.ASIENTOS_TESORERIA_TARJETAS_DEBITO)
                Assert.Equal(1, pagos.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Count)
                Assert.Equal(100D, pagos.ASIENTOS_TESORERIA_TARJETAS_CREDITO(0).IMPORTE)
                Assert.Equal(CInt(pagos.ASIENTOS_TESORERIA_IMPUTACIONES(0).RENGLON), CInt(pagos.ASIENTOS_TESORERIA_TARJETAS_CREDITO(0).RENGLON_IMPUTACION))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Sin_medio_de_pago_en_efectivo_no_se_da_vuelto()
        Using cajero As New Cajero()
            Estacion("GTCB", cajero)
            Using cobro = Cobros(False, 100D, New DataSetASIENTOS_TESORERIA())
                cobro.Show()
                Tarjeta(cajero, cobro, "150")
                ' Cleared so that the array compared below holds only the messages raised by the
                ' Accept click.
                cajero.Mensajes.Clear()
                ' 150.00 on a total of 100.00, and the change is asked for: there is no cash to give it in.
                cobro.cmdAceptar.PerformClick()
                ' The question, answered Yes, then the error that there is no cash means of payment.
                Assert.Equal({"Yes NoMOVIMIENTOS > TESORERIA > COBROS", "OKMOVIMIENTOS > TESORERIA > COBROS"}, cajero.Mensajes.ToArray())
                ' The error ends the dialog as cancelled.
                Assert.True(cobro.CANCELADO)
            End Using
        End Using
    End Sub

    ''' <summary>A recorded payment of one cash line (means of payment 1, account 1).</summary>
    Private Shared Function PagoEnEfectivo(debe As Decimal, haber As Decimal) As DataSetASIENTOS_TESORERIA
        ' A new dataset on each call, so the collection and the payment in one test do not share
        ' rows.
        Dim pagos As New DataSetASIENTOS_TESORERIA()
        Dim linea = pagos.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()
        linea.RENGLON = 1
        linea.CODIGO_CUENTA = 1
        ' Cash means 1 on account 1, in currency 1 at rate 1, matching what Cobros inserts when
        ' conEfectivo is set; the caller picks the side, debe for a collection and haber for a
        ' payment.
        linea.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.Efectivo
        linea.CODIGO_MEDIO_PAGO = 1
        linea.IMPORTE_DEBE = debe
        linea.IMPORTE_HABER = haber
        linea.TIPO_MONEDA = 1
        linea.TIPO_CAMBIO = 1D
        ' The row joins the table only after all its fields are set.
        pagos.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(linea)
        Return pagos
    End Function

    <Fact>
    Public Sub Un_pago_abierto_solo_para_ver_no_se_acepta_con_F12_ni_F10()
        Using cajero As New Cajero()
            Estacion("GTCB", cajero)
            ' The collection of an invoice that was transmitted: 100.00 in cash, shown without
            ' changes allowed.
            Using cobro = Cobros(True, 100D, PagoEnEfectivo(100D, 0D))
                ' Set before Show, because the form's state on opening is what the next assertion
                ' checks.
                cobro.PARAMETRO_FLAG_MODIFICA = False
                cobro.Show()
                Assert.False(cobro.cmdAceptar.Enabled)
                ' Both accept keys are pressed anyway, and the form must still end cancelled.
                Tecla(cobro, Keys.F12)
                Tecla(cobro, Keys.F10)
                Assert.True(cobro.CANCELADO)
            End Using
            ' The payment of a credit note in the same case.
            Using pago As New GALBERIX.frmMovimientos_tesoreria_pagos()
                pago.PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
                pago.PARAMETRO_NUMERO_CAJA = 1
                pago.PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.FacturasVenta
                pago.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = 1
                pago.PARAMETRO_REGISTRO_MOVIMIENTO = 1
                pago.PARAMETRO_TOTAL_COMPROBANTE = 100D
                ' The same cash line on the haber side, 100 against the total of 100.
                pago.PARAMETRO_DATASET_ASIENTOS_TESORERIA = PagoEnEfectivo(0D, 100D)
                pago.PARAMETRO_FECHA = Today
                pago.PARAMETRO_FLAG_MODIFICA = False
                pago.Show()
                Assert.False(pago.cmdAceptar.Enabled)
                ' Only F12 is pressed here, and the form must still end cancelled.
                Tecla(pago, Keys.F12)
                Assert.True(pago.CANCELADO)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub El_resumen_de_deuda_de_un_cuadrillero_con_un_solo_proveedor_muestra_sus_tiques()
        Using cajero As New Cajero()
            Estacion("GTCU", cajero)
            ' One crew, two unpaid tickets (120.00 and 80.00), both of the same supplier.
            For Each orden In {
                "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CODIGO_PROVINCIA) VALUES (@R, 5, 'PRODUCTOR CINCO', 1, 80, '20111222333', 14)",
                "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 8, 'CUADRILLA OCHO')",
                "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, COSTO_CUADRILLERO, IMPORTE_TOTAL_CUADRILLERO, IMPORTE_PAGADO_CUADRILLERO, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 1, '" & Today.Year & "0101', 1, 1, 1, 5, 1200, 1, 8, 1, 0.1, 120, 0, 1, 0)",
                "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, COSTO_CUADRILLERO, IMPORTE_TOTAL_CUADRILLERO, IMPORTE_PAGADO_CUADRILLERO, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 2, '" & Today.Year & "0101', 1, 2, 1, 5, 800, 1, 8, 1, 0.1, 80, 0, 1, 0)"}
                ' Each ticket's crew total is PESO_NETO2 times COSTO_CUADRILLERO: 1200 × 0.1 = 120
                ' and 800 × 0.1 = 80, with nothing paid yet, both dated at the year's start inside
                ' the range typed below.
                Ejecutar(orden)
            Next

            ' Pantalla on the crews' tab: the crew's supplier is entered, and its tickets are shown.
            Dim proveedores As Integer = -1
            ' Both counts start at -1, so a screen that never opened fails the assertions instead
            ' of passing as zero rows.
            Dim tiques As Integer = -1
            cajero.Acciones("frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla)
                    ' Counts are copied out before Close, because the grids go with the form.
                    proveedores = p.dg2.Rows.Count
                    tiques = p.dg3.Rows.Count
                    f.Close()
                End Sub
            Using listado As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros()
                listado.Show()
                ' The year's dates, written so that either day/month order reads them.
                listado.txtFecha_desde.Text = "01/01/" & Today.Year
                listado.txtFecha_hasta.Text = "12/12/" & Today.Year
                listado.ActualizarToolStripButton1.PerformClick()
                ' The crews' tab is selected after the update and before Pantalla is clicked.
                listado.TabControl1.SelectedIndex = 1
                listado.PantallaToolStripButton.PerformClick()
            End Using
            ' The supplier and the total row; the supplier's two tickets.
            Assert.Equal(2, proveedores)
            ' The two tickets inserted above.
            Assert.Equal(2, tiques)
        End Using
    End Sub

End Class
