' Checks through the program's own screens that code-table keys survive storage. The company, a
' supplier typed on its screen and a customer inserted by SQL are reopened, and their lists must
' show the stored keys; a purchase invoice and a manual sale invoice are saved, and their rows are
' read back. Each test sets up its own station with PointOfSaleTests.Estacion and answers modal
' dialogs through actions registered in the cajero beforehand. Salir raises LostFocus on a field,
' which several lookups rely on. The last test checks that a manual pad's date stays day first.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' The code tables' keys and the columns that store them, through the program's own screens on a
' database made by frmBase_datos_crear: the lists show what is stored when a company, a customer or
' a supplier is reopened, and the purchase and manual invoices whose screens cast a list's value
' straight to its enum are saved. The tests run in the locale the program is used in (es_AR, as
' .ci/run starts them), where its screens write and read dates day first.
<Collection("mDB")>
Public Class CodeKeysTests
    Implements IDisposable

    Public Sub New()
        ' Local 1, the local that the manual invoice passes on as PARAMETRO_NUMERO_LOCAL.
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Reset so that the next test in the shared mDB collection starts from the same licence
        ' date.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub La_empresa_un_cliente_y_un_proveedor_se_reabren_con_su_condicion_de_iva_y_su_provincia()
        Using cajero As New PointOfSaleTests.Cajero()
            ' The company: responsible registered, province 914 (Misiones), as Estacion stores it.
            PointOfSaleTests.Estacion("GTCK", cajero)
            Using empresa As New GALBERIX.frmArchivos_admin_cuits_grabar()
                ' The company register that Estacion left in mDB.REGISTRO_CUIT.
                empresa.PARAMETRO_REGISTRO = mDB.REGISTRO_CUIT
                empresa.Show()
                ' Assert.Equal compares boxed values, so each expected key is cast to the type its
                ' list holds: Integer for the IVA condition, Short for the province and the
                ' gross-income regime. An Integer 914 would not equal a Short 914.
                Assert.Equal(CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO), empresa.txtCondicion_iva.SelectedValue)
                Assert.Equal(CShort(914), empresa.txtCodigo_provincia.SelectedValue)
                Assert.Equal(CShort(TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones), empresa.txtTipo_ingresos_brutos.SelectedValue)
            End Using

            ' A supplier typed on its screen, then reopened.
            Dim mensajes As New List(Of String)
            Using alta As New GALBERIX.frmArchivos_proveedores_grabar()
                alta.Show()
                alta.txtNombre.Text = "YERBATERA DEL NORTE SRL"
                ' SelectedValue is given in the list's own value type, as in the assertions above.
                alta.txtTipo_documento.SelectedValue = CShort(TiposDocumentoENUM.CUIT)
                alta.txtNumero_documento.Text = "20111111112"
                alta.txtCondicion_iva.SelectedValue = CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO)
                alta.txtCalle.Text = "RUTA 12"
                alta.txtLocalidad.Text = "OBERA"
                alta.txtCodigo_provincia.SelectedValue = CShort(914)
                alta.txtCondicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CUENTA_CORRIENTE)
                alta.cmdGrabar.PerformClick()
                ' CANCELADO stays False only if the save went through; the cajero's messages
                ' become the failure text.
                Assert.False(alta.CANCELADO, String.Join(" | ", cajero.Mensajes))
            End Using
            Using proveedor As New GALBERIX.frmArchivos_proveedores_grabar()
                ' Number 1, the first supplier of this new database.
                proveedor.PARAMETRO_NUMERO = 1
                proveedor.Show()
                Assert.Equal("YERBATERA DEL NORTE SRL", proveedor.txtNombre.Text)
                Assert.Equal(CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO), proveedor.txtCondicion_iva.SelectedValue)
                Assert.Equal(CShort(914), proveedor.txtCodigo_provincia.SelectedValue)
                Assert.Equal(CInt(TiposCondicionVentaENUM.CUENTA_CORRIENTE), proveedor.txtCondicion_venta.SelectedValue)
            End Using

            ' A customer on file, reopened on its screen.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CUENTA_CORRIENTE, CODIGO_LISTA_PRECIOS) " &
                                      "VALUES (@R, 10, 'ALMACEN DON PEDRO', 5, 1, 96, '20111222', 'SAN MARTIN', 'POSADAS', 914, 1, 1, 1)")
            Using cliente As New GALBERIX.frmArchivos_clientes_grabar()
                ' Number 10, the customer inserted just above; its list values can only come from
                ' the stored keys, since nothing is typed on this screen.
                cliente.PARAMETRO_NUMERO = 10
                cliente.Show()
                Assert.Equal("ALMACEN DON PEDRO", cliente.txtNombre.Text)
                Assert.Equal(CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL), cliente.txtCondicion_iva.SelectedValue)
                Assert.Equal(CShort(914), cliente.txtCodigo_provincia.SelectedValue)
                Assert.Equal(CInt(TiposCondicionVentaENUM.CONTADO), cliente.txtTipo_condicion_venta.SelectedValue)
            End Using
        End Using
    End Sub

    ''' <summary>The focus leaving a control, as the program's handlers of LostFocus expect it.</summary>
    Friend Shared Sub Salir(c As Control)
        ' OnLostFocus is protected; calling it by reflection raises LostFocus on the control
        ' without the control having to hold the focus first.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Una_factura_de_compra_A_con_dos_conceptos_se_graba()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCC", cajero)
            ' Supplier 1 with province 914, and two expense concepts with the same IVA rate type,
            ' which the item dialog looks up by code.
            For Each orden In {
                "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NUMERO_INSCIIBB, CODIGO_PROVINCIA, CONDICION_VENTA) VALUES (@R, 1, 'TRANSPORTES DEL SUR SA', 1, 1, '20111111112', '', 914, 1)",
                "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (@R, 'FLETE', 'FLETES', 'UN', 2)",
                "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (@R, 'LUZ', 'ENERGIA ELECTRICA', 'UN', 2)"}
                PointOfSaleTests.Ejecutar(orden)
            Next

            ' Each expense line: its concept, a quantity and a price.
            Dim lineas As New Queue(Of String())({New String() {"FLETE", "2", "100"}, New String() {"LUZ", "1", "50,50"}})
            ' Each opening of the item dialog takes the next entry from the queue, so the two
            ' clicks below enter FLETE first and LUZ second.
            cajero.Acciones("frmMovimientos_compras_facturas_A_item_gasto") =
                Sub(f)
                    Dim item = CType(f, GALBERIX.frmMovimientos_compras_facturas_A_item_gasto)
                    Dim linea = lineas.Dequeue()
                    item.txtCodigo.Text = linea(0)
                    ' Leaving the code field makes the dialog look the concept up before quantity
                    ' and price are typed.
                    Salir(item.txtCodigo)
                    item.txtCantidad.Text = linea(1)
                    ' "50,50" uses the comma decimal separator of the es_AR locale the tests run
                    ' in.
                    item.txtPrecio.Text = linea(2)
                    item.cmdAceptar.PerformClick()
                    ' A line refused (no IVA rate shown) is cancelled, so the test fails instead of waiting.
                    If item.Visible Then item.cmdCancelar.PerformClick()
                End Sub
            ' No CAE written: the dialog is accepted as it opens.
            cajero.Acciones("frmMovimientos_ventas_facturas_manual_dialogo_CAE") = Sub(f) CType(f, GALBERIX.frmMovimientos_ventas_facturas_manual_dialogo_CAE).cmdGrabar.PerformClick()

            Using factura As New GALBERIX.frmMovimientos_compras_facturas_A()
                factura.Show()
                factura.txtTipo_comprobante.SelectedValue = CShort(TiposComprobanteENUM.FACTURA_A)
                factura.txtFecha.Text = Format(Today, "dd/MM/yyyy")
                factura.txtFecha_contable.Text = Format(Today, "dd/MM/yyyy")
                ' Point of sale 3 and invoice 123 once the leading zeros are dropped, the numbers
                ' the query below selects.
                factura.txtNumero1.Text = "0003"
                factura.txtNumero2.Text = "00000123"
                factura.opProveedor_registrado.Checked = True
                factura.txtNumero_proveedor.Text = "1"
                ' Leaving the supplier field fills in the name from supplier 1, which is checked
                ' at once.
                Salir(factura.txtNumero_proveedor)
                Assert.Equal("TRANSPORTES DEL SUR SA", factura.txtNombre.Text)
                factura.AgregarItemGastosToolStripButton1.PerformClick()
                ' Two clicks give two item dialogs, each served from the queue.
                factura.AgregarItemGastosToolStripButton1.PerformClick()
                ' Mono leaves a form disabled when the dialog it opened ends by Hide.
                factura.Enabled = True
                factura.cmdGrabar.PerformClick()
                ' An empty queue shows that both item dialogs ran.
                Assert.Empty(lineas)
            End Using

            ' Trace: 2 × 100 + 1 × 50.50 = 250.50 taxed, the IMPORTE_GRAVADO expected below.
            Dim cabecera = PointOfSaleTests.Leer("SELECT NOMBRE, CONDICION_IVA, CONDICION_VENTA, CODIGO_JURISDICCION, IMPORTE_GRAVADO FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @R AND NUMERO1 = 3 AND NUMERO2 = 123")
            Assert.Equal(1, cabecera.Rows.Count)
            Assert.Equal(CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO), cabecera.Rows(0)("CONDICION_IVA"))
            Assert.Equal(CInt(TiposCondicionVentaENUM.CONTADO), cabecera.Rows(0)("CONDICION_VENTA"))
            ' The supplier's province 914 comes back as the invoice's jurisdiction, stored as a
            ' Short.
            Assert.Equal(CShort(914), cabecera.Rows(0)("CODIGO_JURISDICCION"))
            Assert.Equal(250.5D, CDec(cabecera.Rows(0)("IMPORTE_GRAVADO")))
            Dim items = PointOfSaleTests.Leer("SELECT CODIGO FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @R ORDER BY RENGLON")
            ' Lines read in RENGLON order follow the order in which they were entered.
            Assert.Equal({"FLETE", "LUZ"}, items.Rows.Cast(Of DataRow)().Select(Function(r) r("CODIGO").ToString).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Una_factura_manual_A_se_graba()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCM", cajero)
            ' As Main sets it; the lookups bring the program back to the front by it.
            GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
            ' Point of sale 3 matches the invoice's "00003", till 1 is the till the search
            ' confirms, YER sells at 100 on price list 1, and customer 20 is the one typed below.
            For Each orden In {
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO, TIPO_FORMA_EMISION_FACTURA) VALUES (@R, 3, 1, 1, 1)",
                "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'YER', 'YERBA MATE 1 KG', 'UN', 1, 2, 0, 0, 0, 0, 0)",
                "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'YER', 1, 100)",
                "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CUENTA_CORRIENTE, CODIGO_LISTA_PRECIOS) " &
                "VALUES (@R, 20, 'DISTRIBUIDORA NORTE SA', 1, 1, 1, '20111111112', 'SAN MARTIN', 'POSADAS', 914, 2, 1, 1)"}
                PointOfSaleTests.Ejecutar(orden)
            Next

            ' Three units of the item on the line; the goods go with the invoice; cash box 1.
            cajero.Acciones("frmMovimientos_ventas_facturas_items_base") =
                Sub(f)
                    Dim item = CType(f, GALBERIX.frmMovimientos_ventas_facturas_items_base)
                    item.txtCodigo.Text = "YER"
                    ' Leaving each field runs its LostFocus handling before Accept is clicked.
                    Salir(item.txtCodigo)
                    item.txtCantidad.Text = "3"
                    Salir(item.txtCantidad)
                    item.cmdAceptar.PerformClick()
                    ' A refused line is cancelled, so the test fails rather than waiting, as in
                    ' the purchase test.
                    If item.Visible Then item.cmdCancelar.PerformClick()
                End Sub
            cajero.Acciones("frmBuscar_tipo_control_entrega_factura") =
                Sub(f)
                    Dim lv = CType(f, GALBERIX.frmBuscar_tipo_control_entrega_factura).lv
                    ' Cleared first, so that only the row whose code column holds ENTREGAN_FACTURA
                    ' is selected when Enter is pressed.
                    lv.SelectedItems.Clear()
                    lv.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = CInt(TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA).ToString).Selected = True
                    PointOfSaleTests.Tecla(lv, Keys.Enter)
                End Sub
            ' Enter accepts the till list on its current row.
            cajero.Acciones("frmBuscar_numero_cajas") = Sub(f) PointOfSaleTests.Tecla(CType(f, GALBERIX.frmBuscar_numero_cajas).lv, Keys.Enter)

            Using factura As New GALBERIX.frmMovimientos_ventas_facturas_manual_A()
                factura.PARAMETRO_NUMERO_LOCAL = mDB.P_NUMERO_LOCAL
                factura.PARAMETRO_REGISTRO = 0
                ' Price list 1, the list YER's price of 100 is on.
                factura.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
                factura.Show()
                factura.txtTipo_comprobante.SelectedValue = CShort(TiposComprobanteENUM.FACTURA_A)
                factura.txtTipo_regimen.SelectedValue = CShort(TiposRegimenFacturacionENUM.GENERAL)
                factura.txtFecha.Text = Format(Today, "dd/MM/yyyy")
                ' Point of sale 3 and number 45, the values the query below matches once their
                ' zeros are dropped.
                factura.txtNumero1.Text = "00003"
                factura.txtNumero2.Text = "00000045"
                factura.opCliente_registrado.Checked = True
                factura.txtNumero_cliente.Text = "20"
                ' Leaving the customer field fills in the name from customer 20.
                Salir(factura.txtNumero_cliente)
                Assert.Equal("DISTRIBUIDORA NORTE SA", factura.txtNombre.Text)
                factura.txtConcepto.SelectedValue = CInt(TiposConceptoFacturaVentaENUM.Productos)
                ' The delivery-control and till searches are answered by the actions above
                ' whenever they open.
                factura.AgregarItemToolStripButton.PerformClick()
                ' Mono leaves a form disabled when the dialog it opened ends by Hide.
                factura.Enabled = True
                factura.cmdGrabar.PerformClick()
                ' Vistos, the list of forms that opened, becomes the failure text here.
                Assert.False(factura.CANCELADO, String.Join(" | ", cajero.Vistos))
            End Using

            Dim cabecera = PointOfSaleTests.Leer("SELECT NOMBRE, CONDICION_IVA, CONDICION_VENTA, TIPO_CONCEPTO_FE, CODIGO_PROVINCIA, IMPORTE_GRAVADO FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @R AND NUMERO1 = 3 AND NUMERO2 = 45")
            Assert.Equal(1, cabecera.Rows.Count)
            Assert.Equal(CInt(TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO), cabecera.Rows(0)("CONDICION_IVA"))
            Assert.Equal(CInt(TiposCondicionVentaENUM.CUENTA_CORRIENTE), cabecera.Rows(0)("CONDICION_VENTA"))
            Assert.Equal(CInt(TiposConceptoFacturaVentaENUM.Productos), cabecera.Rows(0)("TIPO_CONCEPTO_FE"))
            Assert.Equal(CShort(914), cabecera.Rows(0)("CODIGO_PROVINCIA"))
            ' Trace: 3 units × 100 = 300 taxed.
            Assert.Equal(300D, CDec(cabecera.Rows(0)("IMPORTE_GRAVADO")))
        End Using
    End Sub

    <Fact>
    Public Sub La_fecha_de_un_remito_de_talonario_se_escribe_dia_primero()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCF", cajero)
            ' Point of sale 4, matching the "00004" typed below.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 4, 1, 1)")
            ' The manual pad's date as the user writes it: the 25th of November.
            Using numero As New GALBERIX.frmMovimientos_ventas_remitos_grabar_dialogo_numero()
                numero.Show()
                ' Day 25 cannot be a month, so only a day-first reading parses this as the 25th of
                ' November.
                numero.txtFecha.Text = "25/11/" & Date.Today.Year
                numero.txtLetra.Text = "X"
                numero.txtNumero1.Text = "00004"
                numero.txtNumero2.Text = "00000001"
                numero.cmdAceptar.PerformClick()
                ' Lets pending messages run before CANCELADO and the date box are read.
                Application.DoEvents()
                Assert.False(numero.CANCELADO, String.Join(" | ", cajero.Mensajes))
                ' Date.Parse reads in the current culture, es_AR in these runs, so the box must
                ' still hold a day-first date after Accept.
                Assert.Equal(New Date(Date.Today.Year, 11, 25), Date.Parse(numero.txtFecha.Text))
            End Using
        End Using
    End Sub

End Class
