Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The columns the first commit's statement and due-date screens bind by name, on a database created by
' frmBase_datos_crear: the suppliers' account statement (grid and Excel file) and the suppliers' due dates.
<Collection("mDB")>
Public Class StatementColumnsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSTM", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        ' Supplier 20's invoice A 00001-00000045 of 4.514,00 on current account, due 10/03/2026.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'PROVEEDOR 20', 1, 80, '30712345671')",
                                  "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, FECHA_VENCE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, " &
                                  "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, IMPORTE_PAGADO, DESCRIPCION, F_ALTA) VALUES (@R, 1, '20260310', '20260310', '20260310', 1, 'A', 1, 45, 1, 20, 1, 80, '30712345671', 'PROVEEDOR 20', 2, 3730.58, 783.42, 4514, 0, 'COMPRA', '20260310')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Supplier_statement_shows_voucher_number_and_running_balance_on_screen_and_in_Excel()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "resumen-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_movimientos_compras_resumen_cuenta()
            frm.Show()
            frm.txtNumero_proveedor.Text = "20"
            ' Day and month alike, so the dates read the same in any culture.
            frm.txtFecha_desde.Text = "01/01/2026"
            frm.txtFecha_hasta.Text = "12/12/2026"
            frm.CalculosToolStripButton.PerformClick()
            Assert.EndsWith("A 00001 - 00000045", PointOfSaleTests.Celdas(frm.dg, "NUMERO COMPROBANTE")(1))
            Assert.Equal(Format(4514D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "SALDO ACUMULADO")(1))
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        Assert.Empty(cajero.Mensajes)
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            ' headers on row 9, the opening balance on row 10, the invoice on row 11
            Assert.EndsWith("A 00001 - 00000045", libro.Worksheet(1).Cell(11, 2).GetString())
            Assert.Equal(4514.0, libro.Worksheet(1).Cell(11, 6).GetDouble())
        End Using
    End Sub

    <Fact>
    Public Sub Suppliers_due_dates_detail_shows_the_invoice_total()
        Dim totales As String() = Nothing
        cajero.Acciones("frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla)
                totales = PointOfSaleTests.Celdas(pantalla.dg2, pantalla.dgc2_importe_total)
                pantalla.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores()
            frm.Show()
            frm.txtFecha_vencimiento_desde.Text = "01/01/2026"
            frm.txtFecha_vencimiento_hasta.Text = "12/12/2026"
            ' leaving the date box lists the suppliers with invoices falling due, all ticked
            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.txtFecha_vencimiento_desde, {EventArgs.Empty})
            Assert.Equal(1, frm.lvProveedores.CheckedItems.Count)
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Equal({Format(4514D, "#,###,##0.00")}, totales)
    End Sub

End Class
