' Three end-to-end scenarios drive the program's own screens against a fresh branch database that
' Estacion builds for each test. Each test first fills reference tables with Ejecutar or the data
' layer's INSERT methods. It then registers Cajero actions keyed by form name, and these fill and
' accept each modal dialog as the screen under test opens it. Only after that does it press the
' screen's buttons. Results are read back with Leer queries and by reopening listing screens. The
' mDB collection keeps these tests from running in parallel with the others that share mDB and the
' configuration objects.
Imports System.Reflection
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix
Imports GALBERIX.Tests.PointOfSaleTests

' Documents that settle other documents, through the screens on a new database of the SQL Server
' stand-in (PointOfSaleTests.Estacion): a third-party cheque received on one treasury entry and
' deposited into a bank on another; a crew payment order that pays its weighbridge tickets; an
' invoice that takes a customer's delivery note. Cajero answers the modal dialogs.
<Collection("mDB")>
Public Class SettlingDocumentsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts on local 1; the NUMERO_LOCAL
    ''' = 1 filters and the link row's NUMERO_LOCAL_REMITO = 1 further down depend on it.
    ''' </summary>
    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    ''' <summary>
    ''' Puts the licence expiry variable back to Date.MinValue after each test, so a value left by
    ''' any test in the shared collection does not carry into the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A day that reads the same in either day/month order.</summary>
    Private Shared ReadOnly DIA As String = "01/01/" & Today.Year

    ''' <summary>
    ''' Selects the item whose ValueMember column equals valor, for example 3 for the CARTERA DE
    ''' CHEQUES account. Every item must be a DataRowView, and First throws when no row matches,
    ''' which fails the test.
    ''' </summary>
    Private Shared Sub Elegir(ByVal combo As ComboBox, ByVal valor As Integer)
        combo.SelectedIndex = Enumerable.Range(0, combo.Items.Count).First(Function(i) CInt(CType(combo.Items(i), DataRowView)(combo.ValueMember)) = valor)
    End Sub

    ''' <summary>Picks the row of a search screen's grid dg whose first visible cell reads texto, and accepts it.</summary>
    Private Shared Sub Fila(f As Form, texto As String)
        ' Controls.Find searches nested containers too, so the grid is found even inside panels or
        ' tabs.
        Dim dg = f.Controls.Find("dg", True).OfType(Of DataGridView)().First()
        ' A hidden column cannot hold the current cell, so the first visible one is used for the
        ' selection.
        Dim columna = dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
        ' Every cell of a row is compared as text, hidden cells included, and a Nothing value
        ' reads as an empty string. For example, Fila(f, "3") takes the account row holding 3, and
        ' First fails the test if no row does.
        dg.CurrentCell = dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) CStr(If(c.Value, "").ToString) = texto)).Cells(columna)
        ' Accepting through the search screen's own cmdAceptar returns the chosen row the way a
        ' user's click would.
        CType(f.Controls.Find("cmdAceptar", True)(0), Button).PerformClick()
    End Sub

    ''' <summary>A treasury entry to an unidentified party, its lines added by the menu item given, saved.</summary>
    Private Shared Sub Asiento(nombre As String, linea As ToolStripMenuItem, entrada As GALBERIX.frmMovimientos_tesoreria_transacciones_grabar, cajero As Cajero)
        ' The form is shown before its fields are filled, so its load-time setup has already run
        ' and cannot overwrite them.
        entrada.Show()
        entrada.txtFecha.Text = DIA
        entrada.opEventual.Checked = True
        Elegir(entrada.txtTipo_documento, 99)
        entrada.txtNombre.Text = nombre
        ' The menu item opens a line dialog, which Cajero answers with the action the caller
        ' registered for that form's name before calling Asiento.
        linea.PerformClick()
        ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
        entrada.Enabled = True
        entrada.cmdGrabar.PerformClick()
        ' A saved entry leaves a positive PARAMETRO_REGISTRO. On failure, the message lists the
        ' forms Cajero saw and the messages it answered.
        Assert.True(entrada.PARAMETRO_REGISTRO > 0, String.Join(" | ", cajero.Vistos) & " :: " & String.Join(" | ", cajero.Mensajes))
    End Sub

    ''' <summary>
    ''' The cheque is received into account 3 by one entry and paid out of it by a second entry. The
    ''' listing of passed cheques and the passed-cheque table must then each show it once.
    ''' </summary>
    <Fact>
    Public Sub Un_cheque_de_terceros_recibido_en_un_asiento_se_deposita_en_el_banco_en_otro()
        Using cajero As New Cajero()
            Estacion("GTCH", cajero)
            ' The portfolio account of third-party cheques (type 2, as upgrade 1181 gives the
            ' accounts of those means of payment) and a bank account.
            For Each orden In {
                "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 3, 'CARTERA DE CHEQUES', 2, 1, 1)",
                "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 4, 'BANCO NACION', 4, 0, 1)"}
                Ejecutar(orden)
            Next
            ' The test uses the lowest bank code already present in the new database, kept untyped
            ' so it can be handed straight to a SelectedValue.
            Dim banco = Leer("SELECT MIN(CODIGO) AS CODIGO FROM TABLA_BANCOS").Rows(0)("CODIGO")

            ' Entry 1: a cheque of 500.00 received into the portfolio.
            cajero.Acciones("frmMovimientos_valores_ingresos_cheque_tercero") =
                Sub(f)
                    Dim ch = CType(f, GALBERIX.frmMovimientos_valores_ingresos_cheque_tercero)
                    ch.txtCodigo_banco.SelectedIndex = 0
                    ch.txtNumero_cheque.Text = "12345678"
                    ch.txtFecha_emision.Text = DIA
                    ch.txtImporte.Text = "500"
                    ' Account 3 is the portfolio account inserted above, so the 500 cheque lands
                    ' in the portfolio.
                    Elegir(ch.txtCodigo_cuenta, 3)
                    ch.cmdAceptar.PerformClick()
                End Sub
            Using entrada As New GALBERIX.frmMovimientos_tesoreria_transacciones_grabar()
                Asiento("CLIENTE DE MOSTRADOR", entrada.IngresosChequeTercerosToolStripMenuItem3, entrada, cajero)
            End Using
            ' Exactly one cheque row after the first entry proves the dialog's data reached the
            ' database.
            Assert.Equal(1, Leer("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = @R").Rows.Count)

            ' Entry 2: the portfolio's cheque leaves it, deposited into a bank account.
            cajero.Acciones("frmBuscar_tabla_cuentas_tesoreria") = Sub(f) Fila(f, "3")
            cajero.Acciones("frmMovimientos_tesoreria_pagos_cheque_tercero") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmMovimientos_tesoreria_pagos_cheque_tercero)
                    ' The portfolio must hold only the cheque from the first entry, since that is
                    ' the single item ticked.
                    Assert.Equal(1, p.lv.Items.Count)
                    p.lv.Items(0).Checked = True
                    ' The entry at index 2 is what the passed-cheque table later stores as
                    ' TIPO_ENTREGA 2. This choice is also followed by the deposit dialog answered
                    ' below.
                    p.txtTipo_entrega_cheque.SelectedIndex = 2
                    p.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_tesoreria_pagos_cheque_propio_depositado") =
                Sub(f)
                    Dim d = CType(f, GALBERIX.frmMovimientos_tesoreria_pagos_cheque_propio_depositado)
                    ' Assigns the bank code read earlier, so the deposit goes to a bank the
                    ' database actually holds.
                    d.txtDeposito_codigo_banco.SelectedValue = banco
                    d.txtDeposito_codigo_sucursal.Text = "001"
                    d.txtDeposito_numero_cuenta.Text = "4455"
                    d.cmdAceptar.PerformClick()
                End Sub
            Using salida As New GALBERIX.frmMovimientos_tesoreria_transacciones_grabar()
                Asiento("DEPOSITO", salida.EgresoChequeTercerosToolStripMenuItem, salida, cajero)
            End Using

            ' The cheque listing, cheques passed on: the cheque, deposited.
            Dim filas As DataTable = Nothing
            cajero.Acciones("frmListados_movimientos_tesoreria_cheques_terceros1_pantalla") =
                Sub(f)
                    ' The listing's data set is captured before Close, and Close is what lets the
                    ' modal call return to the test.
                    filas = CType(f, GALBERIX.frmListados_movimientos_tesoreria_cheques_terceros1_pantalla).PARAMETRO_DATASET.ASIENTOS_TESORERIA_CHEQUES_TERCEROS
                    f.Close()
                End Sub
            Using listado As New GALBERIX.frmListados_movimientos_tesoreria_cheques_terceros1()
                listado.Show()
                ' With the in-portfolio filter off and the passed filter on, only cheques that
                ' left the portfolio are listed.
                listado.chkCobroEnCartera.Checked = False
                listado.chkCobroPasado.Checked = True
                listado.PantallaToolStripButton.PerformClick()
            End Using
            Assert.NotNull(filas)
            Assert.Equal(1, filas.Rows.Count)
            Assert.Equal("12345678", filas.Rows(0)("NUMERO_CHEQUE").ToString)
            Dim pasado = Leer("SELECT TIPO_ENTREGA, DEPOSITO_NUMERO_CUENTA FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS WHERE REGISTRO_CUIT = @R")
            Assert.Equal(1, pasado.Rows.Count)
            ' The stored delivery type matches the index picked in the cheque dialog, and the
            ' account number matches the deposit dialog.
            Assert.Equal(2, CInt(pasado.Rows(0)("TIPO_ENTREGA")))
            Assert.Equal("4455", pasado.Rows(0)("DEPOSITO_NUMERO_CUENTA").ToString)
        End Using
    End Sub

    ''' <summary>
    ''' Two unpaid weighbridge tickets owed to crew 8 are paid by one cash order for 200. Afterwards
    ''' both tickets carry their full amount as paid, and the debt summary no longer lists the crew.
    ''' </summary>
    <Fact>
    Public Sub Una_orden_de_pago_al_cuadrillero_deja_sus_tiques_pagados_en_los_listados()
        Using cajero As New Cajero()
            Estacion("GTCU", cajero)
            ' A till paying in cash, the supplier whose tea leaf the crew harvested, the crew, and
            ' two tickets the weighbridge wrote with the crew's amount (120.00 and 80.00) unpaid.
            For Each orden In {
                "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
                "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
                "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)",
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)",
                "UPDATE TABLA_CUITS SET CUIT = '30712345671' WHERE REGISTRO = @R",
                "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CODIGO_PROVINCIA) VALUES (@R, 5, 'PRODUCTOR CINCO', 1, 80, '20111222333', 14)",
                "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 8, 'CUADRILLA OCHO')",
                "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, COSTO_CUADRILLERO, IMPORTE_TOTAL_CUADRILLERO, IMPORTE_PAGADO_CUADRILLERO, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 1, '" & Today.Year & "0101', 1, 1, 1, 5, 1200, 1, 8, 1, 0.1, 120, 0, 1, 0)",
                "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, COSTO_CUADRILLERO, IMPORTE_TOTAL_CUADRILLERO, IMPORTE_PAGADO_CUADRILLERO, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 2, '" & Today.Year & "0101', 1, 2, 1, 5, 800, 1, 8, 1, 0.1, 80, 0, 1, 0)"}
                ' Each ticket's crew amount agrees with weight times cost: 1200 × 0.1 = 120 and
                ' 800 × 0.1 = 80, with nothing paid yet.
                Ejecutar(orden)
            Next

            ' Resumen de deuda de cuadrilleros before the payment: the crew owes 200.00 to its supplier.
            Dim proveedores As Integer = -1
            cajero.Acciones("frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla") =
                Sub(f)
                    proveedores = CType(f, GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros_pantalla).dg2.Rows.Count
                    f.Close()
                End Sub
            Using listado As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros()
                listado.Show()
                ' The year's dates, written so that either day/month order reads them.
                listado.txtFecha_desde.Text = DIA
                listado.txtFecha_hasta.Text = "12/12/" & Today.Year
                listado.ActualizarToolStripButton1.PerformClick()
                ' Before paying, exactly one crew with debt in the year is listed.
                Assert.Equal(1, listado.lvCuadrilleros.Items.Count)
                listado.TabControl1.SelectedIndex = 1
                listado.PantallaToolStripButton.PerformClick()
            End Using
            ' The crew's supplier and the total row.
            Assert.Equal(2, proveedores)

            ' The crew payment order: both tickets, paid in cash.
            cajero.Acciones("frmMovimientos_ordenes_pago_cuadrilleros_bascula1") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmMovimientos_ordenes_pago_cuadrilleros_bascula1)
                    ' Ticking every ticket puts both onto the order, so the order totals 120 + 80
                    ' = 200.
                    p.MarcarTodosToolStripButton.PerformClick()
                    p.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_ordenes_pago_grabar_numero") =
                Sub(f)
                    Dim n = CType(f, GALBERIX.frmMovimientos_ordenes_pago_grabar_numero)
                    n.txtFecha.Text = DIA
                    n.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_tesoreria_pagos") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmMovimientos_tesoreria_pagos)
                    p.lv.Items(0).Selected = True
                    ' Setting Selected does not raise Click, so the protected OnClick is called
                    ' through reflection. That runs the list's click handler as a mouse click
                    ' would, and the form is then enabled again as in Asiento.
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.lv, {EventArgs.Empty})
                    p.Enabled = True
                    p.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_valores_efectivo") =
                Sub(f)
                    Dim ef = CType(f, GALBERIX.frmMovimientos_valores_efectivo)
                    ' 200 is the order total from both tickets, so the cash covers the payment
                    ' exactly.
                    ef.txtImporte.Text = "200"
                    ef.cmdAceptar.PerformClick()
                End Sub
            Using op As New GALBERIX.frmMovimientos_ordenes_pago_grabar_cuadrillero()
                ' Point of sale 9 and till 1 are the ones inserted above; the till accepts cash
                ' through TABLA_CAJAS_MEDIOS_PAGO.
                op.PARAMETRO_PUNTO_VENTA = 9
                op.PARAMETRO_NUMERO_CAJA = 1
                op.Show()
                op.txtNumero_proveedor.Text = "5"
                ' Raises LostFocus as leaving the box would, so the screen's handler for that
                ' event reads supplier 5 before the crew number is entered.
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(op.txtNumero_proveedor, {EventArgs.Empty})
                op.txtNumero_cuadrillero.Text = "8"
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(op.txtNumero_cuadrillero, {EventArgs.Empty})
                ' Opens the ticket picker answered by the action registered above.
                op.AgregarTiquesBasculaToolStripButton1.PerformClick()
                op.Enabled = True
                ' A new order is numbered, saved and printed by Imprimir.
                op.cmdImprimir_impresora_windows.PerformClick()
                ' CANCELADO stays False only if numbering, payment and printing all went through.
                Assert.False(op.CANCELADO, String.Join(" | ", cajero.Vistos) & " :: " & String.Join(" | ", cajero.Mensajes))
            End Using

            ' The tickets are paid, and the listing has no crew debt left.
            Assert.Equal({120D, 80D}, Leer("SELECT IMPORTE_PAGADO_CUADRILLERO FROM TIQUES_BASCULA WHERE REGISTRO_CUIT = @R ORDER BY REGISTRO").Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))).ToArray())
            Using listado As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros()
                listado.Show()
                ' The year's dates, written so that either day/month order reads them.
                listado.txtFecha_desde.Text = DIA
                listado.txtFecha_hasta.Text = "12/12/" & Today.Year
                listado.ActualizarToolStripButton1.PerformClick()
                ' With both tickets fully paid, the summary lists no crew for the year.
                Assert.Equal(0, listado.lvCuadrilleros.Items.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Un_remito_a_facturar_queda_saldado_por_la_factura_que_lo_toma()
        Using cajero As New Cajero()
            Estacion("GTRF", cajero)
            ' Set to the test process's own id before any screen opens.
            GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
            ' The delivery notes' point of sale, the user's salesperson, a warehouse, a good
            ' (item kind 1) and a customer on file.
            For Each orden In {
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 4, 1, 1)",
                "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 7, 'VENDEDOR', 'SUPERVISOR', 1, 1)",
                "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'DEPOSITO')",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_UNIDAD_MEDIDA, TIPO_ITEM, STOCK_POR_LOTE, ACTIVO, ITEM_VENTA, ITEM_PRODUCCION, ITEM_MATERIA_PRIMA, BULTO, ITEM_DEPARTAMENTO) VALUES (@R, 'YER', 'YERBA MATE 1 KG', 'UN', 1, 1, 0, 1, 1, 1, 1, 0, 1)",
                "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CUENTA_CORRIENTE, CODIGO_LISTA_PRECIOS) " &
                "VALUES (@R, 10, 'ALMACEN DON PEDRO', 5, 1, 4, '20111222', 'SAN MARTIN', 'POSADAS', 14, 1, 1, 1)"}
                Ejecutar(orden)
            Next
            ' With the MDI interface on, the menu opens the note explorer as an MDI child, which
            ' is how it is found through MdiChildren below.
            oConfiguracionLocal.INTERFAZ_MDI = True
            ' Point of sale 4 matches the inserted row, the note number 00004 typed below and the
            ' SELECT_REGISTRO lookup.
            oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_X = 4
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = TiposFormaEmisionRemitosENUM.MANUAL

            ' The user: remito X to customer 10, to be invoiced (the company asks each note), six units.
            cajero.Acciones("frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta") =
                Sub(f)
                    Dim tipo = CType(f, GALBERIX.frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta)
                    tipo.txtTipo_remito_venta.SelectedValue = CShort(TiposRemitoVentaENUM.X)
                    tipo.cmdAceptar.PerformClick()
                End Sub
            ' The control-type search is answered with the row holding the A_FACTURAR value
            ' written as text.
            cajero.Acciones("frmBuscar_tipo_control_facturacion_remito") = Sub(f) Fila(f, CStr(CInt(TiposControlFacturacionRemitoENUM.A_FACTURAR)))
            cajero.Acciones("frmMovimientos_ventas_remitos_grabar") =
                Sub(f)
                    Dim remito = CType(f, GALBERIX.frmMovimientos_ventas_remitos_grabar)
                    remito.txtTipo_destinatario.SelectedValue = CShort(TiposDestinatarioRemitosVentaENUM.CLIENTE)
                    remito.opCliente_registrado.Checked = True
                    remito.txtNumero_cliente.Text = "10"
                    ' Raises LostFocus so the screen loads customer 10 from file, as leaving the
                    ' box would.
                    GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(remito.txtNumero_cliente, {EventArgs.Empty})
                    ' Mono's combo boxes match a SelectedValue only of their column's own type, so
                    ' the customer's values are picked here as they show.
                    remito.txtTipo_documento.SelectedValue = CShort(TiposDocumentoENUM.DNI)
                    remito.txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
                    remito.txtCondicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CONTADO)
                    remito.txtCodigo_provincia.SelectedValue = CShort(914)
                    remito.AgregarToolStripButton.PerformClick()
                    ' Re-enabled after the item dialogs close, for the same Mono behaviour noted
                    ' in Asiento.
                    remito.Enabled = True
                    remito.cmdGrabar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_ventas_remitos_grabar_dialogo_numero") =
                Sub(f)
                    Dim numero = CType(f, GALBERIX.frmMovimientos_ventas_remitos_grabar_dialogo_numero)
                    numero.txtFecha.Text = DIA
                    numero.txtLetra.Text = "X"
                    numero.txtNumero1.Text = "00004"
                    ' The note is numbered X 00004-00000001, the letter, point of sale and number
                    ' SELECT_REGISTRO uses to find it.
                    numero.txtNumero2.Text = "00000001"
                    numero.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmBuscar_items_venta_sin_precio") = Sub(f) Fila(f, "YER")
            cajero.Acciones("frmBuscar_numero_almacen") = Sub(f) Fila(f, "1")
            cajero.Acciones("frmMovimientos_ventas_remitos_grabar_items") =
                Sub(f)
                    Dim item = CType(f, GALBERIX.frmMovimientos_ventas_remitos_grabar_items)
                    item.txtCantidad.Text = "6"
                    item.cmdAceptar.PerformClick()
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.RemitoToolStripMenuItem2.PerformClick()
                ' Single fails the test unless exactly one explorer is open as a child of the
                ' menu.
                Dim explorador = menu.MdiChildren.OfType(Of GALBERIX.frmMovimientos_ventas_remitos)().Single()
                explorador.NuevoFEToolStripButton1.PerformClick()
                explorador.Close()
                menu.Close()
            End Using
            ' A positive record means the note was saved under the number typed in the number
            ' dialog.
            Dim remito_registro As Integer = oVENTAS_REMITOS.SELECT_REGISTRO("X", 4, 1)
            Assert.True(remito_registro > 0, String.Join(" | ", cajero.Vistos) & " :: " & String.Join(" | ", cajero.Mensajes))
            ' The saved note must keep the control type picked in the search screen.
            Assert.Equal(CInt(TiposControlFacturacionRemitoENUM.A_FACTURAR), oVENTAS_REMITOS.SELECT_TIPO_CONTROL_FACTURACION(1, remito_registro))

            ' Remitos sin factura lists the customer; the invoice's Imputar remitos offers the note.
            Using listado As New GALBERIX.frmListados_movimientos_ventas_remitos_sin_facturar()
                listado.Show()
                listado.txtFecha_desde.Text = DIA
                listado.txtFecha_hasta.Text = "31/12/" & Today.Year
                ' Raises LostFocus on the end date so the listing loads its customers for the
                ' range.
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(listado.txtFecha_hasta, {EventArgs.Empty})
                Assert.Equal(1, listado.lvClientes.Items.Count)
            End Using

            ' The invoice saved with the line it took from the note, as the invoice screen hands
            ' its data set to the data layer after Imputar remitos: the link settles both lines.
            Dim ds As New DataSetVENTAS_FACTURAS
            Dim linea = ds.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow()
            linea.RENGLON = 1 : linea.CODIGO = "YER" : linea.DESCRIPCION = "YERBA MATE 1 KG" : linea.CANTIDAD = 6D
            ds.VENTAS_FACTURAS_ITEMS.Rows.Add(linea)
            Dim vinculo = ds.VENTAS_FACTURAS_REMITOS.NewVENTAS_FACTURAS_REMITOSRow()
            vinculo.RENGLON = 1 : vinculo.NUMERO_LOCAL_REMITO = 1 : vinculo.REGISTRO_REMITO = remito_registro : vinculo.RENGLON_REMITO = 1 : vinculo.CANTIDAD = 6D
            ds.VENTAS_FACTURAS_REMITOS.Rows.Add(vinculo)
            Dim factura As Integer
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    ' The data set is passed as dataset_factura, and the queries after the commit
                    ' check that its link rows reached both documents.
                    factura = oVENTAS_FACTURAS.INSERT(trs, 1, 1, New Date(Today.Year, 1, 1), 6, "B", 4, 1, 1, 10, 5, 4, "20111222", "ALMACEN DON PEDRO", "SAN MARTIN", "", "", "", "POSADAS", "", 14, "", 1, 1, dataset_factura:=ds)
                    trs.Commit()
                End Using
            End Using
            ' The note's line reads 6 invoiced, its full quantity, and the invoice's line reads 6
            ' delivered.
            Assert.Equal(6D, CDec(Leer("SELECT CANTIDAD_FACTURADO FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", remito_registro).Rows(0)(0)))
            Assert.Equal(6D, CDec(Leer("SELECT CANTIDAD_REMITIDO FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", factura).Rows(0)(0)))
            ' Remitos sin factura: nothing pending.
            Using listado As New GALBERIX.frmListados_movimientos_ventas_remitos_sin_facturar()
                listado.Show()
                listado.txtFecha_desde.Text = DIA
                listado.txtFecha_hasta.Text = "31/12/" & Today.Year
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(listado.txtFecha_hasta, {EventArgs.Empty})
                ' With the note fully invoiced, no customer is left in the pending listing for the
                ' year.
                Assert.Equal(0, listado.lvClientes.Items.Count)
            End Using
        End Using
    End Sub

End Class
