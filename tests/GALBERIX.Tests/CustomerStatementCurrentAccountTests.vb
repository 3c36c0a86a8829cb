' Listados > Ventas > Resumen de cuenta de clientes on a database created by frmBase_datos_crear: a manual invoice A
' on current account (CONDICION_VENTA 2) and the receipt paying it, stored as their screens' data classes store them.
<Xunit.Collection("mDB")>
Public Class CustomerStatementCurrentAccountTests
    Implements IDisposable

    ''' <summary>
    ''' The tests read shown message boxes from Mensajes and opened form names from Vistos. They set
    ''' Acciones, keyed by form name, to act on a form when it opens.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    ''' <summary>
    ''' Releases cajero and puts the license expiry field back to Date.MinValue, so the next test in
    ''' the mDB collection starts from that value.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Xunit.Fact>
    Public Sub El_resumen_lista_la_factura_en_cuenta_corriente_y_el_recibo_que_la_paga()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
        ' Each test prepares its own station, under a code of its own, before inserting rows
        ' scoped by @R. The messages are cleared so that only this test's warnings get counted.
        PointOfSaleTests.Estacion("GTRCC", cajero)
        cajero.Mensajes.Clear()
        ' Client 42 gets CONDICION_VENTA 2, the same current-account condition the invoice below
        ' is issued with.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_VENTA) VALUES (@R, 42, 'CLIENTE 42', 1, 80, '20123456786', 2)")
        Dim recibo As New Fenix_Datos_GT.DataSetVENTAS_RECIBOS
        ' The invoice and the receipt are written in one transaction on one connection, so the
        ' receipt can point at the invoice's registro. The form sees neither until Commit.
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' INSERT returns the invoice's registro, which the receipt line uses. The amounts add
            ' up: 181,200 taxed plus 38,052 VAT (21% of 181,200) gives the 219,252 total.
            Dim factura = Fenix_Datos_GT.oVENTAS_FACTURAS.INSERT(trs, 1, Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.MANUAL, New Date(2026, 3, 5), CShort(Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaA), "A", 1, 1, 1, 42, 1, 80, "20123456786", "CLIENTE 42", "", "", "", "", "POSADAS", "3300", 914, "",
                                                                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 1, importe_gravado:=181200D, importe_iva:=38052D, importe_total:=219252D, tipo_moneda:=1, cotizacion_moneda:=1D)
            ' The receipt's dataset needs one RECIBOS_FACTURAS row linking it to the invoice. The
            ' row has to be added before its fields can be set through index 0.
            recibo.RECIBOS_FACTURAS.AddRECIBOS_FACTURASRow(recibo.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow())
            With recibo.RECIBOS_FACTURAS(0)
                ' The receipt pays the whole 219,252 at rate 1, so the running balance goes back
                ' to zero after it.
                .NUMERO_LOCAL_FACTURA = 1 : .REGISTRO_FACTURA = factura : .IMPORTE = 219252D : .TIPO_MONEDA = 1 : .COTIZACION_MONEDA_RECIBO = 1D : .COTIZACION_MONEDA_FACTURA = 1D
            End With
            Fenix_Datos_GT.oRECIBOS.INSERT(trs, 1, New Date(2026, 3, 20), 1, 1, "", 42, "CLIENTE 42", 80, "20123456786", "", "", "", "", "POSADAS", "3300", 914, "", 219252D, 0D, 0D, 0D, 0D, 0D,
                                           219252D, 0D, 0D, 0D, 1, 1D, 1, 1, 0, "", recibo, Nothing)
            trs.Commit()
        End Using
        Using frm As New GALBERIX.frmListados_movimientos_ventas_resumen_cuenta()
            frm.Show()
            frm.txtNumero_cliente.Text = "42"
            frm.txtFecha_desde.Text = "01/01/2026"
            frm.txtFecha_hasta.Text = "12/12/2026"
            frm.CalcularToolStripButton.PerformClick()
            Dim importe = Format(219252D, "#,###,##0.00")
            ' Empty cells hold a single space. Row 0 is the opening balance, row 1 the invoice in
            ' DEBE and row 2 the receipt in HABER, so SALDO_ACUMULADO runs 0, 219,252, 0.
            Xunit.Assert.Equal({" ", importe, " "}, PointOfSaleTests.Celdas(frm.dg, "IMPORTE_DEBE"))
            Xunit.Assert.Equal({" ", " ", importe}, PointOfSaleTests.Celdas(frm.dg, "IMPORTE_HABER"))
            Xunit.Assert.Equal({Format(0D, "#,###,##0.00"), importe, Format(0D, "#,###,##0.00")}, PointOfSaleTests.Celdas(frm.dg, "SALDO_ACUMULADO"))
        End Using
        Xunit.Assert.Empty(cajero.Mensajes)
    End Sub

    ''' <summary>
    ''' Movimientos > Recibos X, Rectificar pago of a receipt of today whose total is negative (-1,000.00, the payments
    ''' dialog) and whose entry pays 1,000.00 in cash with a practiced Ganancias retention: the rewritten entry keeps it.
    ''' </summary>
    <Xunit.Fact>
    Public Sub Rectificar_pago_de_un_recibo_negativo_conserva_su_retencion_de_ganancias()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRRG", cajero)
        ' Sets up cash box 1, a treasury account, a cash payment medium tied to that account and
        ' to box 1, and client 42. These are what the cash-box search and the payments dialog
        ' offer.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                                  "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
                                  "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
                                  "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)",
                                  "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_VENTA) VALUES (@R, 42, 'CLIENTE 42', 1, 80, '20123456786', 2)")
        Dim pagos As New Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
        ' The entry's single payment line puts 1,000 in HABER on account 1 through medium 1, at
        ' exchange rate 1.
        Dim linea = pagos.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow()
        linea.RENGLON = 1 : linea.CODIGO_CUENTA = 1 : linea.TIPO_MEDIO_PAGO = 1 : linea.CODIGO_MEDIO_PAGO = 1
        linea.IMPORTE_DEBE = 0D : linea.IMPORTE_HABER = 1000D : linea.TIPO_MONEDA = 1 : linea.TIPO_CAMBIO = 1D
        pagos.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(linea)
        Dim ganancias As New Fenix_Datos_GT.mTiposGeneral.TRetencionPracticadaGanancias
        ' The retention is 10% of the 1,000 net, which gives 100, all of it retained. These values
        ' are read back after the rectification.
        ganancias.fecha = Today : ganancias.codigo_regimen = 116 : ganancias.numero_certificado = 7 : ganancias.importe_neto_orden_pago = 1000D
        ganancias.porcentaje = 10D : ganancias.importe_retencion = 100D : ganancias.importe_retenido = 100D : ganancias.concepto_retencion = "HONORARIOS"
        Dim recibo As Integer
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The receipt is dated Today so that the list's today filter shows it. Its totals are
            ' the negative 1,000.
            recibo = Fenix_Datos_GT.oRECIBOS.INSERT(trs, 1, Today, 9, 1, "", 42, "CLIENTE 42", 80, "20123456786", "", "", "", "", "POSADAS", "3300", 914, "", 0D, 0D, 0D, -1000D, 0D, 0D,
                                                    -1000D, 0D, 0D, 0D, 1, 1D, 1, 1, 0, "", New Fenix_Datos_GT.DataSetVENTAS_RECIBOS, Nothing)
            Fenix_Datos_GT.oASIENTOS_TESORERIA.INSERT(trs, Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, 1, recibo, Short.MinValue, Today, "REC", "X", 9, 1, 42, Integer.MinValue,
                                                      80, "20123456786", "CLIENTE 42", "", -1000D, 1, 1D, 1, 1, pagos, Nothing, ganancias)
            trs.Commit()
        End Using
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        ' Picks the row whose second column reads "1". It then raises the list's protected OnClick
        ' through reflection, because a ListView has no PerformClick.
        cajero.Acciones("frmBuscar_numero_cajas") =
            Sub(f)
                Dim b = CType(f, GALBERIX.frmBuscar_numero_cajas)
                b.lv.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(1).Text = "1").Selected = True
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b.lv, {EventArgs.Empty})
            End Sub
        ' The payments dialog is accepted as it loads, so the rewritten entry holds whatever the
        ' dialog took over from the stored one.
        cajero.Acciones("frmMovimientos_tesoreria_pagos") = Sub(f) CType(f, GALBERIX.frmMovimientos_tesoreria_pagos).cmdAceptar.PerformClick()
        Using lista As New GALBERIX.frmMovimientos_recibos()
            lista.Show()
            lista.FiltroHoyToolStripMenuItem.PerformClick()
            ' Single also checks that the today filter lists this receipt exactly once.
            Dim fila = lista.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CInt(x.Cells(lista.dgcRegistro.Index).Value) = recibo)
            ' A DataGridView refuses a hidden cell as CurrentCell, so the row's first visible cell
            ' is taken.
            lista.dg.CurrentCell = fila.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
            lista.RectificarPagoToolStripMenuItem.PerformClick()
        End Using
        Xunit.Assert.Contains("frmMovimientos_tesoreria_pagos", cajero.Vistos)
        ' The entry is looked up after the rectification instead of reusing the registro from
        ' INSERT. The check therefore reads whichever entry now belongs to the receipt.
        Dim asiento = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, 1, recibo)
        Dim retencion = PointOfSaleTests.Leer("SELECT CODIGO_REGIMEN, IMPORTE_RETENCION, IMPORTE_RETENIDO, CONCEPTO_RETENCION FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", asiento)
        Xunit.Assert.Equal(1, retencion.Rows.Count)
        Xunit.Assert.Equal(116, CInt(retencion.Rows(0)("CODIGO_REGIMEN")))
        Xunit.Assert.Equal(100D, CDec(retencion.Rows(0)("IMPORTE_RETENCION")))
        Xunit.Assert.Equal(100D, CDec(retencion.Rows(0)("IMPORTE_RETENIDO")))
        Xunit.Assert.Equal("HONORARIOS", retencion.Rows(0)("CONCEPTO_RETENCION").ToString())
    End Sub

    <Xunit.Fact>
    Public Sub Remitos_sin_facturar_con_una_fecha_invalida_avisa_en_lugar_de_caer()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRSF", cajero)
        cajero.Mensajes.Clear()
        Using frm As New GALBERIX.frmListados_movimientos_ventas_remitos_sin_facturar()
            frm.Show()
            ' A checked client row is added by hand, so one client is selected without loading the
            ' list from the database.
            Dim li = frm.lvClientes.Items.Add("")
            li.SubItems.Add("42")
            li.SubItems.Add("CLIENTE 42")
            li.Checked = True
            ' Typed into the box, which keeps the focus: the toolbar button takes none, so no LostFocus runs.
            frm.txtFecha_desde.Text = "31/02/2026"
            ' Both buttons run with 31/02/2026, a date that does not exist. Each must show a
            ' warning instead of throwing, which gives the two messages checked below.
            frm.ImpresoraToolStripButton.PerformClick()
            frm.PantallaToolStripButton.PerformClick()
        End Using
        ' One warning each (Mono's message box shows its button and caption to the test, not its text).
        Xunit.Assert.Equal({"OKATENCION", "OKATENCION"}, cajero.Mensajes.ToArray())
    End Sub

    <Xunit.Fact>
    Public Sub El_menu_muestra_el_libro_de_IVA_segun_la_condicion_de_la_empresa()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTMNU", cajero)
        ' The first menu reads the company's condition as inserted by the station. The second
        ' reads it after the UPDATE, so the two must show opposite availability.
        Using menu As New GALBERIX.frmMenu()
            menu.Show()
            Xunit.Assert.False(menu.ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Available)
            Xunit.Assert.True(menu.ListadosComprasLibroIVAToolStripMenuItem1.Available)
            menu.Close()
        End Using
        ' Changes only the company's CONDICION_VENTA-independent CONDICION_IVA, to 6. A newly
        ' created menu is needed to see it.
        PointOfSaleTests.Ejecutar("UPDATE TABLA_CUITS SET CONDICION_IVA = 6 WHERE REGISTRO = @R")
        Using menu As New GALBERIX.frmMenu()
            menu.Show()
            Xunit.Assert.True(menu.ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Available)
            Xunit.Assert.False(menu.ListadosComprasLibroIVAToolStripMenuItem1.Available)
            Xunit.Assert.False(menu.ListadosMovimientosIVAF2002ToolStripMenuItem.Available)
            menu.Close()
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub Remitos_por_item_sin_agrupar_en_Excel_titula_las_columnas_del_detalle()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRPI", cajero)
        cajero.Mensajes.Clear()
        ' One remito for client 42, dated inside the March range used below. Its single line has 2
        ' units, none invoiced or rejected.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, TIPO_DESTINATARIO, ANULADO) VALUES (@R, 1, 1, '20260305', 'R', 3, 5, 42, 1, 0)",
                                  "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_FACTURADO, CANTIDAD_RECHAZADO) VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 'UN', 2, 0, 0)")
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "remitos-item-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' The save dialog is answered with the temp path, so the export writes the workbook there.
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_ventas_remitos_por_item()
            frm.Show()
            frm.txtFecha_desde.Text = "01/03/2026"
            frm.txtFecha_hasta.Text = "31/03/2026"
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        Xunit.Assert.Empty(cajero.Mensajes)
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            ' Row 9 holds the column titles and row 10 the first data row. IndexOf is 0-based,
            ' while column numbers start at 1, hence the +1 below.
            Dim titulos = hoja.Row(9).CellsUsed().Select(Function(c) c.GetString()).ToList()
            ' The detail row (SELECT * of the listing's query) under its own column names, not the per-item summary's.
            Dim columna = Function(nombre As String) titulos.IndexOf(nombre) + 1
            Xunit.Assert.Contains("FECHA", titulos)
            Xunit.Assert.Equal(2.0, hoja.Cell(10, columna("CANTIDAD")).GetDouble())
            Xunit.Assert.Equal("GASEOSA", hoja.Cell(10, columna("DESCRIPCION")).GetString())
        End Using
        ' The workbook is closed by the Using block above before its file is deleted.
        IO.File.Delete(archivo)
    End Sub

End Class
