' Each test drives real dialogs, and PointOfSaleTests.Cajero answers them. A test registers a
' handler in cajero.Acciones under the dialog's form name; the handler reads grid cells into local
' variables and then closes or hides the dialog, and the assertions run only after the triggering
' click has returned. Factura builds the invoice that the list-based tests open through
' Desde_facturacion. Factura_A_nueva and Factura_A_del_pedido build an unsaved invoice A screen
' for the tests that type into one. Rows are inserted straight into the database through
' PointOfSaleTests, on local number 1 of the station that Estacion prepares.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' The columns that the dialogs opened from Movimientos > Ventas > Facturación on a sales invoice
' show from their data: each test enters an invoice on a database created by frmBase_datos_crear,
' chooses it in the invoice list and opens the dialog from its menu, as a user would.
<Collection("mDB")>
Public Class InvoiceEntryColumnsTests
    Implements IClassFixture(Of AfipServicesFixture)
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new class instance for each test, so each test gets its own Cajero and
    ''' handlers. Dispose releases it.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New(fixture As AfipServicesFixture)
        ' This is set before Estacion prepares the station, and every row inserted below uses
        ' NUMERO_LOCAL 1.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTIEC", cajero)
        ' It is assigned after Estacion, so this value overrides whatever the station setup left.
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' The logs are cleared so that assertions see only messages and forms from the test
        ' itself, not from setup.
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' The license expiry is returned to Date.MinValue after each test.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' Invoice A 3-11 of today to customer 10, delivered with delivery notes, with one line of 2
    ''' sodas (GAS, activity 471); returns its REGISTRO.
    ''' </summary>
    Private Shared Function Factura() As Integer
        Dim registro As Integer
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' INSERT returns the invoice's REGISTRO. The item row below is built by concatenating
            ' that number into its SQL.
            registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(TiposComprobanteENUM.FacturaA), "A", 3, 11, 11, 10, 1, 80, "20123456786", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 14, "",
                                               1, 1, importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, tipo_control_entrega:=TiposControlEntregaFacturaVentaENUM.ConRemito,
                                               tipo_moneda:=CInt(TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test")
            trs.Commit()
        End Using
        ' The item catalog row and activity 471 must exist for the line to refer to them. The
        ' line's 2 units have 0 delivered and 0 cancelled, leaving both units open for
        ' cancellation.
        For Each orden In {"INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, ITEM_VENTA, ACTIVO) VALUES (@R, 'GAS', 'GASEOSA', 7, 'UN', 2, 1, 1)",
                           "INSERT INTO TABLA_ACTIVIDADES (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, '471', 'VENTA DE BEBIDAS')",
                           "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CANTIDAD, PRECIO_NETO, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, " &
                           "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, CODIGO_ACTIVIDAD, CANTIDAD_REMITIDO, CANTIDAD_ANULADO) VALUES (@R, 1, " & registro & ", 1, 'GAS', 'GASEOSA', 7, 'UN', 2, 50, 2, 21, 100, 21, 121, '471', 0, 0)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        Return registro
    End Function

    ''' <summary>Opens the invoice list, chooses its only invoice and clicks the menu item given.</summary>
    Private Shared Sub Desde_facturacion(elegir As Func(Of GALBERIX.frmMovimientos_ventas_facturacion, ToolStripItem))
        Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
            frm.Show()
            ' Selecting row 0 picks the only invoice; Rows(0) throws if the list is empty. The
            ' click returns once the dialog it opened has been dealt with by its handler.
            frm.dg.CurrentCell = frm.dg.Rows(0).Cells(frm.dgcRegistro.Index)
            elegir(frm).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub Detalle_de_factura_muestra_la_actividad_de_cada_renglon()
        Factura()
        Dim actividades As String() = Nothing
        ' The handler reads the activity column before closing, and the assertion checks it after
        ' the click returns.
        cajero.Acciones("frmMovimientos_ventas_facturacion_ver_detalle_factura") =
            Sub(f)
                Dim detalle = CType(f, GALBERIX.frmMovimientos_ventas_facturacion_ver_detalle_factura)
                actividades = PointOfSaleTests.Celdas(detalle.dg, detalle.Column17)
                f.Close()
            End Sub
        Desde_facturacion(Function(frm) frm.ConsultaDetalleDeFacturaToolStripMenuItem)
        ' There is one line, so one activity: the description stored under code 471.
        Assert.Equal({"VENTA DE BEBIDAS"}, actividades)
    End Sub

    <Fact>
    Public Sub Anular_facturas_sin_remitir_lista_los_renglones_y_anula_la_cantidad_del_elegido()
        Dim registro = Factura()
        Dim descripciones As String() = Nothing
        ' The quantity dialog cancels 1 of the line's 2 units.
        cajero.Acciones("frmMovimientos_ventas_facturas_anular_cantidad_dato") =
            Sub(f)
                Dim dato = CType(f, GALBERIX.frmMovimientos_ventas_facturas_anular_cantidad_dato)
                dato.txtCantidad.Text = "1"
                dato.cmdAceptar.PerformClick()
                ' a quantity refused leaves it open
                If dato.Visible Then dato.Close()
            End Sub
        ' The cancel-list handler captures the description column and then the unit column. It
        ' then opens the quantity dialog on the first row through ModificarToolStripButton.
        cajero.Acciones("frmMovimientos_ventas_facturas_anular_cantidad") =
            Sub(f)
                Dim anular = CType(f, GALBERIX.frmMovimientos_ventas_facturas_anular_cantidad)
                descripciones = PointOfSaleTests.Celdas(anular.dg1, anular.dgcDescripcion).Concat(PointOfSaleTests.Celdas(anular.dg1, anular.dgcDescripcion_tipo_unidad_medida)).ToArray()
                anular.dg1.CurrentCell = anular.dg1.Rows(0).Cells(anular.dgcDescripcion.Index)
                anular.ModificarToolStripButton.PerformClick()
                ' Mono's Close doesn't end this modal loop once the quantity's dialog hid itself in it
                f.Hide()
            End Sub
        Desde_facturacion(Function(frm) frm.AnularFacturasSinRemitirToolStripMenuItem)
        Assert.Equal({"GASEOSA", "UN"}, descripciones)
        ' CANTIDAD_ANULADO goes from 0 to 1, while the line still sells 2.
        Assert.Equal(1D, CDec(PointOfSaleTests.Leer("SELECT CANTIDAD_ANULADO FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @R AND REGISTRO = @P0", registro).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Imputacion_de_remitos_muestra_el_remito_de_cada_renglon_con_su_letra()
        Dim registro = Factura()
        ' delivery note R 3-5 of yesterday, whose line 1 the invoice's line 1 invoices
        For Each orden In {"INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 1, 1, '" & Date.Today.AddDays(-1).ToString("yyyyMMdd") & "', 'R', 3, 5, 10, 1, 0)",
                           "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_FACTURADO, CANTIDAD_RECHAZADO) VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 'UN', 2, 2, 0)",
                           "INSERT INTO VENTAS_FACTURAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO, CANTIDAD) VALUES (@R, 1, " & registro & ", 1, 1, 1, 1, 2)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        ' the delivery notes are read from the central database, which for this station is its own
        oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
        Dim renglones As String() = Nothing
        Dim remitos As String() = Nothing
        cajero.Acciones("frmMovimientos_ventas_facturas_imputacion_remitos") =
            Sub(f)
                Dim imputacion = CType(f, GALBERIX.frmMovimientos_ventas_facturas_imputacion_remitos)
                renglones = PointOfSaleTests.Celdas(imputacion.dg1, imputacion.dgcCodigo).Concat(PointOfSaleTests.Celdas(imputacion.dg1, imputacion.dgcDescripcion)).ToArray()
                remitos = PointOfSaleTests.Celdas(imputacion.dg2, imputacion.Column4).Concat(PointOfSaleTests.Celdas(imputacion.dg2, imputacion.dgcNumero2)).ToArray()
                f.Close()
            End Sub
        Desde_facturacion(Function(frm) frm.ImputacionRemitosToolStripMenuItem)
        ' No message may appear, so the delivery note was found.
        Assert.Empty(cajero.Mensajes)
        Assert.Equal({"GAS", "GASEOSA"}, renglones)
        ' The second grid shows the note's letter and its number padded to eight digits: 5 becomes
        ' "00000005".
        Assert.Equal({"R", "00000005"}, remitos)
    End Sub

    ''' <summary>Invoice A as Facturación > Nuevo opens it: no quote, no order, no credit note.</summary>
    Private Shared Function Factura_A_nueva() As GALBERIX.frmMovimientos_ventas_facturas_A
        Dim f As New GALBERIX.frmMovimientos_ventas_facturas_A With {
            .PARAMETRO_TIPO_COMPROBANTE = CShort(TiposComprobanteENUM.FacturaA),
            .PARAMETRO_PUNTO_VENTA = 1,
            .PARAMETRO_NUMERO_CAJA = 1,
            .PARAMETRO_NUMERO_ALMACEN = Short.MinValue,
            .PARAMETRO_NUMERO_VENDEDOR = 1,
            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.CONTROLADOR_FISCAL,
            .PARAMETRO_CODIGO_LISTA_PRECIOS = 1,
            .PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA,
            .PARAMETRO_NUMERO_LOCAL_NC = 0,
            .PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue,
            .PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue,
            .PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue,
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1,
            .PARAMETRO_NUMERO_ESTABLECIMIENTO = 1}
        ' With the new-row placeholder turned off, Rows and Celdas see only real lines, so Rows(0)
        ' is the first entered line.
        f.dg.AllowUserToAddRows = False
        Return f
    End Function

    <Fact>
    Public Sub Facturar_diferencias_de_precio_sin_cliente_avisa_en_vez_de_fallar()
        Using f = Factura_A_nueva()
            f.Show()
            Application.DoEvents()
            ' No customer is chosen before the price-difference button is clicked.
            f.ImputarFacturaConDiferenciasToolStripButton1.PerformClick()
        End Using
        Assert.Contains(cajero.Mensajes, Function(m) m.Contains("Factura por cambios de precio"))
        ' The invoice-selection dialog must never have opened, because the screen stopped at the
        ' warning.
        Assert.DoesNotContain("frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas", cajero.Vistos)
    End Sub

    <Fact>
    Public Sub Un_renglon_cuyo_codigo_se_cambia_en_el_dialogo_lleva_los_impuestos_internos_del_codigo_final()
        ' Soda without internal taxes and wine with 8 %, both on price list 1; the simple line dialog.
        For Each orden In {"INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA GENERAL')",
                           "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_VENTA, ACTIVO) VALUES (@R, 'GAS', 'GASEOSA', 7, 'UN', 2, 0, 0, 0, 0, 1, 1)",
                           "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_VENTA, ACTIVO) VALUES (@R, 'VIN', 'VINO', 7, 'UN', 2, 8, 0, 0, 0, 1, 1)",
                           "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'GAS', 1, 100)",
                           "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'VIN', 1, 200)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        ' SIMPLE makes the line entry open the simple line dialog handled below.
        oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = TiposPrecioManualVentaENUM.SIMPLE
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        ' The soda is searched, then its code is changed to the wine's in the line dialog.
        cajero.Acciones("frmBuscar_items_venta_con_precio") =
            Sub(f)
                Dim buscar = CType(f, GALBERIX.frmBuscar_items_venta_con_precio)
                ' Single throws unless exactly one row has code GAS.
                buscar.dg.CurrentCell = buscar.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(buscar.dgcCodigo.Index).Value.ToString() = "GAS").Cells(buscar.dgcCodigo.Index)
                buscar.cmdAceptar.PerformClick()
            End Sub
        cajero.Acciones("frmMovimientos_ventas_facturas_items_base") =
            Sub(f)
                Dim renglon = CType(f, GALBERIX.frmMovimientos_ventas_facturas_items_base)
                ' Each field gets focus before it is typed into, so moving to the quantity leaves
                ' the code field as a user's Tab would.
                renglon.txtCodigo.Focus()
                renglon.txtCodigo.Text = "VIN"
                renglon.txtCantidad.Focus()
                renglon.txtCantidad.Text = "1"
                renglon.cmdAceptar.PerformClick()
            End Sub
        Using f = Factura_A_nueva()
            f.Show()
            Application.DoEvents()
            ' An occasional customer lets lines be added without choosing a customer.
            f.opCliente_eventual.Checked = True
            f.BuscarItemVentaToolStripButton1.PerformClick()
            Assert.Equal({"VIN"}, PointOfSaleTests.Celdas(f.dg, f.dgcCodigo))
            ' The line must carry the wine's 8 % internal tax, not the 0 that the soda it was
            ' searched as had.
            Assert.Equal(8D, CDec(f.dg.Rows(0).Cells(f.dgcPorcentaje_impuesto_interno.Index).Value))
        End Using
    End Sub

    ''' <summary>
    ''' Order 1 of today by an occasional VAT-registered customer for this quantity of cheese (QUE, by
    ''' the kilo), listed on price list 1 at this price; the invoice A screen opened to invoice it.
    ''' </summary>
    Private Shared Function Factura_A_del_pedido(cantidad As String, precio As String) As GALBERIX.frmMovimientos_ventas_facturas_A
        ' cantidad and precio are pasted into the SQL as literals, so fractions take a dot, as in
        ' "2.5". The order row gets REGISTRO 1.
        For Each orden In {"INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA GENERAL')",
                           "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_VENTA, ACTIVO) VALUES (@R, 'QUE', 'QUESO', 7, 'KG', 2, 0, 0, 0, 0, 1, 1)",
                           "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'QUE', 1, " & precio & ")",
                           "INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, PORCENTAJE_DESCUENTO, IMPORTE_TOTAL, ANULADO) " &
                           "VALUES (@R, 1, 1, '" & Format(Date.Today, "yyyyMMdd") & "', 9, 1, 'CLIENTE SA', 1, '30711111111', 1, 'BELGRANO', 'POSADAS', 914, 1, 0, 0, 0)",
                           "INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_ITEM_STOCK, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) " &
                           "VALUES (@R, 1, 1, 1, 'QUE', 'QUESO', 7, 'KG', '', " & cantidad & ", 0, 0)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        Dim f = Factura_A_nueva()
        ' This points the screen at the order just inserted with REGISTRO 1, so it opens with that
        ' order's lines.
        f.PARAMETRO_REGISTRO_PEDIDO = 1
        Return f
    End Function

    <Fact>
    Public Sub Factura_de_un_pedido_por_peso_lleva_la_cantidad_fraccionaria_del_pedido()
        Using f = Factura_A_del_pedido("2.5", "100")
            f.Show()
            Application.DoEvents()
            ' A single line with 2.5, not a whole number.
            Assert.Equal({2.5D}, f.dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDec(r.Cells(f.dgcCantidad.Index).Value)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Un_total_neto_tipeado_en_un_renglon_de_precio_cero_lo_toma_como_precio_de_una_unidad()
        ' The order's cheese is listed at 0; with net and final prices both editable, a net total of 250 is typed.
        oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = TiposPrecioManualVentaENUM.PrecioPrincipMasFinal
        ' Before typing, the line is 2 × 0. Afterwards it must read 1 unit at a net price of 250,
        ' because the typed total becomes the price of one unit.
        Using f = Factura_A_del_pedido("2", "0")
            f.Show()
            Application.DoEvents()
            ' Mono raises CellValueChanged for every value set on a bound cell, and the screen's handler sets
            ' again the value it reads there: it would call itself without end, so it is left out.
            RemoveHandler f.dg.CellValueChanged, CType([Delegate].CreateDelegate(GetType(DataGridViewCellEventHandler), f, "dg_CellValueChanged"), DataGridViewCellEventHandler)
            Dim fila = f.dg.Rows(0)
            f.dg.CurrentCell = fila.Cells(f.dgcImporte_total_neto.Index)
            f.dg.BeginEdit(True)
            ' Setting the editing control's text and then moving CurrentCell to the code column
            ' commits the typed 250 as a user's edit would.
            f.dg.EditingControl.Text = "250"
            f.dg.CurrentCell = fila.Cells(f.dgcCodigo.Index)
            Assert.Equal(1D, CDec(fila.Cells(f.dgcCantidad.Index).Value))
            Assert.Equal(250D, CDec(fila.Cells(f.dgcPrecio_neto.Index).Value))
        End Using
    End Sub

    <Fact>
    Public Sub Factura_de_credito_C_sin_comprobantes_asociados_avisa_en_vez_de_fallar()
        ' The company's CUIT and CBU; the customer's CUIT is checked in the tax authority's register when asked.
        PointOfSaleTests.Ejecutar("UPDATE TABLA_CUITS SET CUIT = '20111111112', NUMERO_CBU = '0110599520000001234567' WHERE REGISTRO = @R")
        GALBERIX.oWSPadronA5.URL = AfipServicesFixture.BASE & "/sr-padron/webservices/personaServiceA5"
        ' Init runs after URL is set, so the customer register is queried at the fixture's
        ' address.
        GALBERIX.oWSPadronA5.Init()
        Using f = Factura_A_del_pedido("2", "100")
            ' The voucher type is switched before Show, so the screen opens as this credit invoice
            ' while still loading the order.
            f.PARAMETRO_TIPO_COMPROBANTE = CShort(TiposComprobanteENUM.FACTURA_CREDITO_VENTA_CREDITO_FISCAL_C)
            f.Show()
            Application.DoEvents()
            f.cmdImprimirImpresoraFiscal.PerformClick()
        End Using
        ' The validation message must appear instead of an exception escaping the click.
        Assert.Contains(cajero.Mensajes, Function(m) m.Contains("Validación de datos en emisión de Facturas A."))
    End Sub

End Class
