Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The producer's account statement on a database created by frmBase_datos_crear: its rows come in date order
' whatever order its tickets, invoices and payment orders were entered in.
<Collection("mDB")>
Public Class ProducerStatementFindsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTPSE", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Producer_statement_lists_back_dated_tickets_and_payment_orders_in_date_order()
        ' Each second ticket and payment order is entered later but dated earlier; the producer's liquidation is read before
        ' the ordinary invoice dated earlier.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')",
                                  "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, IMPORTE_TOTAL) VALUES (@R, 1, '20260320', 1, 1, 1, 20, 1000, 100)",
                                  "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, IMPORTE_TOTAL) VALUES (@R, 2, '20260310', 1, 2, 1, 20, 1000, 200)",
                                  "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO, F_ALTA) VALUES (@R, 1, 3, '20260325', 1, 1, 20, 'PRODUCTOR 20', 'OP', 50, 0, 0, 50, 0, '20260325')",
                                  "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO, F_ALTA) VALUES (@R, 2, 3, '20260305', 1, 2, 20, 'PRODUCTOR 20', 'OP', 30, 0, 0, 30, 0, '20260326')",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, IMPORTE_IVA, ANULADO) VALUES (@R, 1, 1, 1, 1, '20260315', '20260315', 20, 1, 4, 110, 10, 0)",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, ANULADO) VALUES (@R, 2, 1, 1, 2, '20260307', '20260307', 20, 1, 1, 40, 0)")
        Using frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores()
            frm.Show()
            frm.txtNumero_proveedor.Text = "20"
            ' Day and month alike, so the dates read the same in any culture.
            frm.txtFecha_desde.Text = "01/01/2026"
            frm.txtFecha_hasta.Text = "12/12/2026"
            frm.MostrarToolStripButton.PerformClick()
            Assert.Empty(cajero.Mensajes)
            Assert.Equal({#12/31/2025#, #3/5/2026#, #3/7/2026#, #3/10/2026#, #3/15/2026#, #3/20/2026#, #3/25/2026#}.Select(Function(d) Format(d, "d")),
                         PointOfSaleTests.Celdas(frm.dg, "FECHA"))
        End Using
    End Sub

    <Fact>
    Public Sub Opening_balance_counts_liquidation_and_invoice_on_credit_before_the_start()
        ' A liquidation (its VAT, 15) and an ordinary invoice (120), both on credit and dated before the start.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 21, 'PRODUCTOR 21')",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, IMPORTE_IVA, ANULADO) VALUES (@R, 1, 1, 1, 1, '20260105', '20260105', 21, 2, 4, 165, 15, 0)",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, ANULADO) VALUES (@R, 2, 1, 1, 2, '20260107', '20260107', 21, 2, 1, 120, 0)")
        Using frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores()
            frm.Show()
            frm.txtNumero_proveedor.Text = "21"
            frm.txtFecha_desde.Text = "02/02/2026"
            frm.txtFecha_hasta.Text = "12/12/2026"
            frm.MostrarToolStripButton.PerformClick()
            Assert.Empty(cajero.Mensajes)
            Assert.Equal(Format(135D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_DEBE")(0))
        End Using
    End Sub

End Class
