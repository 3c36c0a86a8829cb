' Jobs of the fiscal printer through the program's screens, on a branch database of the SQL Server stand-in
' and the HASAR 2G printer stand-in (stubs/HasarArgentina over ImpresoraFiscalSimulada).
Imports Fenix_Datos_GT
Imports ImpresoraFiscalSimulada
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Xunit
Imports ZenlaNix

<Collection("mDB")>
Public Class FiscalPrinterJobsTests
    Implements IClassFixture(Of AfipServicesFixture)
    Implements IDisposable

    Public Sub New(fixture As AfipServicesFixture)
        Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_" & Guid.NewGuid().ToString("N")))
        ControladorFiscal.ReiniciarTodas()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The station's printer: a HASAR 2G at 127.0.0.1:1602, point of sale 1 of the fiscal form of issue.</summary>
    Private Shared Sub Hasar2G()
        oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = "127.0.0.1"
        oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = 1602
        oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = 9600
        oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = 20
        oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = 40
        oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = 40
        oConfiguracionLocalEmpresa.LONGITUD_PIE = 40
        oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 250
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO, NUMERO_LOCAL, TIPO_FORMA_EMISION_FACTURA) VALUES (@R, 1, 1, 1, 1, 2)")
    End Sub

    ''' <summary>
    ''' A counter station with the HASAR 2G: the cashier as salesperson of SUPERVISOR, till 1, and an item of
    ''' price list 1 at 100 plus VAT 21 %, its master-file fields as the item screen leaves them.
    ''' </summary>
    Private Shared Sub Mostrador(prefijo As String, cajero As PointOfSaleTests.Cajero)
        PointOfSaleTests.Estacion(prefijo, cajero)
        Hasar2G()
        For Each orden In {
            "INSERT INTO TABLA_PERFILES_VENTAS (REGISTRO_CUIT, REGISTRO, DESCRIPCION, TIPO_CONTROL_ENTREGA_FACTURAS) VALUES (@R, 1, 'MOSTRADOR', 1)",
            "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 7, 'CAJERO', 'SUPERVISOR', 1, 1)",
            "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO, TIPO_IMPRESION_TIQUE) VALUES (@R, 'ALF', 'ALFAJOR', 1, 'UN', 2, 0, 0, 0, 0, 0, 1)",
            "INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA GENERAL')",
            "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'ALF', 1, 100)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
    End Sub

    ''' <summary>
    ''' Movimientos > Cierre Z closes the day on the HASAR 2G and stores the closing under the date the
    ''' printer reports; Explorar Cierres Z lists it among today's.
    ''' </summary>
    <Fact>
    Public Sub El_cierre_Z_de_la_impresora_figura_entre_los_de_hoy()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCZ", cajero)
            Hasar2G()
            Using cierre As New GALBERIX.frmMovimientos_cierreZ()
                cierre.Show()
                cierre.CierreZToolStripButton1.PerformClick()
            End Using
            Assert.Equal(1, ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1602").UltimoZ)
            Using explorar As New GALBERIX.frmMovimientos_pv_cierre_z()
                explorar.Show()
                Application.DoEvents()
                Assert.Equal(1, explorar.dg.Rows.Count)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Facturación > Nuevo > TIQUE FACTURA A on the station's fiscal point of sale: the HASAR 2G prints it
    ''' and the invoice is stored under the number the printer closed.
    ''' </summary>
    <Fact>
    Public Sub La_factura_A_fiscal_queda_grabada_con_el_numero_de_la_impresora()
        Using cajero As New PointOfSaleTests.Cajero()
            Mostrador("GTFA", cajero)
            ' A registered customer (VAT registered, current account) and the price list of invoices A.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, CODIGO_LISTA_PRECIOS, TIPO_CUENTA_CORRIENTE) VALUES (@R, 10, 'CLIENTE SA', 1, 1, '30711111111', 'BELGRANO', 'POSADAS', 914, 2, 1, 1)")
            PointOfSaleTests.Ejecutar("UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_FACTURAS_A = 1, CUIT = '20111111112' WHERE REGISTRO = @R")
            GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
            ' The customer's CUIT is checked in the tax authority's register, as the screen asks.
            GALBERIX.oWSPadronA5.URL = AfipServicesFixture.BASE & "/sr-padron/webservices/personaServiceA5"
            GALBERIX.oWSPadronA5.Init()
            oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
            oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM.BLANCOS
            oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = New List(Of ClassComprobante) From {New ClassComprobante With {.tipo = 39, .punto_venta = 1}}
            cajero.Acciones("frmMovimientos_ventas_facturas_A") =
                Sub(f)
                    Dim factura = CType(f, GALBERIX.frmMovimientos_ventas_facturas_A)
                    factura.dg.AllowUserToAddRows = False
                    ' The customer's number typed, then the scanner box takes the focus.
                    factura.txtNumero_cliente.Focus()
                    factura.txtNumero_cliente.Text = "10"
                    factura.txtEscaner.Focus()
                    factura.txtEscaner.Text = "'ALF"
                    PointOfSaleTests.Tecla(factura.txtEscaner, Keys.Enter)
                    factura.cmdImprimirImpresoraFiscal.PerformClick()
                    factura.Close()
                End Sub
            cajero.Acciones("frmMovimientos_tesoreria_cobros_ctacte") = Sub(f) CType(f, GALBERIX.frmMovimientos_tesoreria_cobros_ctacte).cmdAceptar.PerformClick()
            cajero.Acciones("frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion") =
                Sub(d) CType(d, GALBERIX.frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion).ToolStrip1.Items("TIPO_0039").PerformClick()
            Using facturacion As New GALBERIX.frmMovimientos_ventas_facturacion()
                facturacion.Show()
                facturacion.NuevoToolStripButton1.PerformClick()
            End Using
            Dim cerrado = ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1602").UltimoCerrado
            Assert.Equal(1, cerrado.Numero)
            Assert.Equal(cerrado.Numero, oVENTAS_FACTURAS.SELECT_NUMERO2(1, GALBERIX.oMovimientosVentasFacturacion.REGISTRO_NUEVO))
        End Using
    End Sub

    ''' <summary>
    ''' Punto de venta > Ventas consumidor final with a ticket as the station's voucher: F10 prints the
    ''' ticket on the HASAR 2G and the sale is stored under the number the printer closed.
    ''' </summary>
    <Fact>
    Public Sub El_tique_fiscal_queda_grabado_con_el_numero_de_la_impresora()
        Using cajero As New PointOfSaleTests.Cajero()
            Mostrador("GTFT", cajero)
            ' Cash on the till, the ticket's price list and limits.
            For Each orden In {
                "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
                "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
                "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)",
                "UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_TIQUES = 1 WHERE REGISTRO = @R",
                "UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_EFECTIVO = 100000, IMPORTE_MAXIMO_TARJETA = 100000, IMPORTE_MAXIMO_TIQUE = 100000, IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA = 1000000"}
                PointOfSaleTests.Ejecutar(orden)
            Next
            oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE = 1
            oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique
            oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = False
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'ALF"
                    PointOfSaleTests.Tecla(pv.txtEscaner, Keys.Enter)
                    PointOfSaleTests.Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    PointOfSaleTests.Tecla(pago.dg, Keys.Enter)
                    ' Mono leaves the form disabled after the cash dialog (see PointOfSaleTests).
                    pago.Enabled = True
                    PointOfSaleTests.Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    efectivo.txtImporte.Text = "200"
                    PointOfSaleTests.Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            Dim cerrado = ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1602").UltimoCerrado
            Assert.Equal(1, cerrado.Numero)
            Assert.True(oVENTAS_FACTURAS.SELECT_REGISTRO(Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique, 1, cerrado.Numero) > 0)
        End Using
    End Sub

    ''' <summary>
    ''' Remitos > Imprimir of a note R on pre-printed paper whose layout has fixed texts (TEXTO fields) in its header
    ''' and in its footer: the note prints on the station's file printer with its customer and item.
    ''' </summary>
    <Fact>
    Public Sub Un_remito_preimpreso_con_textos_fijos_se_imprime()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTRP", cajero)
            PointOfSaleTests.Ejecutar(
                "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, REGISTRO_PRIMER_EJEMPLAR, NUMERO2, NOMBRE) VALUES (@R, 1, 1, 1, 21, 'ALMACEN DON PEDRO')",
                "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD) VALUES (@R, 1, 1, 1, 'YER', 'YERBA MATE 1 KG', 3)")
            Dim diseno As New GALBERIX.ClassFormatoComprobanteXML With {
                .tipo_documento = "REMITO_R", .pagina_altura = 29.7F, .NombreFuenteEncabezado = "Arial", .TamanoFuenteEncabezado = 9, .altura_encabezado = 8,
                .NombreFuenteDetalle = "Arial", .TamanoFuenteDetalle = 9, .interlineado_detalle = 0.6F, .totales_altura = 5, .NombreFuenteTotales = "Arial", .TamanoFuenteTotales = 9}
            diseno.NodosEncabezadoList.Add(New GALBERIX.ClassNodoTexto("ORIGINAL", 14, 1))
            diseno.NodosEncabezadoList.Add(New GALBERIX.ClassNodoEncabezadoXML("SEÑOR/ES:", "NOCLI", "", 40, "IZQUIERDA", 2, 5, True))
            diseno.NodosDetalleList.Add(New GALBERIX.ClassNodoDetalleXML("DESCRIPCION", "DESCD", "", 25, "IZQUIERDA", 3))
            diseno.NodosTotalesList2.Add(New GALBERIX.ClassNodoTexto("RECIBI CONFORME", 2, 1))
            ' The layout as the explorer reads it back from the company's saved format.
            Dim formato As New GALBERIX.ClassFormatoComprobanteXML With {.CadenaXML = diseno.CodificarXML.OuterXml}
            Dim archivo = IO.Path.Combine(IO.Path.GetDirectoryName(Environment.GetEnvironmentVariable("CUPS_SERVER")), "out", "GT_ARCHIVO.ps")
            IO.File.Delete(archivo)
            ' The default printer as frmMovimientos_ventas_remitos sets it up: the layout's height, in centimetres.
            Dim impresora = Printers.Cast(Of Printer)().First(Function(p) p.DeviceName = New Drawing.Printing.PrinterSettings().PrinterName)
            impresora.Height = Fix(formato.pagina_altura * 567)
            impresora.ScaleMode = 7
            impresora.ScaleHeight = formato.pagina_altura
            cajero.Mensajes.Clear()
            GALBERIX.oMovimientos_ventas_remito_imprimir_preimpreso.Imprimir(impresora, 1, 1, formato)
            Assert.Empty(cajero.Mensajes)
            Dim texto As String = ""
            For intento As Integer = 1 To 50
                If IO.File.Exists(archivo) AndAlso New IO.FileInfo(archivo).Length > 0 Then
                    Using gs As Process = Process.Start(New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -dSAFER -sDEVICE=txtwrite -sOutputFile=- """ & archivo & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                        texto = gs.StandardOutput.ReadToEnd()
                    End Using
                    If texto.Contains("YERBA") Then Exit For
                End If
                Threading.Thread.Sleep(200)
            Next
            Assert.Contains("ALMACEN DON PEDRO", texto)
            Assert.Contains("YERBA MATE 1 KG", texto)
        End Using
    End Sub

End Class
