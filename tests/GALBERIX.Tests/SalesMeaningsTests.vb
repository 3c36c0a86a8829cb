' Sales jobs that rest on one meaning for a value wherever it is set and read, through the
' program's screens on a database made by frmBase_datos_crear, with electronic points of sale
' against the tax authority's stand-in: Facturación's Nuevo opens the invoice of the voucher type
' chosen in its dialog (and none when the dialog is cancelled); a customer saved on the customer
' screen with either kind of current account buys on account on invoices A, B and C; an IIBB
' perception set on the sales-tax screen with its province is charged on an invoice and listed in
' the Agentes IIBB Misiones listing of its month.
Imports System.Windows.Forms
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit

<Collection("mDB")>
Public Class SalesMeaningsTests
    Implements IClassFixture(Of AfipServicesFixture)
    Implements IDisposable

    Private Const FACTURA_ELECTRONICA_A As Short = 24
    Private Const FACTURA_ELECTRONICA_B As Short = 27
    Private Const FACTURA_ELECTRONICA_C As Short = 30
    Private Const PUNTO_VENTA As Integer = 43
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    ''' <summary>
    ''' A central database made by the program's own form, a company with the certificate's CUIT
    ''' and its web services at the stand-in, an electronic point of sale for invoices A, B and C
    ''' with its seller, cash box, price list and one item; then what Main starts.
    ''' </summary>
    Public Sub New(ByVal fixture As AfipServicesFixture)
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-sm-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.Init()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
        cajero.Acciones("frmLogin") = Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
        ' The charge on current account is accepted as the screen offers it.
        cajero.Acciones("frmMovimientos_tesoreria_cobros_ctacte") = Sub(f) CType(f, GALBERIX.frmMovimientos_tesoreria_cobros_ctacte).cmdAceptar.PerformClick()
        Dim nombre = "GTSM" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            crear.txtNumero_local.Value = 0
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado, String.Join(" | ", cajero.Mensajes))
        End Using
        mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "gt", nombre)
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddDays(30)
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                mDB.REGISTRO_CUIT = oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA", TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, AfipServicesFixture.CUIT_EMISOR, "", "", Today, "", "", "", "CALLE FALSA", "123", "", "", "", "", "", "POSADAS", "3300", 914, TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                Using cmd As New SqlClient.SqlCommand("UPDATE TIPOS_WEBSERVICES SET URLWSAAWSDL = @WSAA, URLWSFEV1 = @WSFE, URLWSPADRONA5 = @A5 WHERE TIPO = 1", cn, trs)
                    cmd.Parameters.AddWithValue("@WSAA", AfipServicesFixture.BASE & "/ws/services/LoginCms?WSDL")
                    cmd.Parameters.AddWithValue("@WSFE", AfipServicesFixture.BASE & "/wsfev1/service.asmx")
                    cmd.Parameters.AddWithValue("@A5", AfipServicesFixture.BASE & "/sr-padron/webservices/personaServiceA5")
                    cmd.ExecuteNonQuery()
                End Using
                Dim perfil = oTABLA_PERFILES_VENTA.INSERT(trs, "MOSTRADOR", TiposControlEntregaFacturaVentaENUM.SI, False, False, 0D)
                oTABLA_VENDEDORES.INSERT(trs, 1, "VENDEDOR", "SUPERVISOR", perfil, True)
                oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 0)
                oTABLA_PUNTOS_VENTA.INSERT(trs, PUNTO_VENTA, 14S, TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE, "CALLE FALSA 123", "POSADAS", "", Nothing, "", Integer.MinValue, 1, 0, 1)
                oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA GENERAL", 0)
                oTABLA_ITEMS_VENTA.INSERT(trs, "100", "YERBA MATE 1KG", "", "", "YERBA MATE", "7790000000100", TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                  Integer.MinValue, Short.MinValue, TiposPorcentajeIvaENUM.IVA_21, TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                  TiposItemsVentaENUM._NORMAL, 80D, TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, Today,
                                  0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
                oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 100D, Today, TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                trs.Commit()
            End Using
        End Using
        ZenlaNix.oConfiguracionLocalEmpresa.Init(mDB.REGISTRO_CUIT)
        oTABLA_CUITS.UPDATE_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT, 1)
        oTABLA_CUITS.UPDATE_FE_CERTIFICADO_X509(mDB.REGISTRO_CUIT, AfipServicesFixture.PFX)
        oTABLA_CUITS.UPDATE_FE_PASSWORD_CERTIFICADO_X509(mDB.REGISTRO_CUIT, "prueba")
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS
        ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
        ZenlaNix.oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA = TiposConceptoFacturaVentaENUM.PRODUCTOS
        ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = New List(Of ZenlaNix.ClassComprobante) From {
            New ZenlaNix.ClassComprobante With {.tipo = FACTURA_ELECTRONICA_A, .punto_venta = PUNTO_VENTA},
            New ZenlaNix.ClassComprobante With {.tipo = FACTURA_ELECTRONICA_B, .punto_venta = PUNTO_VENTA},
            New ZenlaNix.ClassComprobante With {.tipo = FACTURA_ELECTRONICA_C, .punto_venta = PUNTO_VENTA}}
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        GALBERIX.oDriverWSAfip.Init()
        GALBERIX.oWSFEV1.Init()
        GALBERIX.oWSPadronA5.Init()
        ' Each voucher's counter where the service's last number is.
        For Each tipo In {FACTURA_ELECTRONICA_A, FACTURA_ELECTRONICA_B, FACTURA_ELECTRONICA_C}
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(trs, PUNTO_VENTA, tipo, GALBERIX.oWSFEV1.FECompUltimoAutorizado(PUNTO_VENTA, oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(tipo)).CbteNro)
                    trs.Commit()
                End Using
            End Using
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A list's item of this value, picked as the user picks it (Mono's combos match SelectedValue only of their column's very type).</summary>
    Private Shared Sub Elegir(ByVal combo As ComboBox, ByVal valor As Integer)
        combo.SelectedIndex = Enumerable.Range(0, combo.Items.Count).First(Function(i) Not IsDBNull(CType(combo.Items(i), DataRowView)(combo.ValueMember)) AndAlso CInt(CType(combo.Items(i), DataRowView)(combo.ValueMember)) = valor)
    End Sub

    ''' <summary>Archivos > Clientes > Nuevo: a customer typed on the screen and saved with this kind of current account.</summary>
    Private Sub ClienteEnPantalla(ByVal numero As Integer, ByVal nombre As String, ByVal condicion_iva As Integer, ByVal tipo_documento As Integer, ByVal documento As String, ByVal cuenta As TiposCuentaCorrienteENUM)
        Using f As New GALBERIX.frmArchivos_clientes_grabar()
            f.Show()
            Application.DoEvents()
            f.txtNumero.Text = numero.ToString()
            f.txtNombre.Text = nombre
            Elegir(f.txtCondicion_iva, condicion_iva)
            Elegir(f.txtTipo_documento, tipo_documento)
            f.txtNumero_documento.Text = documento
            Elegir(f.txtTipo_condicion_iibb, 1)
            Elegir(f.txtCodigo_provincia, 914)
            Elegir(f.txtTipo_condicion_venta, TiposCondicionVentaENUM.CUENTA_CORRIENTE)
            f.txtCalle.Text = "BELGRANO"
            f.txtLocalidad.Text = "POSADAS"
            f.txtCP.Text = "3300"
            f.txtCodigo_lista_precios.Text = "1"
            Elegir(f.txtTipo_cuenta_corriente, cuenta)
            f.cmdGrabar.PerformClick()
            Assert.False(f.CANCELADO, String.Join(" | ", cajero.Mensajes))
        End Using
        Assert.Equal(cuenta, oTABLA_CLIENTES.SELECT_TIPO_CUENTA_CORRIENTE(numero))
    End Sub

    ''' <summary>The invoice screen of this type as oMovimientosVentasFacturacion.Nuevo hands it the electronic point of sale.</summary>
    Private Shared Function Pantalla(ByVal tipo As Short) As Form
        Dim f As Object
        Select Case tipo
            Case FACTURA_ELECTRONICA_A : f = New GALBERIX.frmMovimientos_ventas_facturas_A
            Case FACTURA_ELECTRONICA_B : f = New GALBERIX.frmMovimientos_ventas_facturas_B
            Case Else : f = New GALBERIX.frmMovimientos_ventas_facturas_C
        End Select
        f.PARAMETRO_TIPO_COMPROBANTE = tipo
        f.PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
        f.PARAMETRO_NUMERO_CAJA = 1
        f.PARAMETRO_NUMERO_ALMACEN = Short.MinValue
        f.PARAMETRO_NUMERO_VENDEDOR = 1
        f.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE
        f.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
        f.PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA
        f.PARAMETRO_NUMERO_LOCAL_NC = 0
        f.PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue
        f.PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue
        f.PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
        f.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1
        f.PARAMETRO_NUMERO_ESTABLECIMIENTO = 1
        Return CType(f, Form)
    End Function

    ''' <summary>One item sold on current account to this customer on the invoice screen of this type, with its CAE asked; the registro saved.</summary>
    Private Function VenderEnCuentaCorriente(ByVal tipo As Short, ByVal cliente As Integer, ByVal condicion_iva As Integer) As Integer
        Using f = Pantalla(tipo)
            Dim p As Object = f
            Dim control = Function(nombre As String) f.Controls.Find(nombre, True)(0)
            Dim dg = CType(control("dg"), DataGridView), escaner = control("txtEscaner")
            ' Mono's grid opens its empty new row through the binding source (see ElectronicInvoiceTests).
            dg.AllowUserToAddRows = False
            f.Show()
            Application.DoEvents()
            control("txtNumero_cliente").Focus()
            control("txtNumero_cliente").Text = cliente.ToString()
            escaner.Focus()
            Elegir(CType(control("txtTipo_condicion_iva"), ComboBox), condicion_iva)
            Elegir(CType(control("txtTipo_condicion_venta"), ComboBox), TiposCondicionVentaENUM.CUENTA_CORRIENTE)
            Elegir(CType(control("txtCodigo_provincia"), ComboBox), 914)
            escaner.Text = "'100"
            PointOfSaleTests.Tecla(escaner, Keys.Enter)
            Assert.Equal(1, dg.Rows.Count)
            CType(control("cmdSolicitarCAE"), Button).PerformClick()
            Assert.False(CBool(p.CANCELADO), String.Join(" | ", cajero.Mensajes))
            Return CInt(p.REGISTRO_VENTAS_FACTURAS_GRABADO)
        End Using
    End Function

    <Fact>
    Public Sub Nuevo_abre_la_factura_del_tipo_elegido_y_cancelar_no_abre_ninguna()
        Using f As New GALBERIX.frmMovimientos_ventas_facturacion()
            f.Show()
            Application.DoEvents()
            ' The voucher-type dialog: the button of invoice B; the invoice screen it opens is closed once shown.
            cajero.Acciones("frmMovimientos_ventas_facturas_B") = Sub(b) b.Close()
            cajero.Acciones("frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion") =
                Sub(d) CType(d, GALBERIX.frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion).ToolStrip1.Items("TIPO_" & Format(FACTURA_ELECTRONICA_B, "0000")).PerformClick()
            f.NuevoToolStripButton1.PerformClick()
            Assert.Contains("frmMovimientos_ventas_facturas_B", cajero.Vistos)

            ' Cancelled, no invoice screen opens.
            cajero.Vistos.Clear()
            cajero.Acciones("frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion") =
                Sub(d) CType(d, GALBERIX.frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion).cmdCancelar.PerformClick()
            f.NuevoToolStripButton1.PerformClick()
            Assert.Equal({"frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion"}, cajero.Vistos.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Un_cliente_con_cuenta_corriente_de_cualquier_tipo_compra_en_cuenta_en_facturas_A_B_y_C()
        ClienteEnPantalla(10, "DISTRIBUIDORA NORTE SA", TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO, TiposDocumentoENUM.CUIT, "30711111111", TiposCuentaCorrienteENUM.ILIMITADA)
        ClienteEnPantalla(11, "JUAN PEREZ", TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, TiposDocumentoENUM.DNI, "28111222", TiposCuentaCorrienteENUM.LIMITE)

        For Each venta In {({FACTURA_ELECTRONICA_A, 10S, CShort(TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO)}),
                           ({FACTURA_ELECTRONICA_B, 11S, CShort(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)}),
                           ({FACTURA_ELECTRONICA_C, 10S, CShort(TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO)}),
                           ({FACTURA_ELECTRONICA_C, 11S, CShort(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)})}
            Dim registro = VenderEnCuentaCorriente(venta(0), venta(1), venta(2))
            ' Saved for that customer with nothing paid: the whole total went to its current account.
            Dim factura = PointOfSaleTests.Leer("SELECT NUMERO_CLIENTE, IMPORTE_TOTAL, IMPORTE_CONTADO FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @R AND REGISTRO = @P0", registro)
            Assert.Equal(CInt(venta(1)), CInt(factura.Rows(0)("NUMERO_CLIENTE")))
            Assert.NotEqual(0D, CDec(factura.Rows(0)("IMPORTE_TOTAL")))
            Assert.Equal(0D, CDec(factura.Rows(0)("IMPORTE_CONTADO")))
        Next
        Assert.DoesNotContain(cajero.Mensajes, Function(m) m.Contains("no está habilitada"))
    End Sub

    <Fact>
    Public Sub Una_percepcion_de_IIBB_sin_provincia_no_se_graba()
        ' Archivos > Parámetros > Impuestos de ventas > Nuevo: kind 2 with the list's blank province.
        Using f As New GALBERIX.frmArchivos_parametros_impuestos_ventas_grabar()
            f.Show()
            Application.DoEvents()
            f.txtCodigo.Text = "2"
            f.txtDescripcion.Text = "PERC.IIBB"
            Elegir(f.txtTipo_impuesto, TiposImpuestosENUM.PERCEPCION_IIBB)
            f.txtCodigo_jurisdiccion_iibb.SelectedIndex = Enumerable.Range(0, f.txtCodigo_jurisdiccion_iibb.Items.Count).First(Function(i) IsDBNull(CType(f.txtCodigo_jurisdiccion_iibb.Items(i), DataRowView)("CODIGO")))
            f.txtFormula_base.Text = "NETO"
            f.txtFormula_alicuota.Text = "3"
            f.txtFormula_importe.Text = "BASE * ALIC / 100"
            f.txtFormula_incluir.Text = "SI"
            f.cmdGrabar.PerformClick()
        End Using
        Assert.Equal(0, PointOfSaleTests.Leer("SELECT CODIGO FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @R AND CODIGO = 2").Rows.Count)
    End Sub

    <Fact>
    Public Sub Una_percepcion_de_IIBB_con_su_provincia_se_cobra_y_aparece_en_el_listado_de_agentes_IIBB_Misiones_del_mes()
        ' Archivos > Parámetros > Impuestos de ventas > Nuevo: kind 2 asks for the province, not a municipality.
        Dim misiones As Integer
        Using f As New GALBERIX.frmArchivos_parametros_impuestos_ventas_grabar()
            f.Show()
            Application.DoEvents()
            f.txtCodigo.Text = "1"
            f.txtDescripcion.Text = "PERC.IIBB MISIONES"
            Elegir(f.txtTipo_impuesto, TiposImpuestosENUM.PERCEPCION_IIBB)
            Assert.True(f.txtCodigo_jurisdiccion_iibb.Enabled)
            Assert.False(f.txtJurisdiccion_municipal.Enabled)
            f.txtCodigo_jurisdiccion_iibb.SelectedIndex = Enumerable.Range(0, f.txtCodigo_jurisdiccion_iibb.Items.Count).First(Function(i) CType(f.txtCodigo_jurisdiccion_iibb.Items(i), DataRowView)("NOMBRE").ToString() = "MISIONES")
            misiones = CInt(CType(f.txtCodigo_jurisdiccion_iibb.SelectedItem, DataRowView)("CODIGO"))
            f.txtFormula_base.Text = "NETO"
            f.txtFormula_alicuota.Text = "3"
            f.txtFormula_importe.Text = "BASE * ALIC / 100"
            f.txtFormula_incluir.Text = "SI"
            f.chkIVA_ResponsableInscripto.Checked = True
            f.chkIIBB_Inscripto.Checked = True
            f.cmdGrabar.PerformClick()
        End Using
        Dim impuesto = PointOfSaleTests.Leer("SELECT TIPO_IMPUESTO, TIPO_JURISDICCION_IIBB FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @R AND CODIGO = 1")
        Assert.True(impuesto.Rows.Count = 1, String.Join(" | ", cajero.Mensajes))
        Assert.Equal(2, CInt(impuesto.Rows(0)("TIPO_IMPUESTO")))
        Assert.Equal(misiones, CInt(impuesto.Rows(0)("TIPO_JURISDICCION_IIBB")))

        ' The perception charged on the point of sale this year, as Parámetros > Puntos de venta > Impuestos leaves it.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                oTABLA_PUNTOS_VENTA_IMPUESTOS.INSERT(trs, PUNTO_VENTA, 1S, "01/" & Today.Year, "12/" & Today.Year)
                trs.Commit()
            End Using
        End Using
        ClienteEnPantalla(10, "DISTRIBUIDORA NORTE SA", TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO, TiposDocumentoENUM.CUIT, "30711111111", TiposCuentaCorrienteENUM.ILIMITADA)
        Dim registro = VenderEnCuentaCorriente(FACTURA_ELECTRONICA_A, 10, TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO)
        ' 3% of the 100 net, as the invoice's IIBB perception.
        Dim percepcion = PointOfSaleTests.Leer("SELECT TIPO_IMPUESTO, TIPO_JURISDICCION_IIBB, IMPORTE FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = @R AND REGISTRO = @P0 AND CODIGO = 1", registro)
        Assert.Equal(1, percepcion.Rows.Count)
        Assert.Equal(CInt(TiposImpuestosENUM.PERCEPCION_IIBB), CInt(percepcion.Rows(0)("TIPO_IMPUESTO")))
        Assert.Equal(3D, CDec(percepcion.Rows(0)("IMPORTE")))

        ' Listados > DDJJ - Agentes IIBB Misiones > Percepciones practicadas, for this month.
        Using l As New GALBERIX.frmListados_movimientos_ddjj_iibb_percepciones_practicadas_misiones()
            l.PARAMETRO_PERIODO = Format(Today, "MM/yyyy")
            l.Show()
            Application.DoEvents()
            Assert.Equal(1, l.dg.Rows.Count)
            Assert.Equal("DISTRIBUIDORA NORTE SA", l.dg.Rows(0).DataBoundItem("NOMBRE").ToString())
            Assert.Equal("MISIONES", l.dg.Rows(0).DataBoundItem("NOMBRE_JURISDICCION").ToString())
        End Using
    End Sub

    <Fact>
    Public Sub La_factura_manual_B_lleva_un_solo_renglon_de_impuestos_internos_sobre_el_neto_bonificado_y_ninguno_sin_items()
        ' The item pays a 10% internal tax.
        PointOfSaleTests.Ejecutar("UPDATE TABLA_ITEMS_VENTA SET PORCENTAJE_IMPUESTO_INTERNO = 10 WHERE REGISTRO_CUIT = @R AND CODIGO = '100'")
        Dim perderFoco = Sub(c As Control) GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        ' The item dialog: its code, final price (100 net, 21% IVA, 10% internal tax) and a 20% bonus typed and accepted.
        cajero.Acciones("frmMovimientos_ventas_facturas_items_final") =
            Sub(d)
                Dim i = CType(d, GALBERIX.frmMovimientos_ventas_facturas_items_final)
                i.txtCodigo.Text = "100"
                perderFoco(i.txtCodigo)
                i.ActiveControl = i.txtPrecio_final
                i.txtPrecio_final.Text = "131"
                i.txtPorcentaje_bonificacion.Text = "20"
                i.cmdAceptar.PerformClick()
            End Sub
        Using f As New GALBERIX.frmMovimientos_ventas_facturas_manual_B()
            f.PARAMETRO_TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS
            f.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
            f.Show()
            Application.DoEvents()
            f.opClienteEventual.Checked = True
            Elegir(f.txtTipo_condicion_iva, TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
            f.AgregarItemVentaToolStripButton.PerformClick()
            Assert.Equal(1, f.dg.Rows.Count)
            ' The discount box left twice: the invoice is totalled each time.
            perderFoco(f.txtImporte_descuento)
            perderFoco(f.txtImporte_descuento)
            Dim impuestos = CType(GetType(GALBERIX.frmMovimientos_ventas_facturas_manual_B).GetField("dsVENTAS_FACTURAS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), DataSetVENTAS_FACTURAS).VENTAS_FACTURAS_IMPUESTOS
            ' One row, 10% of the 80 net left after the bonus.
            Assert.Equal(1, impuestos.Select("TIPO_IMPUESTO = 4").Length)
            Assert.Equal(8D, CDec(impuestos.Select("TIPO_IMPUESTO = 4")(0)("IMPORTE")))
            ' With the item taken out there is no internal tax left to carry.
            f.dg.CurrentCell = f.dg.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
            f.QuitarToolStripButton1.PerformClick()
            Assert.Equal(0, f.dg.Rows.Count)
            Assert.Equal(0, impuestos.Select("TIPO_IMPUESTO = 4").Length)
        End Using
    End Sub

    <Fact>
    Public Sub La_diferencia_de_precios_sin_cliente_en_la_factura_B_avisa_y_no_busca_facturas()
        ' An internal voucher 1001 on invoice B shows the price-difference button; the customer box is left empty.
        Using f = CType(Pantalla(FACTURA_ELECTRONICA_B), GALBERIX.frmMovimientos_ventas_facturas_B)
            f.PARAMETRO_TIPO_COMPROBANTE = 1001
            f.Show()
            Application.DoEvents()
            Assert.Equal("", f.txtNumero_cliente.Text)
            f.ImputarFacturaConDiferenciasToolStripButton1.PerformClick()
        End Using
        Assert.Contains(cajero.Mensajes, Function(m) m.Contains("Factura por cambios de precio"))
        Assert.DoesNotContain("frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas", cajero.Vistos)
    End Sub

End Class
