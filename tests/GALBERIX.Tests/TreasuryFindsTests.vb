' Treasury screens driven as a user would, each on a new database of the SQL Server stand-in
' (PointOfSaleTests.Estacion): the treasury journal's foreign-currency columns, the income-tax
' retention of a payment order, and the listing of invoices not yet delivered.
<Xunit.Collection("mDB")>
Public Class TreasuryFindsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance of this class, and so a new cajero. Handlers keyed by a form's
    ''' type name are put in its Acciones, and its Mensajes and Vistos are read after a screen has
    ''' run.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' Matches the NUMERO_LOCAL of 1 that the rows inserted below carry.
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
    End Sub

    ''' <summary>
    ''' The collection attribute keeps these tests from running alongside other "mDB" tests.
    ''' Resetting the licence expiry puts that shared static back to Date.MinValue for the next
    ''' test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A till with cash in pesos (code 1) on its treasury account 1.</summary>
    Private Shared Sub Caja()
        ' Builds the whole chain a payment needs. Till 1 holds payment method 1 (cash, currency 1,
        ' change allowed), which posts to treasury account 1. Point of sale 9 is the one the
        ' payment orders below are issued on.
        PointOfSaleTests.Ejecutar(
            "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)",
            "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)")
    End Sub

    ''' <summary>
    ''' Listados > Diario de tesoreria, not grouped: an entry paid 100.00 in pesos and 50.00 in
    ''' dollars shows the dollars in the dollar payment method's column and in its total.
    ''' </summary>
    <Xunit.Fact>
    Public Sub Diario_de_tesoreria_muestra_los_importes_en_moneda_extranjera()
        ' Estacion starts from a new database, so the rows below are the only treasury data the
        ' listing can find.
        PointOfSaleTests.Estacion("GTDM", cajero)
        Caja()
        ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = False
        ' Messages raised while setting up are dropped, so the check after the listing sees only
        ' what the listing itself reported.
        cajero.Mensajes.Clear()
        ' Method 3 posts to the same account 1 but in currency 2. The entry's total of 150 is the
        ' sum of its two lines: 100 by method 1 in currency 1, and 50 by method 3 in currency 2.
        ' Both lines have TIPO_CAMBIO 1, so either currency shows the same amount.
        PointOfSaleTests.Ejecutar(
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 3, 'DOLARES', 1, 1, 1, 1, 2, 'DOLARES', 0)",
            "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, TIPO_MONEDA, NUMERO_CAJA, ANULADO, F_ALTA) " &
            "VALUES (@R, 1, 1, '20260310', " & CInt(Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO) & ", 'OP', 'X', 9, 1, 'NOMBRE', 'ASIENTO', 150, 1, 1, 0, '20260310')",
            "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_MONEDA, TIPO_CAMBIO, ESTADO_CONCILIACION) " &
            "VALUES (@R, 1, 1, 1, 1, 1, 1, '', 100, 0, 1, 1, 0)",
            "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_MONEDA, TIPO_CAMBIO, ESTADO_CONCILIACION) " &
            "VALUES (@R, 1, 1, 2, 1, 3, 1, '', 50, 0, 2, 1, 0)")
        ' Both arrays stay Nothing unless the screen opens and the handler fills them. The asserts
        ' then fail instead of passing by default.
        Dim pesos As String() = Nothing, dolares As String() = Nothing
        ' Runs when the Pantalla button opens the screen form. The cash column must match its
        ' header exactly. The dollar column is found by prefix, so extra text after the method's
        ' name is accepted, and Single fails if there are none or several.
        cajero.Acciones("frmListados_movimientos_tesoreria_diario_no_agrupado_pantalla") =
            Sub(f)
                Dim p = CType(f, GALBERIX.frmListados_movimientos_tesoreria_diario_no_agrupado_pantalla)
                pesos = PointOfSaleTests.Celdas(p.dg, p.dg.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.HeaderText = "1 - EFECTIVO"))
                dolares = PointOfSaleTests.Celdas(p.dg, p.dg.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.HeaderText.StartsWith("3 - DOLARES")))
                ' Closing the screen hands control back to the listing form, which is then
                ' disposed by the Using.
                p.Close()
            End Sub
        Using listado As New GALBERIX.frmListados_movimientos_tesoreria_diario()
            listado.Show()
            ' The range holds the entry's date, so the journal has exactly one entry row.
            listado.txtFecha_desde.Text = "01/03/2026"
            listado.txtFecha_hasta.Text = "31/03/2026"
            ' The non-grouped tab chooses the not-grouped screen, which is the form the handler
            ' above waits for.
            listado.tc.SelectedTab = listado.TabPageSinAgrupar
            listado.PantallaToolStripButton.PerformClick()
        End Using
        ' An empty list means no error or warning dialog appeared while the listing ran.
        Xunit.Assert.Empty(cajero.Mensajes)
        ' the entry's row, then the totals row
        Xunit.Assert.Equal({Format(100D, "#,###,##0.00"), Format(100D, "#,###,##0.00")}, pesos)
        Xunit.Assert.Equal({Format(50D, "#,###,##0.00"), Format(50D, "#,###,##0.00")}, dolares)
    End Sub

    ''' <summary>
    ''' Movimientos > Órdenes de pago, rewriting order 1 of a supplier whose box shows regime 116: the
    ''' income-tax retention method of regime 78 shows the month's retentions under 78 without the
    ''' order's own 100.00, that is order 2's 50.00.
    ''' </summary>
    <Xunit.Fact>
    Public Sub Retencion_de_ganancias_acumula_el_mes_sin_la_propia_orden_en_el_regimen_del_medio()
        PointOfSaleTests.Estacion("GTRG", cajero)
        Caja()
        ' Method 4 is type 22, allowed for payments only, and offered by till 1. Its retention row
        ' sets 2 %, no non-taxable amount, and regime 78. This regime is the one the test expects
        ' to be used, instead of the form's 116.
        PointOfSaleTests.Ejecutar(
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 4, 'RETENCION GANANCIAS', 22, 0, 1, 1, 1, 'RET GANANCIAS', 0)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 4)",
            "INSERT INTO TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS (REGISTRO_CUIT, CODIGO, PORCENTAJE, IMPORTE_NO_IMPONIBLE, CODIGO_REGIMEN, CONCEPTO_RETENCION) VALUES (@R, 4, 2, 0, 78, 'BIENES')")
        ' Orders 1 and 2 of March 2026 to the same supplier, withholding 100.00 and 50.00 under regime 78.
        Dim ordenes As New List(Of Integer)
        ' Two passes give orders 1 and 2, each with certificate number ordenes.Count + 1. Each
        ' withholds its own amount under regime 78 on a net of 5000.
        For Each retenido In {100D, 50D}
            Dim ganancias As New Fenix_Datos_GT.mTiposGeneral.TRetencionPracticadaGanancias With {.fecha = New Date(2026, 3, 10), .codigo_regimen = 78, .numero_certificado = ordenes.Count + 1,
                .importe_neto_orden_pago = 5000D, .porcentaje = 2D, .importe_retencion = retenido, .importe_retenido = retenido, .concepto_retencion = "BIENES"}
            Dim pagos As New Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
            ' Each order gets one cash line of 1000 on the credit side, in currency 1 at rate 1.
            Dim linea = pagos.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()
            linea.RENGLON = 1 : linea.CODIGO_CUENTA = 1 : linea.TIPO_MEDIO_PAGO = 1 : linea.CODIGO_MEDIO_PAGO = 1
            linea.IMPORTE_DEBE = 0D : linea.IMPORTE_HABER = 1000D : linea.TIPO_MONEDA = 1 : linea.TIPO_CAMBIO = 1D
            pagos.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(linea)
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim trs = cn.BeginTransaction()
                ' INSERT returns the order's record number, which is kept so order 1 can be
                ' reopened below.
                ordenes.Add(Fenix_Datos_GT.oORDENES_PAGO.INSERT(trs, Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.EMISION_OFF_LINE, New Date(2026, 3, 10), 9, ordenes.Count + 1, "", 5, "PROVEEDOR CINCO",
                                                                CShort(Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT), "20123456786", "", "", "", "", "", "", 0, "", 1000D, 0D, 0D, 0D, 1000D, retenido,
                                                                1, 1D, 1, 1, 78, New Fenix_Datos_GT.DataSetORDENES_PAGO, pagos, ganancias, Nothing, Nothing, "1.0", Nothing))
                ' Each order commits on its own, so the first order's retention is stored before
                ' the second is written.
                trs.Commit()
            End Using
        Next
        Dim acumulada As String = Nothing
        ' The retention dialog opens modally when method 4 is clicked. The handler copies the
        ' month's accumulated retention as shown, then closes the dialog so the payment form can
        ' go on.
        cajero.Acciones("frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias") =
            Sub(f)
                acumulada = CType(f, GALBERIX.frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias).txtImporte_retencion_acumulada_mes.Text
                f.Close()
            End Sub
        Using pago As New GALBERIX.frmMovimientos_tesoreria_pagos()
            ' With no supplier number set, the supplier is known only by its CUIT document, the
            ' same one the two orders were stored with.
            pago.PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
            pago.PARAMETRO_TIPO_DOCUMENTO = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT
            pago.PARAMETRO_NUMERO_DOCUMENTO = "20123456786"
            pago.PARAMETRO_NUMERO_CAJA = 1
            pago.PARAMETRO_ADMITE_RETENCIONES = True
            pago.PARAMETRO_TIPO_MOVIMIENTO = Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM._ImporteCobroOrdenPago
            pago.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = 1
            ' Together with PARAMETRO_FLAG_MODIFICA, this opens order 1 for rewriting. Its own
            ' 100.00 must therefore not count in the month. Expected: 100 + 50 − 100 = 50.
            pago.PARAMETRO_REGISTRO_MOVIMIENTO = ordenes(0)
            pago.PARAMETRO_TOTAL_COMPROBANTE = 1000D
            pago.PARAMETRO_DATASET_ASIENTOS_TESORERIA = New Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
            pago.PARAMETRO_RETENCION_PRACTICADA_GANANCIAS = New Fenix_Datos_GT.mTiposGeneral.TRetencionPracticadaGanancias
            pago.PARAMETRO_TESORERIA_ORDENES_PAGO = New GALBERIX.DataSetMovimientos_tesoreria_ordenes_pago
            pago.PARAMETRO_FECHA = New Date(2026, 3, 10)
            ' Regime 116 is set on the form on purpose, so that it differs from method 4's regime
            ' 78. A total read under 116 would find no retentions.
            pago.PARAMETRO_CODIGO_REGIMEN_RETENCION_GANANCIAS = 116
            pago.PARAMETRO_FLAG_MODIFICA = True
            pago.Show()
            ' Picks the list row whose code column reads "4". Single fails if method 4 is missing
            ' from till 1's list or listed twice.
            pago.lv.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(pago.lvcCodigo.Index).Text = "4").Selected = True
            ' Control.OnClick is protected, so it is called through reflection. This raises the
            ' list's Click as a user's click would, with the row above already selected.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pago.lv, {EventArgs.Empty})
        End Using
        Xunit.Assert.Equal(Format(50D, "###,###,##0.00"), acumulada)
    End Sub

    ''' <summary>
    ''' Listados > Facturas sin remitir with a customer listed: the user types an incomplete start date
    ''' and, with the box still focused, clicks Impresora and Pantalla; each refuses with a message.
    ''' </summary>
    <Xunit.Fact>
    Public Sub Facturas_sin_remitir_con_una_fecha_incompleta_avisa_en_lugar_de_caer()
        PointOfSaleTests.Estacion("GTFSR", cajero)
        ' Clears earlier messages, so the count at the end holds only the two refusals from the
        ' toolbar buttons.
        cajero.Mensajes.Clear()
        Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas_sin_remitir()
            frm.Show()
            ' The first column is left blank and the customer number goes in the second. Checking
            ' the row puts one customer in the listing, so the refusal can only come from the
            ' date.
            Dim li = frm.lvClientes.Items.Add("")
            li.SubItems.Add("42")
            li.SubItems.Add("CLIENTE 42")
            li.Checked = True
            ' Typed into the box, which keeps the focus: the toolbar button takes none, so no LostFocus runs.
            frm.txtFecha_desde.Text = "1203"
            ' Both buttons are pressed with the same incomplete date. Each must refuse on its own,
            ' without relying on the other's check.
            frm.ImpresoraToolStripButton.PerformClick()
            frm.PantallaToolStripButton.PerformClick()
        End Using
        ' The screen form never appearing shows that Pantalla stopped before building the listing.
        Xunit.Assert.DoesNotContain("frmListados_movimientos_ventas_facturas_sin_remitir_pantalla", cajero.Vistos)
        ' Exactly one message per button. A third would mean a fault was also reported after a
        ' refusal.
        Xunit.Assert.Equal(2, cajero.Mensajes.Count)
    End Sub

End Class
