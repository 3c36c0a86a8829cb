' The tests run the application's screens the way a first installation does. PrimerArranque builds
' the database through the creation form, upgrades it, logs SUPERVISOR in and saves the company
' through its screen; each test then works through menus and dialogs or runs upgrade steps
' directly on that database. Every modal form is driven by an action stored in the Cajero's
' Acciones under the form's name, and the action must be stored before the click that opens the
' form. The collected messages become assertion text. The constructor and Dispose set and restore
' the culture and the licence expiry, state that lives outside the test instance.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' A new database as a first start leaves it: created by frmBase_datos_crear against the SQL Server
' stand-in, brought up to date, SUPERVISOR logged in and, the database being empty, the company typed
' in on frmArchivos_admin_cuits_grabar as Sub Main asks for it. Then the jobs a new user tries first,
' through the menus and screens: parameters, a supplier, the sales listings, a point-of-sale sale,
' producer operators, the fiscal printer picker and billing by list. Modal screens are driven by
' PointOfSaleTests.Cajero, message boxes answered with their first choice.
<Collection("mDB")>
Public Class NewDatabaseTests
    Implements IDisposable

    Private Shared Sub Tecla(c As Control, k As Keys)
        PointOfSaleTests.Tecla(c, k)
    End Sub

    ''' <summary>
    ''' Sub Main's first start behind the licence check, on a database that frmBase_datos_crear makes
    ''' with the given local number: the schema update, the login, and the empty database's company
    ''' screen, filled in as a user would. Returns the company's record.
    ''' </summary>
    Private Shared Function PrimerArranque(cajero As PointOfSaleTests.Cajero, numeroLocal As Integer) As Integer
        ' A fresh temporary folder for each call serves both as the program's current path and as
        ' the folder where the creation form puts the database.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-nueva-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        oConfiguracionPATHs.Init()
        oConfiguracionPATHs.PATH_ACTUAL = carpeta
        oConfiguracionLocal.Init()
        oConfiguracionLocal.NOVEDADES_VERSION = "0099"
        ' A random database name, so that runs and tests never reuse a database.
        Dim nombre = "GTNUEVA" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            crear.txtNumero_local.Value = numeroLocal
            ' cmdIniciar creates the database. A true cancelado means creation failed, and the
            ' messages the Cajero caught become the failure text.
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado, String.Join(" / ", cajero.Mensajes))
        End Using
        ' The connection is built from what the creation form left in oConfiguracionLocal. This
        ' also checks that the form stored the server, login and database name there.
        mDB.ParametrosConexionBaseDatos(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        ' The login form's action is stored before Login is called, so the form's Aceptar button,
        ' found by its text, is pressed as soon as the form appears.
        cajero.Acciones("frmLogin") = Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        ' Read back from the database's metadata, so it reflects the local number the creation
        ' form was given.
        mDB.P_NUMERO_LOCAL = oGT_META_DATOS.SELECT_NUMERO_LOCAL()

        ' Main: "La base de datos está vacía. Desea inicar ahora ingresando la CUIT?" - Yes.
        cajero.Acciones("frmArchivos_admin_cuits_grabar") =
            Sub(f)
                ' Fills the company screen's fields. Each SelectedIndex of 0 picks the first entry
                ' the combo offers.
                Dim c = CType(f, GALBERIX.frmArchivos_admin_cuits_grabar)
                c.txtCuit.Text = "30712345671"
                c.txtNombre.Text = "EMPRESA NUEVA SA"
                c.txtCondicion_iva.SelectedIndex = 0
                c.txtTipo_ingresos_brutos.SelectedIndex = 0
                c.txtNumero_ingresos_brutos.Text = "30712345671"
                c.txtFecha_inicio_actividad.Text = "01/03/2020"
                c.txtActividad.Text = "COMERCIO"
                c.txtCalle.Text = "CALLE"
                c.txtNumero_casa.Text = "1"
                c.txtLocalidad.Text = "POSADAS"
                c.txtCP.Text = "3300"
                c.txtCodigo_provincia.SelectedIndex = 0
                c.txtDomicilio.Text = "CALLE 1 - POSADAS"
                c.cmdAceptar.PerformClick()
                ' A screen that refused to save is left by Cancelar.
                If c.Visible Then c.cmdCancelar.PerformClick()
            End Sub
        ' An empty company table is the condition under which Sub Main opens the company screen.
        Assert.Equal(0, oTABLA_CUITS.SELECT_COUNT())
        Dim frmCuit As New GALBERIX.frmArchivos_admin_cuits_grabar
        ' Register 0 opens the screen to add a new company rather than edit one.
        frmCuit.PARAMETRO_REGISTRO = 0
        ' ShowDialog blocks while the stored action fills in and saves the screen. CANCELADO is
        ' read after it returns.
        frmCuit.ShowDialog()
        Assert.False(frmCuit.CANCELADO, String.Join(" / ", cajero.Mensajes))
        oConfiguracionLocal.CUIT = frmCuit.txtCuit.Text
        ' The company's register is looked up by the CUIT just typed and saved with it in the
        ' local configuration.
        oConfiguracionLocal.REGISTRO_CUIT = oTABLA_CUITS.SELECT_REGISTRO_CUIT(frmCuit.txtCuit.Text)
        oConfiguracionLocal.Grabar()
        frmCuit.Dispose()

        ' Main, with the company chosen.
        mDB.REGISTRO_CUIT = oConfiguracionLocal.REGISTRO_CUIT
        oConfiguracionLocalEmpresa.Init(mDB.REGISTRO_CUIT)
        GALBERIX.Module1.LONGITUD_PLU_BARRAS_PESABLES = oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT)
        ' The PLU part and the amount part of a weighable barcode share 10 digits. With a PLU
        ' length of 5, as asserted in the first test, the amount gets 10 - 5 = 5.
        GALBERIX.Module1.LONGITUD_IMPORTE_BARRAS_PESABLES = 10 - GALBERIX.Module1.LONGITUD_PLU_BARRAS_PESABLES
        GALBERIX.Module1.PREFIJO_CODIGO_BARRA_PESABLES = oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT)
        ' Clears the messages of the first start, so each test asserts only on its own.
        cajero.Mensajes.Clear()
        Return mDB.REGISTRO_CUIT
    End Function

    ' The station's culture, in which the screens write and read their dates.
    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' Under es-AR the screens write and parse the dates the tests type as dd/MM/yyyy.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-AR")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Undoes the one-year licence that the point-of-sale test sets, so it does not carry over
        ' to a later test.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    <Fact>
    Public Sub El_primer_arranque_graba_la_empresa_en_su_pantalla_con_sus_registros_iniciales()
        Using cajero As New PointOfSaleTests.Cajero()
            Dim registro = PrimerArranque(cajero, 0)
            Assert.True(registro > 0)
            Assert.Equal("EMPRESA NUEVA SA", oTABLA_CUITS.SELECT_NOMBRE(registro))
            Assert.True(oTABLA_CUITS.EXISTE("30712345671"))
            Assert.False(oTABLA_CUITS.EXISTE("30999999997"))
            ' The starting records the screen writes for a new company.
            For Each tabla In {"TABLA_LISTAS_PRECIOS", "TABLA_ALMACENES", "TABLA_CAJAS", "TABLA_MEDIOS_PAGO", "TABLA_VENDEDORES", "TABLA_CUENTAS_TESORERIA"}
                ' The table name is the assertion message, so a failure names the empty table.
                Assert.True(PointOfSaleTests.Leer("SELECT * FROM " & tabla & " WHERE REGISTRO_CUIT = @R").Rows.Count > 0, tabla)
            Next
            ' The weighable-barcode settings the upgrade steps give every company.
            Assert.Equal("20", oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(registro))
            ' The same 5 used for LONGITUD_PLU_BARRAS_PESABLES in PrimerArranque.
            Assert.Equal(5, CInt(oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(registro)))
        End Using
    End Sub

    <Fact>
    Public Sub SUPERVISOR_cambia_parametros_agrega_un_proveedor_y_abre_los_listados_de_ventas()
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 0)
            Using menu As New GALBERIX.frmMenu()
                menu.IsMdiContainer = True
                menu.Show()
                Application.DoEvents()

                ' Archivos > Parámetros generales: a double-click on a setting opens its dialog.
                cajero.Acciones("frmArchivos_parametros_generales") =
                    Sub(f)
                        Dim p = CType(f, GALBERIX.frmArchivos_parametros_generales)
                        ' Find with True searches nodes at every depth. First throws, and fails
                        ' the test, if the node is gone.
                        Dim nodo = p.tv.Nodes.Find("NodoLeyendaVentaCuentaCorriente", True).First()
                        ' Calls the TreeView's protected OnNodeMouseDoubleClick through
                        ' reflection. This raises NodeMouseDoubleClick with two clicks of the left
                        ' button, as a user's double-click would.
                        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p.tv, {New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 2, 0, 0)})
                        ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                        p.Enabled = True
                        p.Close()
                    End Sub
                ' The dialog the double-click opens. Its action sets the legend and accepts it.
                cajero.Acciones("frmArchivos_parametros_ventas_leyenda_cuenta_corriente") =
                    Sub(f)
                        Dim l = CType(f, GALBERIX.frmArchivos_parametros_ventas_leyenda_cuenta_corriente)
                        l.txtLeyenda_venta_cuenta_corriente.Text = "CTA CTE"
                        l.cmdAceptar.PerformClick()
                    End Sub
                ' The parameters screen opens modally, so its action and the dialog's action have
                ' both run by the time PerformClick returns. The legend can then be read from the
                ' database.
                menu.ArchivosParametrosGeneralesToolStripMenuItem.PerformClick()
                Assert.Equal("CTA CTE", oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT))

                ' Archivos > Compras > Proveedores > Nuevo.
                cajero.Acciones("frmArchivos_proveedores_grabar") =
                    Sub(f)
                        Dim alta = CType(f, GALBERIX.frmArchivos_proveedores_grabar)
                        alta.txtNombre.Text = "YERBATERA DEL NORTE SRL"
                        ' SelectedValue is given in the type of the combo's bound values (Short
                        ' here, Byte below). A value of another type does not match any item.
                        alta.txtTipo_documento.SelectedValue = CShort(TiposDocumentoENUM.CUIT)
                        alta.txtNumero_documento.Text = "20111111112"
                        alta.txtCondicion_iva.SelectedValue = CByte(1)
                        alta.txtCalle.Text = "RUTA 12"
                        alta.txtLocalidad.Text = "OBERA"
                        alta.txtCP.Text = "3360"
                        alta.txtCodigo_provincia.SelectedIndex = 0
                        alta.txtCondicion_venta.SelectedIndex = 0
                        alta.cmdGrabar.PerformClick()
                    End Sub
                ' The suppliers explorer opens without blocking, so it is looked up in OpenForms.
                ' Single fails unless exactly one is open.
                menu.ArchivosComprasProveedoresToolStripMenuItem.PerformClick()
                Dim proveedores = Application.OpenForms.OfType(Of GALBERIX.frmArchivos_proveedores)().Single()
                ' Nuevo opens the add screen modally, and the stored action saves the supplier.
                proveedores.NuevoToolStripButton.PerformClick()
                ' In an empty supplier table the first supplier gets number 1.
                Assert.Equal("YERBATERA DEL NORTE SRL", oTABLA_PROVEEDORES.SELECT_NOMBRE(1))
                proveedores.Close()

                ' Listados > Ventas: facturas sin remitir, remitos, remitos sin facturar.
                menu.Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6.PerformClick()
                menu.ListadosMovimientosVentasRemitosToolStripMenuItem6.PerformClick()
                menu.Listados_movimientos_remitos_sin_facturarToolStripMenuItem6.PerformClick()
                ' The three listings open without blocking. The test collects the type names of
                ' every open form to check that each of them opened.
                Dim abiertas = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name).ToList()
                Assert.Contains("frmListados_movimientos_ventas_facturas_sin_remitir", abiertas)
                Assert.Contains("frmListados_movimientos_ventas_remitos", abiertas)
                Assert.Contains("frmListados_movimientos_ventas_remitos_sin_facturar", abiertas)
                ' A message containing "no tiene permiso" would mean a menu item was refused to
                ' SUPERVISOR.
                Assert.DoesNotContain(cajero.Mensajes, Function(m) m.Contains("no tiene permiso"))
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub El_punto_de_venta_vende_bajo_los_maximos_iniciales_leyendo_un_codigo_de_barras_comun()
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 1)
            ' A licence valid for a year ahead. Dispose resets it.
            oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddYears(1)
            ' The point of sale of the non-fiscal vouchers and an item with a plain EAN-13 barcode on price list 1.
            For Each orden In {
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO, CODIGO_BARRAS) VALUES (@R, 'GAS', 'GASEOSA', 'UN', 2, 0, 0, 0, 0, 0, '7790001234567')",
                "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'GAS', 1, 50)",
                "UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_TIQUES = 1 WHERE REGISTRO = @R"}
                ' Each statement runs on its own. @R is written in place of the company register.
                PointOfSaleTests.Ejecutar(orden)
            Next
            oConfiguracionLocalEmpresa.NUMERO_ALMACEN = 1
            oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
            oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = 9
            ' The sale is made with voucher type 1001 on point of sale 9, with printing turned off
            ' so the sale ends without a printer.
            oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = TiposComprobanteENUM.COMPROBANTE_1001
            oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = False
            oConfiguracionLocalEmpresa.IMPRIMIR_TIQUES_1001_CONTADO = False

            ' The cashier picks the sales profile the company screen wrote, scans the barcode, F10, cash 100, F10.
            GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
            cajero.Acciones("frmBuscarTablaPerfilVentas") =
                Sub(f)
                    Dim perfiles = CType(f, GALBERIX.frmBuscarTablaPerfilVentas)
                    perfiles.lv.Items(0).Selected = True
                    ' With the first profile selected, Control.OnClick is invoked through
                    ' reflection to raise the list view's Click, which picks that profile.
                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(perfiles.lv, {EventArgs.Empty})
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "7790001234567"
                    ' Enter on the scanner field adds the item read from the barcode. F10 then
                    ' opens the payment screen, and the sale form is closed once that screen has
                    ' returned.
                    Tecla(pv.txtEscaner, Keys.Enter)
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    ' Places the current cell on the description of the first means of payment.
                    ' Enter then picks it and opens the cash screen.
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    Tecla(pago.dg, Keys.Enter)
                    ' Re-enables the payment form after the cash screen closes, for the same
                    ' reason the existing comments give, so that F10 reaches it.
                    pago.Enabled = True
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    ' 100 in cash covers the total of 60.50.
                    efectivo.txtImporte.Text = "100"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            ' Any message box shown during the sale would land here.
            Assert.Empty(cajero.Mensajes)
            ' Looks up voucher type 1001, point of sale 9, number 1: the first voucher of that
            ' point of sale.
            Dim registro = oVENTAS_FACTURAS.SELECT_REGISTRO(TiposComprobanteENUM.COMPROBANTE_1001, 9, 1)
            Assert.True(registro > 0)
            ' 50 with VAT 21 %.
            Assert.Equal(60.5D, oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(1, registro))
        End Using
    End Sub

    <Fact>
    Public Sub Archivos_Yerba_mate_Operadores_productor_abre_y_el_selector_de_impresora_fiscal_lista_los_tipos()
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 0)
            Using menu As New GALBERIX.frmMenu()
                menu.IsMdiContainer = True
                menu.Show()
                Application.DoEvents()

                menu.ArchviosYerbaMateOperadoresProductorToolStripMenuItem1.PerformClick()
                Dim operadores = Application.OpenForms.OfType(Of GALBERIX.frmArchivos_operadores_productor)().Single()
                Assert.True(operadores.Visible)
                operadores.Close()

                ' Archivos > Parámetros locales > Impresora fiscal > the magnifier: the printer types by brand and model.
                Dim filas As String() = Nothing
                cajero.Acciones("frmArchivos_parametros_local") =
                    Sub(f)
                        Dim p = CType(f, GALBERIX.frmArchivos_parametros_local)
                        Dim nodo = p.tv.Nodes.Find("NodoImpresoraFiscal", True).First()
                        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(p.tv, {New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 2, 0, 0)})
                        ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                        p.Enabled = True
                        p.Close()
                    End Sub
                Dim instalada As String = Nothing
                cajero.Acciones("frmArchivos_parametros_local_impresora_fiscal1") =
                    Sub(f)
                        Dim i1 = CType(f, GALBERIX.frmArchivos_parametros_local_impresora_fiscal1)
                        ' The magnifier opens the second dialog, and its action picks a model
                        ' before this line returns. The model that ends up installed is then read
                        ' from the text box.
                        i1.cmdBuscarImpresora.PerformClick()
                        instalada = i1.txtImpresora_instalada.Text
                        i1.Enabled = True
                        i1.cmdCancelar.PerformClick()
                    End Sub
                cajero.Acciones("frmArchivos_parametros_local_impresora_fiscal2") =
                    Sub(f)
                        Dim i2 = CType(f, GALBERIX.frmArchivos_parametros_local_impresora_fiscal2)
                        ' Each row is recorded as its columns 1 and 2 joined by a space. The
                        ' assertion below checks their exact order.
                        filas = i2.lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text).ToArray()
                        ' The row is chosen by the text of its second column. First throws if no
                        ' row has that text.
                        i2.lv.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = "HASAR 2G").Selected = True
                        i2.cmdAceptar.PerformClick()
                    End Sub
                menu.ArchivosParametrosLocalesToolStripMenuItem1.PerformClick()
                Assert.Equal({"EPSON EPSON", "HASAR HASAR", "HASAR HASAR 2G"}, filas)
                Assert.Equal("HASAR 2G", instalada)
                Assert.Empty(cajero.Mensajes)
                menu.Close()
            End Using
        End Using
    End Sub

    ' With a tax whose formula does not compile, the list saves no draft with its taxes left unworked.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Una_lista_de_facturacion_genera_sus_facturas_borrador(formulaRota As Boolean)
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 0)
            ' The tax's base formula ends in an operator. It is the only change between the two
            ' cases.
            If formulaRota Then
                PointOfSaleTests.Ejecutar("INSERT INTO TABLA_IMPUESTOS_VENTAS (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_IMPUESTO) VALUES (@R, 5, 'PERCEPCION IIBB', 2)",
                    "INSERT INTO TABLA_IMPUESTOS_VENTAS_OTROS (REGISTRO_CUIT, CODIGO, FORMULA_PORCIVA, FORMULA_BASE, FORMULA_ALICUOTA, FORMULA_IMPORTE, FORMULA_INCLUIR) VALUES (@R, 5, '0', 'NETO *', '3', 'BASE * ALIC / 100', 'SI')")
            End If
            ' A list with one client's invoice A of a monthly service, its point of sale set for billing by list.
            For Each orden In {
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 5, 1, 1)",
                "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, TIPO_CONDICION_IIBB, CALLE, NUMERO_CASA, LOCALIDAD, CP, CODIGO_PROVINCIA) VALUES (@R, 1, 'CLIENTE SA', 80, '30-11111111-1', 1, 1, 'BELGRANO', '100', 'POSADAS', '3300', 14)",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'A1', 'ABONO MENSUAL', 'UN', " & CInt(TiposPorcentajeIvaENUM.PORC_IVA_21) & ", 0, 0, 0, 0, 0)",
                "INSERT INTO TABLA_LISTAS_FACTURACION (REGISTRO_CUIT, REGISTRO, DESCRIPCION, TIPO_CONCEPTO_FE) VALUES (@R, 1, 'ABONOS', 2)",
                "INSERT INTO TABLA_LISTAS_FACTURACION_COMPROBANTES (REGISTRO_CUIT, REGISTRO_LISTA, REGISTRO_COMPROBANTE, NUMERO_CLIENTE, TIPO_COMPROBANTE, VIGENCIA_DESDE, VIGENCIA_HASTA) VALUES (@R, 1, 1, 1, " & CInt(TiposComprobanteENUM.FACTURACION_CLASE_A_FACTURA) & ", '01/2020', '12/2099')",
                "INSERT INTO TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS (REGISTRO_CUIT, REGISTRO_LISTA, REGISTRO_COMPROBANTE, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, PORCENTAJE_BONIFICACION) VALUES (@R, 1, 1, 1, 'A1', 'ABONO MENSUAL', 1, 100, 0)"}
                PointOfSaleTests.Ejecutar(orden)
            Next
            ' Point of sale 5 matches the row inserted above, and the list's vouchers are
            ' generated there.
            oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS = 5
            oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = 1

            ' Movimientos > Ventas > Facturación por lista > Generar: the list, then the dates, seller, delivery and stock update.
            cajero.Acciones("frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista1") =
                Sub(f)
                    Dim d1 = CType(f, GALBERIX.frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista1)
                    ' If Aceptar leaves the dialog open, Cancelar closes it so that the modal loop
                    ' ends.
                    d1.txtLista.SelectedValue = 1
                    d1.cmdAceptar.PerformClick()
                    If d1.Visible Then d1.cmdCancelar.PerformClick()
                End Sub
            Dim tipos As Integer() = Nothing
            cajero.Acciones("frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista2") =
                Sub(f)
                    Dim d2 = CType(f, GALBERIX.frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista2)
                    ' The first day of this month. Hasta is that date + 1 month - 1 day, the last
                    ' day of the month (day 30 in a 30-day month). Vencimiento is the first of
                    ' next month + 9 days, the 10th.
                    Dim mes As New Date(Today.Year, Today.Month, 1)
                    ' Picks the concept whose TIPO is 2, the same as TIPO_CONCEPTO_FE of the list.
                    ' FindIndex gives -1 if no item has it.
                    d2.txtConcepto.SelectedIndex = d2.txtConcepto.Items.Cast(Of DataRowView)().ToList().FindIndex(Function(r) CInt(r("TIPO")) = 2)
                    d2.txtFecha_desde.Text = mes.ToString("dd/MM/yyyy")
                    d2.txtFecha_hasta.Text = mes.AddMonths(1).AddDays(-1).ToString("dd/MM/yyyy")
                    d2.txtFecha_vencimiento_pago.Text = mes.AddMonths(1).AddDays(9).ToString("dd/MM/yyyy")
                    d2.txtNumero_vendedor.SelectedIndex = 0
                    d2.txtTipo_control_entrega.SelectedIndex = 0
                    ' Records the stock-update types the combo offers. They are checked to be
                    ' exactly 1 and 2 below.
                    tipos = d2.txtTipo_actualizacion_stock.Items.Cast(Of DataRowView)().Select(Function(r) CInt(r("TIPO"))).ToArray()
                    d2.txtTipo_actualizacion_stock.SelectedValue = CShort(TiposActualizacionStockENUM.NO_ACTUALIZA_STOCK)
                    d2.GenerarBorradoresToolStripButton.PerformClick()
                    ' Closes the dialog if generating left it open, so that the menu click
                    ' returns.
                    If d2.Visible Then d2.cmdCancelar.PerformClick()
                End Sub
            Using menu As New GALBERIX.frmMenu()
                menu.IsMdiContainer = True
                menu.Show()
                Application.DoEvents()
                menu.MovimientosVentasFacturasPorListaToolStripMenuItem.PerformClick()
                Dim listas = Application.OpenForms.OfType(Of GALBERIX.frmMovimientos_ventas_facturas_listas)().Single()
                listas.GenerarDesdeListaToolStripButton.PerformClick()
                Assert.Equal({1, 2}, tipos)
                ' With the broken formula no draft is saved for the client. Otherwise exactly one
                ' is saved, and the explorer's grid shows the same count.
                Assert.Equal(If(formulaRota, 0, 1), PointOfSaleTests.Leer("SELECT * FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @R AND NUMERO_CLIENTE = 1").Rows.Count)
                Assert.Equal(If(formulaRota, 0, 1), listas.dg.Rows.Count)
                listas.Close()
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Una_base_existente_recibe_en_su_actualizacion_los_modulos_y_acciones_que_le_faltan_solo_para_SUPERVISORES()
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 0)
            ' A database of version 1473: PARAMETROS without MODIFICAR, no PERFILES DE VENTAS, and a
            ' group CAJEROS that holds PARAMETROS without MODIFICAR.
            For Each orden In {
                "UPDATE SEGURIDAD_MODULOS SET MODIFICAR = 0 WHERE MODULO = 'PARAMETROS'",
                "UPDATE SEGURIDAD_PERMISOS SET MODIFICAR = 0 WHERE MODULO = 'PARAMETROS'",
                "DELETE FROM SEGURIDAD_MODULOS WHERE MODULO = 'PERFILES DE VENTAS'",
                "DELETE FROM SEGURIDAD_PERMISOS WHERE MODULO = 'PERFILES DE VENTAS'",
                "INSERT INTO SEGURIDAD_PERMISOS (GRUPO, SISTEMA, MENU, MODULO, INGRESO, AGREGAR, MODIFICAR, BORRAR, IMPRIMIR) VALUES ('CAJEROS', 'GESTION', 'ARCHIVOS', 'PARAMETROS', 1, 0, 0, 0, 0)",
                "UPDATE GT_TABLAS SET VERSION = 1473 WHERE TABLA = 'SEGURIDAD_MODULOS'",
                "UPDATE VERSION SET VERSION = 1473"}
                PointOfSaleTests.Ejecutar(orden)
            Next
            ' Confirms that the downgrade took MODIFICAR away from SUPERVISOR before the upgrade
            ' runs.
            Assert.False(Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR("SUPERVISOR", "GESTION", "ARCHIVOS", "PARAMETROS"))

            ' Brings the database from version 1473 up to 1474, which the next assertion checks.
            GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()

            Assert.Equal(1474, oVERSION.SELECT_VERSION())
            Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR("SUPERVISOR", "GESTION", "ARCHIVOS", "PARAMETROS"))
            Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR("SUPERVISOR", "GESTION", "ARCHIVOS", "PERFILES DE VENTAS"))
            Assert.True(oSEGURIDAD_MODULOS.EXISTE("GESTION", "ARCHIVOS", "PERFILES DE VENTAS"))
            ' The CAJEROS row keeps MODIFICAR false after the upgrade, while SUPERVISOR gains it.
            Assert.False(CBool(PointOfSaleTests.Leer("SELECT MODIFICAR FROM SEGURIDAD_PERMISOS WHERE GRUPO = 'CAJEROS' AND MODULO = 'PARAMETROS'").Rows(0)(0)))
        End Using
    End Sub

    ' A database older than 1128 still holding the bank types table, with a payment of two IIBB
    ' retention lines: the upgrade steps 1128, 1189 and 1191 as VERSION runs them.
    <Fact>
    Public Sub Una_base_anterior_a_1128_pasa_los_pasos_1128_1189_y_1191()
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 0)
            ' Takes the database back to before step 1128: three columns dropped with their tables
            ' marked 1127, a bank types table for the steps to remove, and one payment with two
            ' imputation lines and one retention.
            PointOfSaleTests.Ejecutar(
                "ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IIBB DROP COLUMN RENGLON_IMPUTACION",
                "ALTER TABLE ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB DROP COLUMN RENGLON_IMPUTACION",
                "ALTER TABLE TABLA_CLIENTES DROP COLUMN FECHA_MAIL_RESUMEN",
                "UPDATE GT_TABLAS SET VERSION = 1127 WHERE TABLA IN ('ASIENTOS_TESORERIA_RETENCION_IIBB', 'ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB', 'TABLA_CLIENTES')",
                "CREATE TABLE TIPOS_BANCOS (TIPO SMALLINT NOT NULL, DESCRIPCION NVARCHAR(100))",
                "INSERT INTO GT_TABLAS (TABLA, VERSION) VALUES ('TIPOS_BANCOS', 1100)",
                "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO) VALUES (@R, 0, 1, 1, 8)",
                "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO) VALUES (@R, 0, 1, 2, 8)",
                "INSERT INTO ASIENTOS_TESORERIA_RETENCION_IIBB (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO_JURISDICCION, IMPORTE) VALUES (@R, 0, 1, 914, 10)")

            Using cnn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Dim trs = cnn.BeginTransaction()
                ' Step 1128 runs in its own committed transaction. Steps 1189 and 1191 take the
                ' open connection itself.
                GALBERIX.oVERSIONI1128.ACTUALIZAR1128(trs)
                trs.Commit()
                GALBERIX.oVERSION1189.ACTUALIZAR(cnn)
                GALBERIX.oVERSION1191.ACTUALIZAR(cnn)
            End Using

            Assert.Equal(1191, oVERSION.SELECT_VERSION())
            Assert.Equal(1, CInt(PointOfSaleTests.Leer("SELECT RENGLON_IMPUTACION FROM ASIENTOS_TESORERIA_RETENCION_IIBB WHERE REGISTRO_CUIT = @R").Rows(0)(0)))
            Assert.Equal(1, PointOfSaleTests.Leer("SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TABLA_CLIENTES' AND COLUMN_NAME = 'FECHA_MAIL_RESUMEN'").Rows.Count)
            Assert.Equal(0, PointOfSaleTests.Leer("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'TIPOS_BANCOS'").Rows.Count)
        End Using
    End Sub

    ' A database older than 1074 with two companies: step 1074 gives every company the OTROS_AJUSTES
    ' imputation.
    <Fact>
    Public Sub Una_base_anterior_a_1074_pasa_el_paso_1074()
        Using cajero As New PointOfSaleTests.Cajero()
            Dim registro = PrimerArranque(cajero, 0)
            ' Adds a second company with register @R + 1. The DELETE has no company filter, so
            ' both companies lose OTROS_AJUSTES, and the table is marked as version 1073.
            PointOfSaleTests.Ejecutar(
                "INSERT INTO TABLA_CUITS (REGISTRO, CUIT, DECIMALES_CANTIDAD, DECIMALES_PRECIO, FE_TIPO_WEBSERVICE, ACTIVO) VALUES (@R + 1, '30999999997', 2, 2, 1, 1)",
                "DELETE FROM TABLA_IMPUTACIONES_CONTABLES_COMPRAS WHERE TIPO = " & CInt(TiposImputacionContableComprasENUM.OTROS_AJUSTES),
                "UPDATE GT_TABLAS SET VERSION = 1073 WHERE TABLA = 'TABLA_IMPUTACIONES_CONTABLES_COMPRAS'")

            Using cnn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Dim trs = cnn.BeginTransaction()
                ' Step 1074 runs inside a transaction that is committed before the rows are
                ' checked.
                GALBERIX.VERSION1074.ActualizaVersionBase1074(trs)
                trs.Commit()
            End Using

            ' Each of the two companies must end up with exactly one OTROS_AJUSTES imputation: not
            ' missing, and not doubled.
            For Each cuit In {registro, registro + 1}
                Assert.Equal(1, PointOfSaleTests.Leer("SELECT * FROM TABLA_IMPUTACIONES_CONTABLES_COMPRAS WHERE REGISTRO_CUIT = @P0 AND TIPO = @P1", cuit, CInt(TiposImputacionContableComprasENUM.OTROS_AJUSTES)).Rows.Count)
            Next
        End Using
    End Sub

    ' Nuevo and Modificar of the stock entries and Nuevo of the purchase receptions ask for these rights
    ' on their own modules.
    <Fact>
    Public Sub SUPERVISOR_agrega_y_modifica_asientos_de_stock_y_agrega_recepciones_de_compra()
        Using cajero As New PointOfSaleTests.Cajero()
            PrimerArranque(cajero, 0)
            Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR("SUPERVISOR", "GESTION", "MOVIMIENTOS", "ASIENTOS DE STOCK"))
            Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR("SUPERVISOR", "GESTION", "MOVIMIENTOS", "ASIENTOS DE STOCK"))
            Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR("SUPERVISOR", "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA"))
        End Using
    End Sub

End Class
