' Checks that treasury list screens fill their grid columns from related tables, and that a few
' treasury screens behave as their summaries state. Each test seeds rows through
' PointOfSaleTests.Ejecutar or a data-layer INSERT, opens the real form, then reads grid cells
' with PointOfSaleTests.Celdas. The constructor prepares the station and the Cajero shared by the
' test. A test registers an Acciones handler for a form before the step that opens it, and the
' Cajero runs that handler when the form appears. Dispose releases the Cajero and resets the
' license global. Membership in the mDB collection keeps these tests from running in parallel with
' the others in it, which matters because they change shared module state.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' The treasury lists show the descriptions and values their grids bind: receipts, payment orders,
' cash closings and the IIBB return's documents, on a database created by frmBase_datos_crear on
' the SQL Server stand-in; modal screens and message boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class TreasuryColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new class instance for each Fact, so this Cajero's Acciones, Mensajes and
    ''' Vistos never carry over from one test to the next.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' The station works as local 1, which matches the NUMERO_LOCAL = 1 in the rows the tests
        ' insert.
        mDB.P_NUMERO_LOCAL = 1
        ' Prepares the station named GTTCO, with this Cajero answering its modal screens and
        ' message boxes.
        PointOfSaleTests.Estacion("GTTCO", cajero)
        ' Set after Estacion, so this is the value the screens read.
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Cleared so the counts in Assert.Single and Assert.Empty cover only what the test itself
        ' triggers, not what setting up the station showed.
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Resets a shared license global so later tests in the collection don't inherit a changed
        ' expiry.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' Gives data-layer calls that take a SqlTransaction a connection of their own. If accion
    ''' throws, Commit is skipped and disposing the connection rolls the transaction back.
    ''' </summary>
    Private Shared Sub EnTransaccion(accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Tesorería > Recibos: today's receipt shows its cash box, business unit, account,
    ''' commission supplier and what is left of its advance; Modificar shows the observations of the
    ''' purchase voucher it pays.
    ''' </summary>
    <Fact>
    Public Sub Recibos_muestra_caja_unidad_cuenta_comisionista_y_saldo_y_al_modificarlo_las_observaciones_del_vale()
        ' Seeds one row for each lookup the receipt's columns use: box 1, business unit 1, account
        ' '1.1.01', and supplier 20 as VENDEDOR_NUMERO_PROVEEDOR. It also seeds a voucher of 300
        ' with 100 paid, linked to the receipt through RECIBOS_VALES_COMPRA.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA CENTRAL', 1, 1)",
                 "INSERT INTO TABLA_UNIDADES_NEGOCIO (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'CASA CENTRAL')",
                 "INSERT INTO TABLA_CUENTAS_CONTABLES (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, '1.1.01', 'DEUDORES POR VENTAS')",
                 "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'COMISIONISTA SRL', 1, 80, '30712345671')",
                 "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CUENTA_CORRIENTE, CODIGO_LISTA_PRECIOS) " &
                 "VALUES (@R, 5, 'ALMACEN DON PEDRO', 5, 1, 4, '20111222', 'SAN MARTIN', 'POSADAS', 14, 2, 2, 1)",
                 "INSERT INTO VALES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, SERIE, NUMERO, NUMERO_CLIENTE, IMPORTE, IMPORTE_PAGADO, OBSERVACIONES, ANULADO, F_ALTA) VALUES (@R, 1, GETDATE(), 'A', 1, 5, 300, 100, 'VALE DE NAVIDAD', 0, GETDATE())",
                 "INSERT INTO RECIBOS (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, CODIGO_IMPUTACION, NUMERO_CLIENTE, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CODIGO_PROVINCIA, DESCRIPCION, " &
                 "IMPORTE_FACTURAS, IMPORTE_VALES_COMPRA, IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES, IMPORTE_ADELANTO_CTACTE, IMPORTE_ADELANTO_DIFERENCIA_CAMBIO, " &
                 "TIPO_MONEDA, COTIZACION_MONEDA, NUMERO_CAJA, NUMERO_CIERRE_CAJA, NUMERO_UNIDAD_NEGOCIO, VENDEDOR_NUMERO_PROVEEDOR, ANULADO, F_ALTA) " &
                 "VALUES (@R, 1, 1, CAST(GETDATE() AS DATE), 9, 1, '1.1.01', 5, 'ALMACEN DON PEDRO', 4, '20111222', 14, '', 0, 100, 0, 500, 0, 600, 200, 0, 0, 0, 1, 1, 1, 1, 1, 20, 0, GETDATE())",
                 "INSERT INTO RECIBOS_VALES_COMPRA (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_VALES_COMPRA, IMPORTE) VALUES (@R, 1, 1, 1, 100)")

        ' Filled inside the Modificar dialog's handler and checked after the list closes; it stays
        ' Nothing if that dialog never opens.
        Dim observaciones As String() = Nothing
        cajero.Acciones("frmMovimientos_recibos_grabar") =
            Sub(f)
                Dim r = CType(f, GALBERIX.frmMovimientos_recibos_grabar)
                ' Reads the observations column of the voucher grid, then cancels so Modificar
                ' returns without saving.
                observaciones = PointOfSaleTests.Celdas(r.dgVALES_COMPRA, r.DataGridViewTextBoxColumn15)
                r.cmdCancelar.PerformClick()
            End Sub
        Using lista As New GALBERIX.frmMovimientos_recibos()
            lista.Show()
            Assert.Equal({"CAJA CENTRAL"}, PointOfSaleTests.Celdas(lista.dg, lista.Column9))
            Assert.Equal({"CASA CENTRAL"}, PointOfSaleTests.Celdas(lista.dg, lista.Column11))
            Assert.Equal({"DEUDORES POR VENTAS"}, PointOfSaleTests.Celdas(lista.dg, lista.Column23))
            Assert.Equal({"COMISIONISTA SRL"}, PointOfSaleTests.Celdas(lista.dg, lista.Column8))
            ' 300 matches the seeded advance of 500 (IMPORTE_PAGO_A_CUENTA) less the 200 already
            ' imputed (IMPORTE_PAGO_A_CUENTA_IMPUTADO).
            Assert.Equal(300D, Decimal.Parse(PointOfSaleTests.Celdas(lista.dg, lista.Column6)(0)))
            ' Modificar acts on the current cell, and a current cell must be visible, so the first
            ' visible cell of row 0 selects the only receipt.
            lista.dg.CurrentCell = lista.dg.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
            lista.ModificarToolStripButton.PerformClick()
        End Using
        ' Checked only after Using has closed the list, because observaciones is set only when the
        ' handler runs during Modificar.
        Assert.Equal({"VALE DE NAVIDAD"}, observaciones)
    End Sub

    ''' <summary>Movimientos > Tesorería > Órdenes de pago: today's order shows its concept and the version that saved it.</summary>
    <Fact>
    Public Sub Ordenes_de_pago_muestra_el_concepto_y_la_version()
        ' Inserts the order through the data layer rather than through SQL. The '1.2.3' argument
        ' is the text Column6 is expected to show as the version.
        EnTransaccion(Sub(trs) oORDENES_PAGO.INSERT(trs, TiposFormaEmisionOrdenPagoENUM.EMISION_OFF_LINE, Date.Today, 1, 7, "", 0, "PROVEEDOR SA", 80, "20123456786", "", "", "", "", "", "", 0, "",
                                                    0D, 100D, 0D, 0D, 100D, 0D, 1, 1D, 1, 1, 0, New DataSetORDENES_PAGO, New DataSetASIENTOS_TESORERIA, Nothing, Nothing, Nothing, "1.2.3", Nothing))
        ' The concept is read from the created database instead of written as a literal, so the
        ' test follows whatever description that database holds for EMISION_OFF_LINE.
        Dim concepto = PointOfSaleTests.Leer("SELECT DESCRIPCION FROM TIPOS_FORMA_EMISION_ORDEN_PAGO WHERE TIPO = @P0", CInt(TiposFormaEmisionOrdenPagoENUM.EMISION_OFF_LINE)).Rows(0)(0).ToString
        Using lista As New GALBERIX.frmMovimientos_ordenes_pago()
            lista.Show()
            Assert.Equal({concepto}, PointOfSaleTests.Celdas(lista.dg, lista.Column1))
            Assert.Equal({"1.2.3"}, PointOfSaleTests.Celdas(lista.dg, lista.Column6))
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Tesorería > Órdenes de pago > Agregar factura: an invoice already on the order
    ''' shows its short type like the invoice still to add.
    ''' </summary>
    <Fact>
    Public Sub Facturas_de_la_orden_de_pago_muestran_el_tipo_corto_tambien_las_ya_imputadas()
        ' Invoice 2 (300, fully paid) is already imputed to order 1 through ORDENES_PAGO_FACTURAS,
        ' and invoice 1 (500, unpaid) is still to add. Both have TIPO_COMPROBANTE 1, so both rows
        ' must show the same short type.
        PointOfSaleTests.Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, ANULADO) " &
                 "VALUES (@R, 1, '20260320', '20260320', 1, 'A', 1, 2, 1, 5, 500, 0, 0, 0), (@R, 2, '20260310', '20260310', 1, 'A', 1, 1, 1, 5, 300, 300, 0, 0)",
                 "INSERT INTO ORDENES_PAGO_FACTURAS (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA, IMPORTE) VALUES (@R, 1, 2, 300)")
        Dim corta = PointOfSaleTests.Leer("SELECT DESCRIPCION_CORTA FROM TIPOS_COMPROBANTE WHERE TIPO = 1").Rows(0)(0).ToString
        ' Keeps the check meaningful: with an empty short description, two empty cells would match
        ' as well.
        Assert.NotEqual("", corta)
        Using p As New GALBERIX.frmMovimientos_ordenes_pago_compras_facturas()
            p.PARAMETRO_REGISTRO_ORDEN_PAGO = 1
            p.PARAMETRO_NUMERO_PROVEEDOR = 5
            ' Set to an empty table before Show, like the other parameters.
            p.PARAMETRO_DATATABLE_REMOVES = New DataTable()
            p.Show()
            ' The assertion reads the grid after Actualizar has loaded it.
            p.ActualizarToolStripButton1.PerformClick()
            Assert.Equal({corta, corta}, PointOfSaleTests.Celdas(p.dg, p.Column3))
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Tesorería > Recibos > Anular: a receipt whose third-party cheque was passed on
    ''' is not voided, whatever button closes the warning.
    ''' </summary>
    <Fact>
    Public Sub Un_recibo_con_cheques_de_terceros_usados_no_se_anula()
        ' Receipt 1 has 600 in IMPORTE_OTROS. Treasury entry 1 points to it through
        ' REGISTRO_MOVIMIENTO 1 and holds one third-party cheque. The _PASADOS row on entry 2
        ' references that cheque by NUMERO_LOCAL_CHEQUE and REGISTRO_INTERNO_CHEQUE.
        PointOfSaleTests.Ejecutar("INSERT INTO RECIBOS (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, CODIGO_IMPUTACION, NUMERO_CLIENTE, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CODIGO_PROVINCIA, DESCRIPCION, " &
                 "IMPORTE_FACTURAS, IMPORTE_VALES_COMPRA, IMPORTE_OTROS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES, IMPORTE_ADELANTO_CTACTE, IMPORTE_ADELANTO_DIFERENCIA_CAMBIO, " &
                 "TIPO_MONEDA, COTIZACION_MONEDA, NUMERO_CAJA, NUMERO_CIERRE_CAJA, NUMERO_UNIDAD_NEGOCIO, ANULADO, F_ALTA) " &
                 "VALUES (@R, 1, 1, CAST(GETDATE() AS DATE), 9, 1, '1.1.01', 5, 'ALMACEN DON PEDRO', 4, '20111222', 14, '', 0, 0, 600, 0, 0, 600, 0, 0, 0, 0, 1, 1, 1, 1, 1, 0, GETDATE())",
                 "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO, IMPORTE_TOTAL, ANULADO) VALUES (@R, 1, 1, GETDATE(), 2, 1, 1, 600, 0)",
                 "INSERT INTO ASIENTOS_TESORERIA_CHEQUES_TERCEROS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, BANCO, NUMERO_CHEQUE, IMPORTE, REGISTRO_INTERNO) VALUES (@R, 1, 1, 'NACION', '12345678', 600, 1)",
                 "INSERT INTO ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO_LOCAL_CHEQUE, REGISTRO_INTERNO_CHEQUE, BANCO, NUMERO_CHEQUE, IMPORTE) VALUES (@R, 1, 2, 1, 1, 'NACION', '12345678', 600)")
        Using lista As New GALBERIX.frmMovimientos_recibos()
            lista.Show()
            lista.dg.CurrentCell = lista.dg.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
            ' Anular acts on the current row, which was set on the line above.
            lista.AnularToolStripMenuItem.PerformClick()
        End Using
        ' One stop warning and nothing after it: no confirmation, no "voided" message.
        Assert.Single(cajero.Mensajes)
        ' Receipt 1's voided flag must still read False.
        Assert.False(oRECIBOS.SELECT_ANULADO(1))
    End Sub

    ''' <summary>
    ''' Modificar on a payment order, a crew payment order or a production order that another user
    ''' deleted meanwhile opens the screen instead of failing while it loads.
    ''' </summary>
    <Fact>
    Public Sub Ordenes_borradas_entretanto_abren_su_pantalla_sin_fallar()
        ' An error raised while a form loads reaches Application.ThreadException.
        Dim fallos As New List(Of String)
        ' Holds the name of the form being shown, so each recorded failure says which screen
        ' raised it.
        Dim actual As String = ""
        Dim anotar As Threading.ThreadExceptionEventHandler = Sub(s, e) fallos.Add(actual & ": " & e.Exception.Message)
        ' Attached before the loop and removed in Finally, so a Show that throws doesn't leave the
        ' handler on Application for later tests.
        AddHandler Application.ThreadException, anotar
        Try
            ' Registro 99 exists for none of the three screens, which is the deleted-record case.
            ' The two payment-order screens also get a point of sale and a cash box.
            For Each pantalla As Form In {New GALBERIX.frmMovimientos_ordenes_pago_grabar() With {.PARAMETRO_REGISTRO = 99, .PARAMETRO_PUNTO_VENTA = 9, .PARAMETRO_NUMERO_CAJA = 1},
                                          New GALBERIX.frmMovimientos_ordenes_pago_grabar_cuadrillero() With {.PARAMETRO_REGISTRO = 99, .PARAMETRO_PUNTO_VENTA = 9, .PARAMETRO_NUMERO_CAJA = 1},
                                          New GALBERIX.frmMovimientos_ordenes_produccion_grabar() With {.PARAMETRO_REGISTRO = 99}}
                ' Using disposes each form after its Show, so the screens open one at a time.
                Using pantalla
                    actual = pantalla.GetType().Name
                    pantalla.Show()
                End Using
            Next
        Finally
            RemoveHandler Application.ThreadException, anotar
        End Try
        ' Each entry would read 'FormName: message'; an empty list means none of the three loads
        ' raised.
        Assert.Empty(fallos)
    End Sub

    ''' <summary>Movimientos > Tesorería > Cierre de caja: a closing of the box shows the box's description and when it was made.</summary>
    <Fact>
    Public Sub Cierre_de_caja_muestra_la_descripcion_de_la_caja_y_el_alta_del_cierre()
        ' Box 1 must exist in TABLA_CAJAS for the closing's column to show 'CAJA CENTRAL'.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA CENTRAL', 1, 1)")
        ' oCIERRES_CAJA.INSERT takes a transaction as its first argument, so it runs through
        ' EnTransaccion. Date.Now becomes the closing's time, which is compared below by date
        ' only.
        EnTransaccion(Sub(trs) oCIERRES_CAJA.INSERT(trs, 1, 1, 1, Date.Now))
        Using frm As New GALBERIX.frmMovimientos_tesoreria_cierres_caja1()
            frm.Show()
            Assert.Equal({"CAJA CENTRAL"}, PointOfSaleTests.Celdas(frm.dg2, frm.Column1))
            ' Only the date part is compared, so the time the closing was saved doesn't affect the
            ' result.
            Assert.Equal(Date.Today, Date.Parse(PointOfSaleTests.Celdas(frm.dg2, frm.dgcF_alta)(0)).Date)
        End Using
    End Sub

    ''' <summary>Listados > IIBB > Facturación: a ticket that covers numbers 1 to 5 shows the last one under HASTA.</summary>
    <Fact>
    Public Sub DDJJ_IIBB_facturacion_muestra_hasta_que_numero_cubre_el_comprobante()
        ' One B ticket (type 6), numbered 9-1 with NUMERO2_HASTA 5, covers numbers 1 to 5 on a
        ' date in March 2026. Its item is on activity '4711', which is seeded first.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ACTIVIDADES (REGISTRO_CUIT, CODIGO, DESCRIPCION, PORCENTAJE_IIBB_INSCRIPTO, PORCENTAJE_IIBB_CF) VALUES (@R, '4711', 'ALMACEN', 3, 3.5)",
                 "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO2_HASTA, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, CONDICION_VENTA, TIPO_INTERNO, IMPORTE_TOTAL, ANULADO) " &
                 "VALUES (@R, 1, 1, '20260310', 6, 'B', 9, 1, 5, 'CONSUMIDOR FINAL', 5, 99, 1, 1, 1000, 0)",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CODIGO_ACTIVIDAD, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO) VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', '4711', 1000, 0, 0)")
        Using frm As New GALBERIX.frmListados_movimientos_ddjj_iibb_facturacion()
            ' Year 2026 and month 3 select the month of the ticket's '20260310' date.
            frm.PARAMETRO_ANIO = 2026
            frm.PARAMETRO_MES = 3
            frm.Show()
            ' The NUMERO2_HASTA of 5 shows padded to eight digits.
            Assert.Equal({"00000005"}, PointOfSaleTests.Celdas(frm.dg2, frm.Column5))
        End Using
        ' No message box may appear while the return's documents are computed.
        Assert.Empty(cajero.Mensajes)
    End Sub

End Class
