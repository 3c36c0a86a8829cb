' Tests that drive the invoice A and B screens as a cashier would. The constructor seeds, in one
' transaction, a sales profile, a seller, a till, a business unit, point of sale 9, a price list,
' item 100 at 100 and customer 10 with a 10 % discount, then sets the local settings the screens
' read. PantallaFacturaB and Cliente_y_item build a B screen and fill in its customer and item,
' while the A tests build their screen inline. One test holds the 1001 counter of point of sale 9
' in another connection's open transaction while the screen saves. Another edits the final total
' of a grid line on an invoice A loaded from an order.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' Sales invoices A and B entered on their screens, on a station made by PointOfSaleTests.Estacion:
' a registered customer's discount on a new invoice A or B, the number of an internal voucher 1001 saved
' while another save at the same point of sale is under way, and a final total typed on a line of a
' DN item listed at zero on invoice A.
<Collection("mDB")>
Public Class SalesFindsTests
    Implements IDisposable

    ''' <summary>
    ''' Point of sale 9 is the one both screens open at, the PUNTO_VENTA_OTROS setting, and the row
    ''' whose 1001 counter the concurrency test changes.
    ''' </summary>
    Private Const PUNTO_VENTA As Integer = 9
    ''' <summary>
    ''' The cashier answers the screens' dialogs, and its Mensajes supply the concurrency test's
    ''' failure text.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    ''' <summary>
    ''' The station with a counter seller for SUPERVISOR, the till, the point of sale of "other"
    ''' vouchers, item 100 at 100 on price list 1 and customer 10, a final consumer with an
    ''' unlimited current account and a 10 % discount. The station prints no voucher X.
    ''' </summary>
    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSF", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Every setup row goes in under one transaction; if any INSERT throws, the transaction is
        ' disposed uncommitted and all the rows roll back.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The profile's register is passed on to the seller below.
                Dim perfil = oTABLA_PERFILES_VENTA.INSERT(trs, "MOSTRADOR", TiposControlEntregaFacturaVentaENUM.SI, False, False, 0D)
                oTABLA_VENDEDORES.INSERT(trs, 1, "VENDEDOR", "SUPERVISOR", perfil, True)
                oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 0)
                oTABLA_UNIDADES_NEGOCIO.INSERT(trs, 1, "COMERCIO")
                ' Point of sale 9 issues manual non-fiscal invoices, matching the
                ' PARAMETRO_TIPO_FORMA_EMISION the B screen receives.
                oTABLA_PUNTOS_VENTA.INSERT(trs, PUNTO_VENTA, 14S, TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal, "CALLE", "POSADAS", "", Nothing, "", Integer.MinValue, 1, 1, 1)
                oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA GENERAL", 0)
                oTABLA_ITEMS_VENTA.INSERT(trs, "100", "YERBA MATE 1KG", "", "", "YERBA MATE", "7790000000100", TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                          Integer.MinValue, Short.MinValue, TiposPorcentajeIvaENUM.IVA_21, TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                          TiposItemsVentaENUM._NORMAL, 80D, TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, Today,
                                          0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
                ' Item 100 costs 100 on list 1, the list every screen here is given.
                oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 100D, Today, TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                ' The 10D is the customer's 10 % discount that the discount tests expect to see on
                ' the screen.
                oTABLA_CLIENTES.INSERT(trs, 10, "JUAN PEREZ", TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, 1, TiposDocumentoENUM.DNI, "28111222", "", "BELGRANO", "55", "", "", "POSADAS", "3300", 14, "",
                                       TiposCondicionVentaENUM.CUENTA_CORRIENTE, "", "", "", 1, 10D, 0D, False, TiposCuentaCorrienteENUM.ILIMITADA, 0D, "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        ' Establishment 1 is the one the screens receive as PARAMETRO_NUMERO_ESTABLECIMIENTO.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ESTABLECIMIENTOS (NUMERO, DESCRIPCION) VALUES (1, 'CASA CENTRAL')")
        oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS
        oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
        oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = PUNTO_VENTA
        oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
        oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA = TiposConceptoFacturaVentaENUM.PRODUCTOS
        oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X = 0
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        ' The charge on current account is accepted as the screen offers it.
        cajero.Acciones("frmMovimientos_tesoreria_cobros_ctacte") = Sub(f) CType(f, GALBERIX.frmMovimientos_tesoreria_cobros_ctacte).cmdAceptar.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The invoice B screen of this type as oMovimientosVentasFacturacion.Nuevo hands it: no quote, no order, no credit note.</summary>
    Private Shared Function PantallaFacturaB(tipo As TiposComprobanteENUM) As GALBERIX.frmMovimientos_ventas_facturas_B
        ' Only the voucher type varies; the other parameters match the constructor's setup: till
        ' 1, seller 1, list 1, unit 1, establishment 1 and point of sale 9.
        Dim f As New GALBERIX.frmMovimientos_ventas_facturas_B With {
            .PARAMETRO_TIPO_COMPROBANTE = tipo,
            .PARAMETRO_PUNTO_VENTA = PUNTO_VENTA,
            .PARAMETRO_NUMERO_CAJA = 1,
            .PARAMETRO_NUMERO_ALMACEN = Short.MinValue,
            .PARAMETRO_NUMERO_VENDEDOR = 1,
            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal,
            .PARAMETRO_CODIGO_LISTA_PRECIOS = 1,
            .PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA,
            .PARAMETRO_NUMERO_LOCAL_NC = 0,
            .PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue,
            .PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue,
            .PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue,
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1,
            .PARAMETRO_NUMERO_ESTABLECIMIENTO = 1}
        ' Mono's grid opens its empty new row through the binding source (see ElectronicInvoiceTests).
        f.dg.AllowUserToAddRows = False
        Return f
    End Function

    ''' <summary>Customer 10 typed in its box, then item 100 read into the scanner box.</summary>
    Private Shared Sub Cliente_y_item(f As GALBERIX.frmMovimientos_ventas_facturas_B)
        ' The screen is shown and its pending events are run before any box is filled in.
        f.Show()
        Application.DoEvents()
        ' The customer box is focused, filled, then left for the scanner box; the name check below
        ' shows that leaving it has loaded customer 10.
        f.txtNumero_cliente.Focus()
        f.txtNumero_cliente.Text = "10"
        f.txtEscaner.Focus()
        Assert.Equal("JUAN PEREZ", f.txtNombre.Text)
        f.txtEscaner.Text = "'100"
        ' Enter in the scanner box adds the item as the grid's single row.
        PointOfSaleTests.Tecla(f.txtEscaner, Keys.Enter)
        Assert.Equal(1, f.dg.Rows.Count)
    End Sub

    <Fact>
    Public Sub El_descuento_del_cliente_registrado_va_al_porcentaje_de_descuento_de_la_factura_B()
        Using f = PantallaFacturaB(TiposComprobanteENUM.FACTURA_B)
            Cliente_y_item(f)
            ' The customer's 10 % lands in the invoice's discount percentage, formatted the way
            ' the screen shows it.
            Assert.Equal(Format(10D, "###,###,##0.00"), f.txtPorcentaje_descuento.Text)
            ' 10 % of the 121 that the item comes to with its VAT.
            Assert.Equal(Format(12.1D, "###,###,##0.00"), f.txtImporte_descuento.Text)
        End Using
    End Sub

    <Fact>
    Public Sub El_descuento_del_cliente_registrado_va_al_porcentaje_de_descuento_de_la_factura_A()
        ' The A screen is built inline with the same parameters as PantallaFacturaB, except that
        ' the type is FACTURA_A cast to Short.
        Using f As New GALBERIX.frmMovimientos_ventas_facturas_A With {
            .PARAMETRO_TIPO_COMPROBANTE = CShort(TiposComprobanteENUM.FACTURA_A),
            .PARAMETRO_PUNTO_VENTA = PUNTO_VENTA,
            .PARAMETRO_NUMERO_CAJA = 1,
            .PARAMETRO_NUMERO_ALMACEN = Short.MinValue,
            .PARAMETRO_NUMERO_VENDEDOR = 1,
            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal,
            .PARAMETRO_CODIGO_LISTA_PRECIOS = 1,
            .PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA,
            .PARAMETRO_NUMERO_LOCAL_NC = 0,
            .PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue,
            .PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue,
            .PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue,
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1,
            .PARAMETRO_NUMERO_ESTABLECIMIENTO = 1}
            f.dg.AllowUserToAddRows = False
            f.Show()
            Application.DoEvents()
            f.txtNumero_cliente.Focus()
            f.txtNumero_cliente.Text = "10"
            f.txtEscaner.Focus()
            Assert.Equal("JUAN PEREZ", f.txtNombre.Text)
            ' Only the percentage is checked; no item is added on this screen.
            Assert.Equal(Format(10D, "###,###,##0.00"), f.txtPorcentaje_descuento.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Un_comprobante_1001_grabado_mientras_otro_toma_numero_en_el_mismo_punto_de_venta_lleva_el_siguiente()
        ' The 1001 counter of point of sale 9 starts at 5 before anything saves.
        PointOfSaleTests.Ejecutar("UPDATE TABLA_PUNTOS_VENTA SET CONTADOR_FACTURAS_1001 = 5 WHERE REGISTRO_CUIT = @R AND NUMERO = " & PUNTO_VENTA)
        Using f = PantallaFacturaB(TiposComprobanteENUM.COMPROBANTE_1001)
            Cliente_y_item(f)
            ' Another station's save at the same point of sale has taken number 6 and commits a moment later.
            Using otra As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                otra.Open()
                ' The transaction is not wrapped in a Using, so it stays open: its update to 6
                ' holds the point-of-sale row until the task commits it.
                Dim trs = otra.BeginTransaction()
                Using cmd As New SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET CONTADOR_FACTURAS_1001 = 6 WHERE REGISTRO_CUIT = @R AND NUMERO = " & PUNTO_VENTA, otra, trs)
                    cmd.Parameters.AddWithValue("@R", mDB.REGISTRO_CUIT)
                    cmd.ExecuteNonQuery()
                End Using
                ' After 3000 ms, the other transaction commits on a pool thread while the click
                ' below runs on this one.
                Dim confirma = Threading.Tasks.Task.Run(Sub()
                                                            Threading.Thread.Sleep(3000)
                                                            trs.Commit()
                                                        End Sub)
                ' The save runs while the row is held; the asserts expect it to take its number
                ' only after the commit, when the counter reads 6.
                f.cmdGrabarTipo1001.PerformClick()
                ' Waits for the commit, rethrowing any error from it, before the connection is
                ' disposed.
                confirma.Wait()
            End Using
            Assert.False(f.CANCELADO, String.Join(" | ", cajero.Mensajes))
            ' The other station committed 6, so the saved voucher's number and the counter are
            ' both expected to be 7.
            Assert.Equal(7, oVENTAS_FACTURAS.SELECT_NUMERO2(mDB.P_NUMERO_LOCAL, f.REGISTRO_VENTAS_FACTURAS_GRABADO))
            Assert.Equal(7, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(PUNTO_VENTA, 1001))
        End Using
    End Sub

    <Fact>
    Public Sub Un_total_final_tipeado_en_un_renglon_DN_de_precio_cero_lo_toma_como_precio_de_una_unidad()
        ' Order 1 of today for 2 kilos of cheese printed as a DN item and listed at 0; invoice A with final prices editable.
        For Each orden In {"INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_VENTA, ACTIVO, TIPO_IMPRESION_TIQUE) VALUES (@R, 'QUE', 'QUESO', 7, 'KG', 2, 0, 0, 0, 0, 1, 1, " & CInt(TiposImpresionTiqueItemVentaENUM.DN) & ")",
                           "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'QUE', 1, 0)",
                           "INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, PORCENTAJE_DESCUENTO, IMPORTE_TOTAL, ANULADO) " &
                           "VALUES (@R, 1, 1, '" & Format(Date.Today, "yyyyMMdd") & "', 9, 1, 'CLIENTE SA', 1, '30711111111', 1, 'BELGRANO', 'POSADAS', 914, 1, 0, 0, 0)",
                           "INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_ITEM_STOCK, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) " &
                           "VALUES (@R, 1, 1, 1, 'QUE', 'QUESO', 7, 'KG', '', 2, 0, 0)"}
            ' Seeds item QUE at 0 on list 1, printed as DN with a KG unit, then order 1 of today
            ' for 2 of it. The statements run in order, so the order line finds both its item and
            ' its order.
            PointOfSaleTests.Ejecutar(orden)
        Next
        oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_A = TiposPrecioManualVentaENUM.PrecioFinal
        ' The screen opens on order 1 at point of sale 1 with a fiscal controller, so the grid
        ' starts with the order's cheese line.
        Using f As New GALBERIX.frmMovimientos_ventas_facturas_A With {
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
            .PARAMETRO_REGISTRO_PEDIDO = 1,
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1,
            .PARAMETRO_NUMERO_ESTABLECIMIENTO = 1}
            f.dg.AllowUserToAddRows = False
            f.Show()
            Application.DoEvents()
            ' As in InvoiceEntryColumnsTests: the screen's CellValueChanged handler would call itself without end under Mono.
            RemoveHandler f.dg.CellValueChanged, CType([Delegate].CreateDelegate(GetType(DataGridViewCellEventHandler), f, "dg_CellValueChanged"), DataGridViewCellEventHandler)
            Dim fila = f.dg.Rows(0)
            ' To edit the line's final total, the cell is made current, put in edit mode and its
            ' editor given 250.
            f.dg.CurrentCell = fila.Cells(f.dgcImporte_total_final.Index)
            f.dg.BeginEdit(True)
            f.dg.EditingControl.Text = "250"
            ' Moving to the code cell ends the edit and commits 250 to the row.
            f.dg.CurrentCell = fila.Cells(f.dgcCodigo.Index)
            ' The typed total becomes the price of one unit: the order's quantity of 2 drops to 1,
            ' and the final price becomes 250, that is 1 × 250.
            Assert.Equal(1D, CDec(fila.Cells(f.dgcCantidad.Index).Value))
            Assert.Equal(250D, CDec(fila.Cells(f.dgcPrecio_final.Index).Value))
        End Using
    End Sub

End Class
