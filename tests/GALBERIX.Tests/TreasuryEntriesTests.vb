Imports System.Reflection
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix
Imports GALBERIX.Tests.PointOfSaleTests

' Money that moves through the screens leaves its treasury entry: a payment order paid in cash,
' the queued ticket's payments, a cash box added on its screen and closed, a payment means that a
' local may not edit, and the price terminal.
' Each test starts on a new database of the SQL Server stand-in (PointOfSaleTests.Estacion) and
' drives the screens as a user would; Cajero answers the modal dialogs.
<Collection("mDB")>
Public Class TreasuryEntriesTests
    Implements IDisposable

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A till with cash (code 1) and a debit card (code 2) for collections and payments.</summary>
    Private Shared Sub Caja()
        For Each orden In {
            "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 2, 'TARJETAS', 1, 1, 1)",
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 2, 'DEBITO', 2, 1, 0, 2, 1, 'DEBITO', 0)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 2)",
            "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)"}
            Ejecutar(orden)
        Next
    End Sub

    <Fact>
    Public Sub Una_orden_de_pago_en_efectivo_paga_la_factura_y_deja_su_asiento_de_tesoreria()
        Using cajero As New Cajero()
            Estacion("GTOP", cajero)
            Caja()
            ' The order's printout reads the company's CUIT into a column of 11 characters.
            Ejecutar("UPDATE TABLA_CUITS SET CUIT = '30712345671' WHERE REGISTRO = @R")
            Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CODIGO_PROVINCIA) VALUES (@R, 5, 'PROVEEDOR CINCO', 1, 99, '', 14)")
            Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, CONDICION_VENTA, TIPO_INTERNO, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, ANULADO) " &
                     "VALUES (@R, 1, GETDATE(), GETDATE(), 1, 'A', 3, 44, 5, 'PROVEEDOR CINCO', '', 2, 1, 1000, 0, 0, 0)")

            ' The invoice picker: all its invoices, accepted. The payment: cash 1,000.00.
            cajero.Acciones("frmMovimientos_ordenes_pago_compras_facturas") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmMovimientos_ordenes_pago_compras_facturas)
                    p.ActualizarToolStripButton1.PerformClick()
                    p.MarcarTodosToolStripButton.PerformClick()
                    p.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_tesoreria_pagos") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmMovimientos_tesoreria_pagos)
                    p.lv.Items(0).Selected = True
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.lv, {EventArgs.Empty})
                    p.Enabled = True
                    p.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_valores_efectivo") =
                Sub(f)
                    Dim ef = CType(f, GALBERIX.frmMovimientos_valores_efectivo)
                    ef.txtImporte.Text = "1000"
                    ef.cmdAceptar.PerformClick()
                End Sub
            ' The order printed after Grabar, as its viewer shows it.
            Dim impresa As String = Nothing
            cajero.Acciones("frmMovimientos_tesoreria_ordenes_pago_view_report") =
                Sub(f)
                    impresa = CType(f, GALBERIX.frmMovimientos_tesoreria_ordenes_pago_view_report).crv1.Controls(0).Text
                    f.Close()
                End Sub

            Dim deuda As String
            Using op As New GALBERIX.frmMovimientos_ordenes_pago_grabar()
                op.PARAMETRO_PUNTO_VENTA = 9
                op.PARAMETRO_NUMERO_CAJA = 1
                op.Show()
                op.opProveedor.Checked = True
                op.txtNumero_proveedor.Text = "5"
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(op.txtNumero_proveedor, {EventArgs.Empty})
                deuda = op.txtResumenDeudaToolStrip.Text
                op.AgregarFacturaToolStripButton.PerformClick()
                ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                op.Enabled = True
                Assert.Equal(Format(1000D, "###,###,##0.00"), op.txtTotal_orden_pago.Text)
                op.cmdGrabar.PerformClick()
                Assert.False(op.CANCELADO, String.Join(" | ", cajero.Mensajes))
            End Using
            Assert.Equal(Format(1000D, "###,###,##0.00"), deuda)

            ' The order, its entry paying 1,000.00 out of the cash account, and the supplier owes nothing.
            Dim orden = oORDENES_PAGO.SELECT_REGISTRO(9, 1)
            Assert.True(orden > 0, String.Join(" | ", cajero.Vistos) & " :: " & String.Join(" | ", cajero.Mensajes))
            Dim asiento = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, 1, orden)
            Assert.True(asiento > 0)
            Dim lineas = Leer("SELECT CODIGO_CUENTA, IMPORTE_HABER FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", asiento)
            Assert.Equal(1, lineas.Rows.Count)
            Assert.Equal(1, CInt(lineas.Rows(0)("CODIGO_CUENTA")))
            Assert.Equal(1000D, CDec(lineas.Rows(0)("IMPORTE_HABER")))
            Assert.Equal(0D, oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(5))
            ' The printout reads that entry on the station's local (1): its cash line is printed.
            Assert.Contains("ASIENTOS_TESORERIA_IMPUTACIONES (1 filas)", impresa)
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Ventas consumidor final on a station that prints fiscal tickets on its HASAR 2G: the
    ''' ticket is queued (GRABAR_COLA), printed and then issued from the queue (GRABAR_TIQUE); its cash and
    ''' debit-card payments become its treasury entry.
    ''' </summary>
    <Fact>
    Public Sub Un_tique_fiscal_pagado_en_efectivo_y_tarjeta_deja_su_asiento_de_tesoreria()
        Using cajero As New Cajero()
            Estacion("GTTQ", cajero)
            Caja()
            For Each orden In {
                "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 7, 'CAJERO', 'SUPERVISOR', 1, 1)",
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO, NUMERO_LOCAL) VALUES (@R, 1, 1, 1, 1)",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'ALF', 'ALFAJOR', 'UN', 2, 0, 0, 0, 0, 0)",
                "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'ALF', 1, 100)",
                "UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_TIQUES = 1 WHERE REGISTRO = @R",
                "UPDATE TABLA_CONSTANTES SET IMPORTE_MAXIMO_EFECTIVO = 100000, IMPORTE_MAXIMO_TARJETA = 100000, IMPORTE_MAXIMO_TIQUE = 100000, IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA = 1000000"}
                Ejecutar(orden)
            Next
            Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_" & Guid.NewGuid().ToString("N")))
            ImpresoraFiscalSimulada.ControladorFiscal.ReiniciarTodas()
            oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 250
            oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = "127.0.0.1"
            oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = 1629
            oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = 9600
            oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = 20
            oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = 40
            oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = 40
            oConfiguracionLocalEmpresa.LONGITUD_PIE = 40
            oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
            oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE = 1
            oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = TiposComprobanteENUM.TIQUE
            oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA = False

            ' The cashier: two alfajores (2 x 121.00), F10; 200 cash and 42 by debit card (coupon 4321), F10.
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    For Each entrada In {"*2", "'ALF"}
                        pv.txtEscaner.Text = entrada
                        Tecla(pv.txtEscaner, Keys.Enter)
                    Next
                    Tecla(pv, Keys.F10)
                    ' Escape leaves the screen; a ticket the printer refused is cancelled first (the screen won't close on an open one).
                    Tecla(pv, Keys.Escape)
                    If pv.Visible Then pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    For Each fila In {0, 1}
                        pago.dg.CurrentCell = pago.dg.Rows(fila).Cells(pago.dgcDescripcion.Index)
                        Tecla(pago.dg, Keys.Enter)
                        ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                        pago.Enabled = True
                    Next
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    efectivo.txtImporte.Text = "200"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_tarjeta_debito") =
                Sub(f)
                    Dim debito = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_tarjeta_debito)
                    debito.txtNumero_cupon.Text = "4321"
                    debito.txtImporte.Text = "42"
                    Tecla(debito.txtImporte, Keys.Enter)
                End Sub

            cajero.Mensajes.Clear()
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using
            Assert.Empty(cajero.Mensajes)

            ' The ticket issued from the queue, its entry (cash and card on their accounts) and the coupon.
            Dim registro = oVENTAS_FACTURAS.SELECT_REGISTRO(TiposComprobanteENUM.TIQUE, 1, 1)
            Assert.True(registro > 0, String.Join(" | ", cajero.Vistos))
            Assert.Equal(242D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(1, registro))
            Dim asiento = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, 1, registro)
            Assert.True(asiento > 0)
            Dim lineas = Leer("SELECT CODIGO_CUENTA, IMPORTE_DEBE FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0 ORDER BY CODIGO_CUENTA", asiento)
            Assert.Equal({1, 2}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("CODIGO_CUENTA"))).ToArray())
            Assert.Equal({200D, 42D}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("IMPORTE_DEBE"))).ToArray())
            Dim cupones = Leer("SELECT NUMERO_CUPON, IMPORTE FROM ASIENTOS_TESORERIA_TARJETAS_DEBITO WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", asiento)
            Assert.Equal("4321", cupones.Rows(0)("NUMERO_CUPON").ToString)
            Assert.Equal(242D, ImpresoraFiscalSimulada.ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1629").UltimoCerrado.Total)
            ' The queue keeps its copy of the payments (movement TABLA_COLA_FACTURAS).
            Assert.Equal(2, Leer("SELECT I.RENGLON FROM COLA_ASIENTOS_TESORERIA A JOIN COLA_ASIENTOS_TESORERIA_IMPUTACIONES I ON I.REGISTRO_CUIT = A.REGISTRO_CUIT AND I.NUMERO_LOCAL = A.NUMERO_LOCAL AND I.REGISTRO = A.REGISTRO WHERE A.REGISTRO_CUIT = @R AND A.TIPO_MOVIMIENTO = @P0", CByte(TiposMovimientosTesoreriaENUM.TABLA_COLA_FACTURAS)).Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Herramientas > Recuperar tique fiscal issues a ticket the queue kept (GRABAR_COLA queued it, paid with a
    ''' purchase voucher, and the program stopped before GRABAR_TIQUE): the ticket takes the queue's payments as
    ''' its entry and the voucher is marked used on the central server.
    ''' </summary>
    <Fact>
    Public Sub Un_tique_recuperado_de_la_cola_deja_su_asiento_y_marca_usado_su_vale_de_compra()
        Using cajero As New Cajero()
            Estacion("GTRT", cajero)
            Caja()
            ' The central server is, for this station, its own database; it holds the customer's voucher of 121.00.
            oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
            Ejecutar("INSERT INTO VALES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, SERIE, NUMERO, NUMERO_CLIENTE, IMPORTE, IMPORTE_PAGADO, ANULADO) VALUES (@R, 1, GETDATE(), 'A', 1, 5, 121, 121, 0)")

            ' The queue as GRABAR_COLA leaves a fiscal ticket of 121.00 paid with that voucher.
            Dim pagos As New DataSetASIENTOS_TESORERIA
            Dim r = pagos.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
            r.RENGLON = 1 : r.CODIGO_MEDIO_PAGO = 3 : r.CODIGO_CUENTA = 2 : r.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.ValeCompra
            r.IMPORTE_DEBE = 121D : r.IMPORTE_HABER = 0 : r.TIPO_MONEDA = 1 : r.TIPO_CAMBIO = 1 : r.DETALLE = "VALE A-1"
            pagos.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(r)
            Dim vale = pagos.ASIENTOS_TESORERIA_VALES_COMPRA.NewASIENTOS_TESORERIA_VALES_COMPRARow
            vale.REGISTRO_VALE_COMPRA = 1 : vale.IMPORTE = 121D : vale.RENGLON_IMPUTACION = 1
            pagos.ASIENTOS_TESORERIA_VALES_COMPRA.AddASIENTOS_TESORERIA_VALES_COMPRARow(vale)
            Dim en_cola As Integer
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    en_cola = oCOLA_VENTAS_FACTURAS.INSERT(trs, TiposRegimenFacturacionENUM.REGIMEN_NORMAL, TiposFormaEmisionFacturaENUM.IMPRESORA_FISCAL_COMANDOS_FISCALES, Today, TiposComprobanteENUM.TIQUE, "B", 9, 15, 15, Integer.MinValue, 5, 96, "", "CONSUMIDOR FINAL", "", "", "", "", "", "", 14, "", 1, 1,
                                                         importe_total:=121D, importe_contado:=121D, importe_pagado:=121D, numero_caja:=1, numero_cierre_caja:=1, dataset_tesoreria:=pagos)
                    trs.Commit()
                End Using
            End Using

            Using g As New GALBERIX.frmHerramientas_recuperar_tique_fiscal_grabar()
                g.PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS = 1
                g.PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS = en_cola
                g.Show()
                g.cmdRecuperarCAE.PerformClick()
                Assert.Equal("RECUPERAR", g.OPCION)
            End Using

            Dim registro = oVENTAS_FACTURAS.SELECT_REGISTRO(TiposComprobanteENUM.TIQUE, 9, 15)
            Assert.True(registro > 0)
            Dim asiento = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, 1, registro)
            Assert.Equal(121D, CDec(Leer("SELECT IMPORTE_DEBE FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", asiento).Rows(0)(0)))
            Assert.Equal(121D, CDec(Leer("SELECT IMPORTE_USADO FROM VALES_COMPRA WHERE REGISTRO_CUIT = @R AND REGISTRO = 1").Rows(0)(0)))
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Tesorería > Recibos X: a receipt for the customer's invoice, collected in cash, pays
    ''' the invoice and leaves its entry (movement RECIBOS); Rectificar pago moves that entry to another cash box.
    ''' </summary>
    <Fact>
    Public Sub Un_recibo_en_efectivo_paga_la_factura_y_deja_su_asiento_que_rectificar_pago_reescribe()
        Using cajero As New Cajero()
            Estacion("GTRC", cajero)
            Caja()
            ' The receipt's printout reads the company's CUIT into a column of 11 characters, as the company screen saves it.
            For Each orden In {
                "UPDATE TABLA_CUITS SET CUIT = '30712345671' WHERE REGISTRO = @R",
                "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 2, 'CAJA 2', 1, 1)",
                "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 2, 1)",
                "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CUENTA_CORRIENTE, CODIGO_LISTA_PRECIOS) " &
                "VALUES (@R, 5, 'ALMACEN DON PEDRO', 5, 1, 4, '20111222', 'SAN MARTIN', 'POSADAS', 14, 2, 2, 1)",
                "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, DESCRIPCION, CONDICION_VENTA, TIPO_INTERNO, TIPO_MONEDA, COTIZACION_MONEDA, IMPORTE_TOTAL, IMPORTE_CONTADO, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, INCOBRABLE, ANULADO, NUMERO_UNIDAD_NEGOCIO) " &
                "VALUES (@R, 1, 1, GETDATE(), 6, 'B', 9, 1, 5, 'ALMACEN DON PEDRO', '', 2, 1, 1, 1, 1000, 0, 0, 0, 0, 0, 1)"}
                Ejecutar(orden)
            Next
            oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X = 9
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X = 1
            oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
            ' As Main leaves it: the cash box picker brings this process back to the front.
            GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id

            ' The receipt: customer 5, all his invoices, Grabar; the collection: cash 1,000.00. Rectificar pago: cash box 2, the same cash.
            Dim total As String = Nothing
            cajero.Acciones("frmMovimientos_recibos_grabar") =
                Sub(f)
                    Dim r = CType(f, GALBERIX.frmMovimientos_recibos_grabar)
                    r.opCliente_registrado.Checked = True
                    r.txtNumero_cliente.Text = "5"
                    GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.txtNumero_cliente, {EventArgs.Empty})
                    r.AgregarFacturaToolStripButton.PerformClick()
                    ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                    r.Enabled = True
                    total = r.txtTotal_recibo.Text
                    r.cmdGrabar.PerformClick()
                    If r.Visible Then r.cmdCancelar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_recibos_grabar_imputar_facturas") =
                Sub(f)
                    Dim i = CType(f, GALBERIX.frmMovimientos_recibos_grabar_imputar_facturas)
                    i.MarcarTodosToolStripButton.PerformClick()
                    i.cmdGrabar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_tesoreria_cobros") =
                Sub(f)
                    Dim c = CType(f, GALBERIX.frmMovimientos_tesoreria_cobros)
                    c.lv.Items(0).Selected = True
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.lv, {EventArgs.Empty})
                    c.Enabled = True
                    c.cmdAceptar.PerformClick()
                    If c.Visible Then c.cmdCancelar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_valores_efectivo") =
                Sub(f)
                    Dim ef = CType(f, GALBERIX.frmMovimientos_valores_efectivo)
                    ef.txtImporte.Text = "1000"
                    ef.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmBuscar_numero_cajas") =
                Sub(f)
                    Dim b = CType(f, GALBERIX.frmBuscar_numero_cajas)
                    b.lv.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(1).Text = "2").Selected = True
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.lv, {EventArgs.Empty})
                End Sub

            ' The receipt printed after Grabar, as its viewer shows it.
            Dim impreso As String = Nothing
            cajero.Acciones("frmReportesViewerRecibos") =
                Sub(f)
                    impreso = CType(f, GALBERIX.frmReportesViewerRecibos).crv1.Controls(0).Text
                    f.Close()
                End Sub

            Dim recibo, asiento As Integer
            Using lista As New GALBERIX.frmMovimientos_recibos()
                lista.Show()
                lista.NuevoToolStripButton.PerformClick()
                Assert.Equal(Format(1000D, "###,###,##0.00"), total)

                ' The receipt is printed and pays the invoice; its entry takes the 1,000.00 in cash on the cash account, in box 1.
                recibo = oRECIBOS.SELECT_REGISTRO(9, 1)
                Assert.True(recibo > 0, String.Join(" | ", cajero.Vistos) & " :: " & String.Join(" | ", cajero.Mensajes))
                Assert.Contains("frmReportesViewerRecibos", cajero.Vistos)
                Assert.Equal(1000D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(1, 1))
                asiento = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.RECIBOS, 1, recibo)
                Assert.True(asiento > 0)
                Dim lineas = Leer("SELECT CODIGO_CUENTA, IMPORTE_DEBE FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", asiento)
                Assert.Equal(1, lineas.Rows.Count)
                Assert.Equal(1, CInt(lineas.Rows(0)("CODIGO_CUENTA")))
                Assert.Equal(1000D, CDec(lineas.Rows(0)("IMPORTE_DEBE")))
                ' The printout reads that entry on the station's local (1): its cash line is printed.
                Assert.Contains("ASIENTOS_TESORERIA_IMPUTACIONES (1 filas)", impreso)

                Dim fila = lista.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CInt(x.Cells(lista.dgcRegistro.Index).Value) = recibo)
                lista.dg.CurrentCell = fila.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                lista.RectificarPagoToolStripMenuItem.PerformClick()
            End Using

            ' Rectificar pago rewrote the receipt's own entry: still one, in box 2, with the same cash.
            Dim asientos = Leer("SELECT REGISTRO, TIPO_MOVIMIENTO, NUMERO_CAJA FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL_MOVIMIENTO = 1 AND REGISTRO_MOVIMIENTO = @P0", recibo)
            Assert.Equal({CInt(TiposMovimientosTesoreriaENUM.RECIBOS)}, asientos.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("TIPO_MOVIMIENTO"))).ToArray())
            Assert.Equal(2, CInt(asientos.Rows(0)("NUMERO_CAJA")))
            Assert.Equal(CShort(2), oRECIBOS.SELECT_NUMERO_CAJA(recibo))
            Assert.Equal(1000D, CDec(Leer("SELECT IMPORTE_DEBE FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", asientos.Rows(0)("REGISTRO")).Rows(0)(0)))
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Saldos de proveedores on a company that has no suppliers yet: Calcular ends and
    ''' enables the screen's output.
    ''' </summary>
    <Fact>
    Public Sub Saldos_de_proveedores_sin_proveedores_se_calculan()
        Using cajero As New Cajero()
            Estacion("GTSP", cajero)
            Using listado As New GALBERIX.frmListados_movimientos_compras_saldos_cuenta()
                listado.Show()
                listado.CalcularToolStripButton.PerformClick()
                Assert.True(listado.PantallaToolStripButton1.Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Una_caja_agregada_en_su_pantalla_se_cierra_en_cierre_de_caja()
        Using cajero As New Cajero()
            Estacion("GTCJ", cajero)
            Using alta As New GALBERIX.frmArchivos_tesoreria_cajas_grabar()
                alta.Show()
                alta.txtNumero.Text = "3"
                alta.txtDescripcion.Text = "CAJA TRES"
                alta.cmdGrabar.PerformClick()
                Assert.False(alta.CANCELADO)
            End Using
            oConfiguracionLocalEmpresa.NUMERO_CAJA = 3

            cajero.Mensajes.Clear()
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.CierreCajaToolStripButton1.PerformClick()
                menu.Close()
            End Using
            Assert.Empty(cajero.Mensajes)
            Assert.Contains("frmMovimientos_tesoreria_cierres_caja_cajeros", cajero.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub En_un_local_modificar_un_medio_de_pago_no_abre_su_ficha()
        Using cajero As New Cajero()
            Estacion("GTMP", cajero)
            Caja()
            Using lista As New GALBERIX.frmArchivos_tesoreria_medios_pago()
                lista.Show()
                lista.ModificarToolStripButton.PerformClick()
            End Using
            ' the station is local 1, whose payment means come from GT Central
            Assert.DoesNotContain("frmArchivos_tesoreria_medios_pago_grabar", cajero.Vistos)
        End Using
    End Sub

    <Fact>
    Public Sub La_terminal_de_consulta_muestra_el_precio_final_que_cobra_el_tique()
        Using cajero As New Cajero()
            Estacion("GTTC", cajero)
            Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'TV', 'TELEVISOR', 'UN', 2, 0, 0, 0, 0, 0)")
            Ejecutar("INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'TV', 1, 2000)")
            Ejecutar("UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_TIQUES = 1 WHERE REGISTRO = @R")
            Using t As New GALBERIX.frmTerminalConsultaPrecios()
                t.Show()
                t.txtCodigo.Text = "TV"
                Tecla(t.txtCodigo, Keys.Enter)
                Assert.Equal("", t.txtMensaje.Text)
                Assert.Equal("$ " & Format(2420D, "#,##0.00"), t.txtPrecio.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The collection dialog of a receipt: a debit-card coupon added, its line edited and the card dialog
    ''' accepted, then the dialog closed by its close box: the caller sees it cancelled.
    ''' </summary>
    <Fact>
    Public Sub Cobros_con_una_tarjeta_modificada_y_cerrados_sin_aceptar_quedan_cancelados()
        Using cajero As New Cajero()
            Estacion("GTCT", cajero)
            Caja()
            cajero.Acciones("frmMovimientos_tesoreria_cobros") =
                Sub(f)
                    Dim c = CType(f, GALBERIX.frmMovimientos_tesoreria_cobros)
                    c.lv.Items(1).Selected = True
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.lv, {EventArgs.Empty})
                    c.Enabled = True
                    c.dg.CurrentCell = c.dg.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(x) x.Visible)
                    c.ModificarToolStripButton1.PerformClick()
                    c.Enabled = True
                    c.Close()
                End Sub
            cajero.Acciones("frmMovimientos_valores_ingresos_tarjeta") =
                Sub(f)
                    Dim t = CType(f, GALBERIX.frmMovimientos_valores_ingresos_tarjeta)
                    t.txtNumero_cupon.Text = "4321"
                    t.txtImporte.Text = "500"
                    t.cmdAceptar.PerformClick()
                End Sub

            Using cobros As New GALBERIX.frmMovimientos_tesoreria_cobros()
                cobros.PARAMETRO_NUMERO_CAJA = 1
                cobros.PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.RECIBOS
                cobros.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = 1
                cobros.PARAMETRO_TOTAL_COMPROBANTE = 500D
                cobros.PARAMETRO_ASIENTOS_TESORERIA = New DataSetASIENTOS_TESORERIA
                cobros.ShowDialog()
                Assert.Equal(2, cajero.Vistos.FindAll(Function(v) v = "frmMovimientos_valores_ingresos_tarjeta").Count)
                Assert.True(cobros.CANCELADO)
            End Using
        End Using
    End Sub

    ''' <summary>A date as the screens' date boxes take it in the station's culture.</summary>
    Private Shared Function Fecha(d As Date) As String
        Return d.ToString(If(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.StartsWith("M"), "MM/dd/yyyy", "dd/MM/yyyy"))
    End Function

    ''' <summary>
    ''' A treasury entry of till 1 and point of sale 9 on that date ('yyyyMMdd HH:mm'), with one line
    ''' of cash (means 1) on that account.
    ''' </summary>
    Private Shared Sub Asiento(registro As Integer, fecha As String, cuenta As Integer, debe As Integer, haber As Integer)
        Ejecutar("INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, TIPO_MONEDA, NUMERO_CAJA, ANULADO, F_ALTA) " &
                 "VALUES (@R, 1, " & registro & ", '" & fecha & "', " & CInt(TiposMovimientosTesoreriaENUM.ORDENES_PAGO) & ", 'OP', 'X', 9, " & registro & ", 'NOMBRE', 'ASIENTO', " & (debe + haber) & ", 1, 1, 0, '" & fecha & "')",
                 "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_MONEDA, TIPO_CAMBIO, ESTADO_CONCILIACION) " &
                 "VALUES (@R, 1, " & registro & ", 1, 1, 1, " & cuenta & ", '', " & debe & ", " & haber & ", 1, 1, 0)")
    End Sub

    ''' <summary>
    ''' Listados > Cheques propios, by account: the user unchecks account 2 and asks for the screen; only
    ''' account 1 is listed, and its total and count show as the screen opens on it.
    ''' </summary>
    <Fact>
    Public Sub Cheques_propios_por_cuenta_lista_solo_las_cuentas_marcadas_y_totaliza_la_primera()
        Using cajero As New Cajero()
            Estacion("GTCP", cajero)
            Caja()
            oConfiguracionLocal.INTERFAZ_MDI = False
            cajero.Mensajes.Clear()
            For Each c In {Tuple.Create(1, 1, "1001", 300), Tuple.Create(2, 2, "1002", 200), Tuple.Create(3, 1, "1003", 100)}
                Asiento(c.Item1, "20260310", c.Item2, 0, c.Item4)
                Ejecutar("INSERT INTO ASIENTOS_TESORERIA_CHEQUES_PROPIOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO, NUMERO_CHEQUE, FECHA_EMISION, FECHA_COBRO, IMPORTE, RENGLON_IMPUTACION, REGISTRO_INTERNO) " &
                         "VALUES (@R, 1, " & c.Item1 & ", 'BANCO', '" & c.Item3 & "', '20260310', '20260410', " & c.Item4 & ", 1, " & c.Item1 & ")")
            Next
            Dim cuentas As String() = Nothing, total As String = Nothing, registros As String = Nothing
            cajero.Acciones("frmListados_movimientos_cheques_pantalla_por_cuenta") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmListados_movimientos_cheques_pantalla_por_cuenta)
                    cuentas = p.PARAMETRO_CUENTAS.Rows.Cast(Of DataRow)().Select(Function(r) r("CODIGO").ToString()).ToArray()
                    total = p.txtImporte_total.Text
                    registros = p.RegistrosToolStripStatusLabel.Text
                    p.Close()
                End Sub
            Using listado As New GALBERIX.frmListados_movimientos_tesoreria_cheques_propios()
                listado.Show()
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(listado.txtFecha_emision_desde, {EventArgs.Empty})
                Assert.Equal({"1", "2"}, listado.lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray())
                listado.lv.Items(1).Checked = False
                listado.PantallaToolStripButton.PerformClick()
            End Using
            Assert.Empty(cajero.Mensajes)
            Assert.Equal({"1"}, cuentas)
            Assert.Equal(Format(400D, "#,###,##0.00"), total)
            Assert.Equal("REGISTROS:  2", registros)
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Cheques de terceros: a parameterized search for one cheque, then Excel; the workbook
    ''' holds that cheque only, as the screen list does.
    ''' </summary>
    <Fact>
    Public Sub Cheques_de_terceros_a_Excel_respeta_la_busqueda_parametrizada()
        Using cajero As New Cajero()
            Estacion("GTCT", cajero)
            Caja()
            oConfiguracionLocal.INTERFAZ_MDI = False
            cajero.Mensajes.Clear()
            For Each c In {Tuple.Create(1, "11111111"), Tuple.Create(2, "22222222")}
                Asiento(c.Item1, "20260310", 1, 500, 0)
                Ejecutar("INSERT INTO ASIENTOS_TESORERIA_CHEQUES_TERCEROS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO, NUMERO_CHEQUE, FECHA_EMISION, FECHA_COBRO, IMPORTE, RENGLON_IMPUTACION, REGISTRO_INTERNO) " &
                         "VALUES (@R, 1, " & c.Item1 & ", 'BANCO', '" & c.Item2 & "', '20260310', '20260410', 500, 1, " & c.Item1 & ")")
            Next
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "cheques-" & Guid.NewGuid().ToString("N") & ".xlsx")
            cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
            cajero.Acciones("frmBuscar_cheques_terceros") =
                Sub(f)
                    Dim b = CType(f, GALBERIX.frmBuscar_cheques_terceros)
                    b.txtNumero_cheque.Text = "22222222"
                    b.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmTituloFiltro") =
                Sub(f)
                    Dim t = CType(f, GALBERIX.frmTituloFiltro)
                    t.txtTituloFiltro.Text = "CHEQUE 22222222"
                    t.cmdAceptar.PerformClick()
                End Sub
            Using listado As New GALBERIX.frmListados_movimientos_tesoreria_cheques_terceros1()
                listado.Show()
                listado.BuscarParametrizadoToolStripMenuItem.PerformClick()
                ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                listado.Enabled = True
                Try
                    listado.ExcelToolStripButton.PerformClick()
                Catch ex As ComponentModel.Win32Exception
                    ' the workbook written is then opened with the desktop's program for it, which this station lacks
                End Try
            End Using
            Assert.Empty(cajero.Mensajes)
            Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
                Dim textos = libro.Worksheet(1).CellsUsed().Select(Function(c) c.GetString()).ToList()
                Assert.Contains("22222222", textos)
                Assert.DoesNotContain("11111111", textos)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Diario de tesoreria, not grouped: the entries come by date, whatever the order they
    ''' were recorded in, and the count leaves out the totals row.
    ''' </summary>
    <Fact>
    Public Sub Diario_de_tesoreria_sin_agrupar_ordena_por_fecha_y_cuenta_los_asientos()
        Using cajero As New Cajero()
            Estacion("GTDT", cajero)
            Caja()
            oConfiguracionLocal.INTERFAZ_MDI = False
            cajero.Mensajes.Clear()
            Asiento(1, "20260320", 1, 100, 0)
            Asiento(2, "20260310", 1, 50, 0)
            Dim orden As String() = Nothing, registros As String = Nothing
            cajero.Acciones("frmListados_movimientos_tesoreria_diario_no_agrupado_pantalla") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmListados_movimientos_tesoreria_diario_no_agrupado_pantalla)
                    orden = CType(p.dg.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("REGISTRO").ToString()).ToArray()
                    registros = p.RegistrosToolStripStatusLabel.Text
                    p.Close()
                End Sub
            Using listado As New GALBERIX.frmListados_movimientos_tesoreria_diario()
                listado.Show()
                listado.txtFecha_desde.Text = Fecha(New Date(2026, 3, 1))
                listado.txtFecha_hasta.Text = Fecha(New Date(2026, 3, 31))
                listado.tc.SelectedTab = listado.TabPageSinAgrupar
                listado.PantallaToolStripButton.PerformClick()
            End Using
            Assert.Empty(cajero.Mensajes)
            Assert.Equal({"2", "1", ""}, orden)
            Assert.Equal("2", registros)
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Mayores de tesoreria: an entry of the last day, recorded in the afternoon, lists its
    ''' account and counts in the account's totals, on screen as in the account's detail and in Excel,
    ''' whose totals row leaves the running balance alone.
    ''' </summary>
    <Fact>
    Public Sub Mayor_de_tesoreria_cuenta_los_asientos_de_la_tarde_del_ultimo_dia()
        Using cajero As New Cajero()
            Estacion("GTMY", cajero)
            Caja()
            oConfiguracionLocal.INTERFAZ_MDI = False
            cajero.Mensajes.Clear()
            Asiento(1, "20260310", 1, 100, 0)
            Asiento(2, "20260331 14:30", 1, 500, 0)
            Asiento(3, "20260331 16:00", 2, 70, 0)
            Dim debe As Decimal() = Nothing
            Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "mayor-" & Guid.NewGuid().ToString("N") & ".xlsx")
            cajero.Acciones("frmListados_movimientos_tesoreria_mayor_pantalla") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmListados_movimientos_tesoreria_mayor_pantalla)
                    debe = CType(p.dg1.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("IMPORTE_DEBE"))).ToArray()
                    p.Close()
                End Sub
            Using listado As New GALBERIX.frmListados_movimientos_tesoreria_mayor()
                listado.Show()
                listado.txtFecha_desde.Text = Fecha(New Date(2026, 3, 1))
                listado.txtFecha_hasta.Text = Fecha(New Date(2026, 3, 31))
                GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(listado.txtFecha_hasta, {EventArgs.Empty})
                Assert.Equal({"1", "2"}, listado.lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray())
                listado.PantallaToolStripButton.PerformClick()
                cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
                Try
                    listado.ExcelToolStripButton.PerformClick()
                Catch ex As ComponentModel.Win32Exception
                    ' the workbook written is then opened with the desktop's program for it, which this station lacks
                End Try
            End Using
            Assert.Empty(cajero.Mensajes)
            ' accounts 1 and 2, then the totals row
            Assert.Equal({600D, 70D, 670D}, debe)
            ' Account 1's sheet: headers on row 9, its two entries on rows 10 and 11, the totals on row
            ' 12; DEBE is column 8 and the running balance column 10, which has no total.
            Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
                Dim hoja = libro.Worksheet(1)
                Assert.Equal(600.0, hoja.Cell(11, 10).GetDouble())
                Assert.Equal(600.0, hoja.Cell(12, 8).GetDouble())
                Assert.True(hoja.Cell(12, 10).IsEmpty())
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Asientos de tesorería: an entry to an unidentified party with a DNI, paid in cash,
    ''' shows that document number again when it is opened to be modified.
    ''' </summary>
    <Fact>
    Public Sub Un_asiento_de_tesoreria_abierto_para_modificar_muestra_su_numero_de_documento()
        Using cajero As New Cajero()
            Estacion("GTAD", cajero)
            Caja()
            cajero.Acciones("frmMovimientos_valores_efectivo_con_codigo_cuenta") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmMovimientos_valores_efectivo_con_codigo_cuenta)
                    efectivo.txtCodigo_cuenta.SelectedIndex = 0
                    efectivo.txtImporte.Text = "50"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Dim registro As Integer
            Using entrada As New GALBERIX.frmMovimientos_tesoreria_transacciones_grabar()
                entrada.PARAMETRO_NUMERO_CAJA = 1
                entrada.Show()
                entrada.txtFecha.Text = Format(Today, "dd/MM/yyyy")
                entrada.opEventual.Checked = True
                entrada.txtTipo_documento.SelectedValue = CShort(TiposDocumentoENUM.DNI)
                entrada.txtNumero_documento.Text = "20333444"
                entrada.txtNombre.Text = "APORTE"
                entrada.IngresosEfectivoToolStripMenuItem1.PerformClick()
                ' Mono leaves a form disabled when the dialog it opened ends by Hide; Windows enables it again.
                entrada.Enabled = True
                entrada.cmdGrabar.PerformClick()
                registro = entrada.PARAMETRO_REGISTRO
                Assert.True(registro > 0, String.Join(" | ", cajero.Mensajes))
            End Using
            Using edicion As New GALBERIX.frmMovimientos_tesoreria_transacciones_grabar()
                edicion.PARAMETRO_REGISTRO = registro
                edicion.Show()
                Assert.Equal("20333444", edicion.txtNumero_documento.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Asientos de tesorería: the list of today's entries keeps them when its parametrized
    ''' search is opened and closed without accepting.
    ''' </summary>
    <Fact>
    Public Sub La_lista_de_asientos_de_tesoreria_conserva_sus_filas_al_cancelar_la_busqueda()
        Using cajero As New Cajero()
            Estacion("GTAB", cajero)
            Ejecutar("INSERT INTO TRANSACCIONES_TESORERIA (REGISTRO_CUIT, REGISTRO, FECHA, NOMBRE, TIPO_DOCUMENTO, IMPORTE_INGRESO, NUMERO_CAJA) VALUES (@R, 1, '" & Format(Today, "yyyyMMdd") & "', 'APORTE', 99, 500, 1)")
            Using lista As New GALBERIX.frmMovimientos_tesoreria_transacciones()
                lista.Show()
                Dim antes = Celdas(lista.dg, lista.dgcRegistro)
                Assert.Single(antes)
                lista.BuscarParametrizadoToolStripMenuItem.PerformClick()
                Assert.Contains("frmBuscar_asientos_tesoreria2", cajero.Vistos)
                Assert.Equal(antes, Celdas(lista.dg, lista.dgcRegistro))
            End Using
        End Using
    End Sub

End Class
