' Checks that the supplier statement, supplier due-date, cash-sheet and sales listing screens fill
' the columns they show and export. Each test drives a real screen: it fills the date and number
' boxes, presses a toolbar button, and reads grid cells or the Excel workbook written to a temp
' path. Pop-up screens and save dialogs are answered by actions registered on cajero under the
' form's name, and the values read are captured in local variables. The constructor seeds supplier
' 20 with one invoice on credit of 4.514,00. The globals it and the tests change (mDB,
' oConfiguracionLocal, oDatosLicencia) are shared, so the class sits in the xUnit "mDB"
' collection, whose tests never run in parallel.
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The columns the first commit's statement and due-date screens bind by name, on a database created by
' frmBase_datos_crear: the suppliers' account statement (grid and Excel file) and the suppliers' due dates.
<Collection("mDB")>
Public Class StatementColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' Collects the messages shown during a test in Mensajes and answers forms through the actions
    ''' in Acciones; it is disposed in Dispose.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' Branch 1 is the branch the station works on; the cash-sheet adjustment below is also
        ' inserted with NUMERO_LOCAL 1 so the screen finds it.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSTM", cajero)
        ' Screens are opened as standalone forms, so Show works without a parent window.
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Messages raised while the station is built are dropped, so each
        ' Assert.Empty(cajero.Mensajes) judges only the test's own steps.
        cajero.Mensajes.Clear()
        ' Supplier 20's invoice A 00001-00000045 of 4.514,00 on current account, due 10/03/2026.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'PROVEEDOR 20', 1, 80, '30712345671')",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, FECHA_VENCE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, " &
                                  "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, IMPORTE_PAGADO, DESCRIPCION, F_ALTA) VALUES (@R, 1, '20260310', '20260310', '20260310', 1, 'A', 1, 45, 1, 20, 1, 80, '30712345671', 'PROVEEDOR 20', 2, 3730.58, 783.42, 4514, 0, 'COMPRA', '20260310')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Puts the licence expiry back to Date.MinValue so the next test in the collection starts
        ' from the same value.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Supplier_statement_shows_voucher_number_and_running_balance_on_screen_and_in_Excel()
        ' A GUID in "N" format makes the file name unique per run, so a workbook left by an
        ' earlier run can't satisfy the assertions.
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "resumen-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' The save dialog opened by the Excel export is answered with this path.
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_compras_resumen_cuenta()
            frm.Show()
            frm.txtNumero_proveedor.Text = "20"
            ' Day and month alike, so the dates read the same in any culture.
            frm.txtFecha_desde.Text = "01/01/2026"
            ' 12/12 reads the same as day/month or month/day, so the range covers the whole
            ' invoice year in any culture.
            frm.txtFecha_hasta.Text = "12/12/2026"
            ' Fills frm.dg with the opening-balance row followed by supplier 20's movements in the
            ' range.
            frm.CalculosToolStripButton.PerformClick()
            ' Row 0 is the opening balance, so the invoice is row 1; the suffix check ignores
            ' whatever precedes the letter and numbers.
            Assert.EndsWith("A 00001 - 00000045", PointOfSaleTests.Celdas(frm.dg, "NUMERO COMPROBANTE")(1))
            ' Running balance: opening 0 + invoice 4.514,00 = 4.514,00; formatting the expected
            ' value the same way keeps the check culture-independent.
            Assert.Equal(Format(4514D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "SALDO ACUMULADO")(1))
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        ' Checked only after the form is disposed, so messages raised by the calculation or the
        ' export both count.
        Assert.Empty(cajero.Mensajes)
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            ' headers on row 9, the opening balance on row 10, the invoice on row 11
            Assert.EndsWith("A 00001 - 00000045", libro.Worksheet(1).Cell(11, 2).GetString())
            ' The balance column holds a number, not text: 0 + 4514 = 4514.
            Assert.Equal(4514.0, libro.Worksheet(1).Cell(11, 6).GetDouble())
        End Using
    End Sub

    <Fact>
    Public Sub Suppliers_due_dates_detail_shows_the_invoice_total()
        ' Stays Nothing unless the due-date screen opens, so the final Equal also proves that it
        ' opened.
        Dim totales As String() = Nothing
        cajero.Acciones("frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla)
                ' The cells are read before Close, while dg2 still holds the rows.
                totales = PointOfSaleTests.Celdas(pantalla.dg2, pantalla.dgc2_importe_total)
                pantalla.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores()
            frm.Show()
            frm.txtFecha_vencimiento_desde.Text = "01/01/2026"
            frm.txtFecha_vencimiento_hasta.Text = "12/12/2026"
            ' leaving the date box lists the suppliers with invoices falling due, all ticked
            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.txtFecha_vencimiento_desde, {EventArgs.Empty})
            ' Only supplier 20 has an invoice due in the range, so exactly one supplier is ticked.
            Assert.Equal(1, frm.lvProveedores.CheckedItems.Count)
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' A single detail row, carrying the invoice total of 4.514,00.
        Assert.Equal({Format(4514D, "#,###,##0.00")}, totales)
    End Sub

    <Fact>
    Public Sub Cash_sheet_opens_with_the_adjustments_of_the_desk_it_was_given()
        ' An adjustment of 100 charged to desk 3, the desk the screen is given below.
        PointOfSaleTests.Ejecutar("INSERT INTO AJUSTES_CAJA_INTERNO (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NOMBRE, CODIGO_CUENTA, DESCRIPCION_CUENTA, IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO, NUMERO_CAJA) " &
                                  "VALUES (@R, 1, 1, '20260310', 'AJUSTE CAJA 3', 1, 'EFECTIVO', 100, 0, 1, 3)")
        Using frm As New GALBERIX.frmListados_movimientos_tesoreria_planilla_caja()
            ' as the menu does: the desk is set once the screen exists, before it is shown
            frm.PARAMETRO_NUMERO_CAJA = 3
            frm.Show()
            ' Only desk 3's adjustment is listed.
            Assert.Equal({"AJUSTE CAJA 3"}, PointOfSaleTests.Celdas(frm.dg, "NOMBRE"))
        End Using
    End Sub

    ' Invoice B 00009-00000001 of 03/03/2026 to a final consumer, with no salesperson: ITC 10, carbon
    ' dioxide 20, forestal 30.
    Private Shared Sub FacturaConImpuestos()
        ' The invoice is written through the data layer in its own transaction; if INSERT throws,
        ' the connection is disposed without Commit.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The total adds every amount: 100 taxed + 21 VAT + 10 ITC + 20 carbon dioxide + 30
            ' forestal = 181, all paid in cash.
            oVENTAS_FACTURAS.INSERT(trs, 1, 1, New Date(2026, 3, 3), CShort(mTiposGeneral.TiposComprobanteENUM.FacturaB), "B", 9, 1, 1, Integer.MinValue, 5, 99, "", "CONSUMIDOR FINAL", "", "", "", "", "POSADAS", "3300", 14, "",
                                    1, 1, importe_gravado:=100D, importe_iva:=21D, importe_impuesto_iclygn:=10D, importe_impuesto_th:=20D, importe_tasa_forestal:=30D, importe_total:=181D,
                                    importe_contado:=181D, importe_pagado:=181D, tipo_moneda:=CInt(mTiposGeneral.TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test")
            trs.Commit()
        End Using
    End Sub

    <Fact>
    Public Sub Sales_by_month_detail_shows_each_tax_in_its_own_column()
        FacturaConImpuestos()
        Dim celdas As New Dictionary(Of String, String)
        cajero.Acciones("frmListados_movimientos_ventas_facturas_pantalla_por_mes") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_ventas_facturas_pantalla_por_mes)
                For Each c As DataGridViewColumn In pantalla.dg2.Columns
                    ' The cells of each tax column are joined with ";", so a second row would add
                    ' text and fail the single-value equality below.
                    If {"IMPUESTO ITC", "DIOXIDO CARBONO", "TASA FORESTAL"}.Contains(c.HeaderText) Then celdas(c.HeaderText) = String.Join(";", PointOfSaleTests.Celdas(pantalla.dg2, c))
                Next
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas()
            frm.Show()
            frm.txtFecha_desde.Text = "03/03/2026"
            frm.txtFecha_hasta.Text = "03/03/2026"
            ' The selected tab decides which report screen Pantalla opens, here the by-month one.
            frm.tc.SelectedTab = frm.TabPageMes
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Equal(Format(10D, "#,###,##0.00"), celdas("IMPUESTO ITC"))
        Assert.Equal(Format(20D, "#,###,##0.00"), celdas("DIOXIDO CARBONO"))
        Assert.Equal(Format(30D, "#,###,##0.00"), celdas("TASA FORESTAL"))
    End Sub

    <Fact>
    Public Sub Sales_by_salesperson_count_and_list_invoices_without_one_under_salesperson_0()
        FacturaConImpuestos()
        Dim numeros As String() = Nothing
        Dim totales As String() = Nothing
        Dim detalle As String() = Nothing
        cajero.Acciones("frmListados_movimientos_ventas_facturas_pantalla_por_vendedor") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_ventas_facturas_pantalla_por_vendedor)
                numeros = PointOfSaleTests.Celdas(pantalla.dg1, pantalla.dgc1Numero)
                totales = PointOfSaleTests.Celdas(pantalla.dg1, pantalla.dgc1Importe_total)
                detalle = PointOfSaleTests.Celdas(pantalla.dg2, pantalla.dgcNumero2)
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas()
            frm.Show()
            frm.txtFecha_desde.Text = "03/03/2026"
            frm.txtFecha_hasta.Text = "03/03/2026"
            frm.tc.SelectedTab = frm.TabPageVendedor
            ' the list shows the invoices with no salesperson as number 0
            Assert.Equal({"0"}, frm.lvVendedores.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' the summary row for salesperson 0 and the TOTAL row, and the detail of that row
        Assert.Equal({"0", ""}, numeros)
        ' With only salesperson 0, its summary total equals the TOTAL row.
        Assert.Equal(totales(1), totales(0))
        ' The detail lists the single seeded invoice.
        Assert.Single(detalle)
    End Sub

    <Fact>
    Public Sub Monotax_sales_book_in_Excel_asks_for_the_period_and_totals_an_empty_month_as_zero()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "libro-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_ventas_libro_ventas_monotributistas()
            frm.Show()
            ' With no period typed, the export raises exactly one message and writes no file.
            frm.ExcelToolStripButton.PerformClick()
            Assert.Equal(1, cajero.Mensajes.Count)
            Assert.False(IO.File.Exists(archivo))
            ' Cleared so the later Assert.Empty judges only the second export.
            cajero.Mensajes.Clear()
            ' a month with no invoices
            frm.txtPeriodo.Text = "022026"
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        Assert.Empty(cajero.Mensajes)
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            ' captions on row 7, no data rows, the totals on row 8
            Dim hoja = libro.Worksheet(1)
            ' The TOTAL column is found by its caption on row 7, not by a fixed position.
            Dim total = hoja.Row(7).CellsUsed().First(Function(c) c.GetString() = "TOTAL").Address.ColumnNumber
            ' With no invoices, the row right after the captions is the totals row, and its total
            ' is 0.
            Assert.Equal(0.0, hoja.Cell(8, total).GetDouble())
        End Using
    End Sub

    <Fact>
    Public Sub Sales_by_province_in_Excel_writes_the_checked_province()
        FacturaConImpuestos()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "provincias-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas()
            frm.Show()
            frm.txtFecha_desde.Text = "03/03/2026"
            frm.txtFecha_hasta.Text = "03/03/2026"
            frm.tc.SelectedTab = frm.TabPageProvincia
            ' The single seeded invoice gives one province row.
            Assert.Equal(1, frm.lvPorProvincia.Items.Count)
            ' Only checked provinces are exported, so the row is ticked before the export.
            frm.lvPorProvincia.Items(0).Checked = True
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        Assert.Empty(cajero.Mensajes)
        ' The workbook is written before the desktop tries to open it, so it exists even when the
        ' Win32Exception was caught.
        Assert.True(IO.File.Exists(archivo))
    End Sub

End Class
