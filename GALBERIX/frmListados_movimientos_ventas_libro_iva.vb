' Every button first passes the period text through PeriodoValido, which stops the action before
' any query runs when PeriodoOk rejects it. Pantalla and Excel both get their rows from LibroIVA,
' so the final-consumer grouping box shapes both the grid and the workbook. The printed reports
' receive only the period, the letterhead flag and, for the detailed formats, a starting page.
' Editing the period clears the grid, total and count, so the screen shows nothing until Pantalla
' is pressed again.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

''' <summary>
''' Monthly sales VAT book screen. Pantalla shows the month's invoices as oLIBRO_IVA_VENTAS builds
''' them, Impresora hands the period to the chosen book report (the detailed one in the company's
''' configured format, or one of the summaries), and Excel saves the book's rows as a workbook.
''' </summary>
Public Class frmListados_movimientos_ventas_libro_iva

    Private Sub frmListados_movimientos_ventas_libro_iva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is moved to the top-left corner only in MDI mode, and only then can the
        ' configuration maximize it.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    ''' <summary>
    ''' The book of the period typed: final-consumer invoices grouped when the box is checked.
    ''' </summary>
    Private Function LibroIVA() As DataSetListados_movimientos_ventas_libroIVA
        If chkResumir_consumidor_final.Checked Then
            Return oLIBRO_IVA_VENTAS.CREAR_DATASET_LIBRO_IVA_VENTAS_RESUMEN_VENTAS_CF(txtPeriodo.Text)
        Else
            Return oLIBRO_IVA_VENTAS.CREAR_DATASET_LIBRO_IVA_VENTAS(txtPeriodo.Text)
        End If
    End Function

    Private Function PeriodoValido() As Boolean
        ' On failure the period box regains focus so the user can correct it at once.
        If PeriodoOk(txtPeriodo.Text) = False Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        If Not PeriodoValido() Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' The book is queried again on each click, and nothing is cached between the buttons.
        Dim dtLibro As DataTable = LibroIVA().LIBRO_IVA
        dg.DataSource = dtLibro

        ' Voided invoices stay in the grid but are left out of the on-screen total.
        Dim ImporteTotal As Decimal = 0
        For Each oRow As DataRow In dtLibro.Rows
            ' A null ANULADO counts as not voided, and a null MONTO_TOTAL adds nothing. With rows
            ' of 100, 50 (voided) and 25, the total is 125 and the count shows 3, because voided
            ' rows still count as records.
            If Not IsDBNull(oRow("ANULADO")) AndAlso CBool(oRow("ANULADO")) Then Continue For
            If Not IsDBNull(oRow("MONTO_TOTAL")) Then ImporteTotal += CDec(oRow("MONTO_TOTAL"))
        Next
        txtImporte_total.Text = Format$(ImporteTotal, "#,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dtLibro.Rows.Count
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        If Not PeriodoValido() Then Exit Sub

        Dim crReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        ' The summary buttons are checked in order, and when none of them is checked the detailed
        ' book is printed.
        If rbtResumido_por_letra.Checked Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_LETRA(txtPeriodo.Text, chkMembrete.Checked)
        ElseIf rbtResumido_por_punto_venta.Checked Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_PUNTO_VENTA(txtPeriodo.Text, chkMembrete.Checked)
        ElseIf rbtResumido_por_alicuota.Checked Then
            crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_RESUMIDO_POR_ALICUOTA(txtPeriodo.Text, chkMembrete.Checked)
        Else
            ' The detailed book follows the company's configured format, one of four.
            Dim Pagina As Integer = CInt(Val(txtPagina.Text))
            ' Val reads only the leading number of txtPagina, so blank text gives page 0 and "12a"
            ' gives 12. Any format value not matched below falls back to format 1.
            Select Case oTABLA_CUITS.SELECT_TIPO_FORMATO_LIBRO_IVA(REGISTRO_CUIT)
                Case TiposFormatoLibroIVAEnum.IvaVentasFormato2
                    crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_2(txtPeriodo.Text, chkMembrete.Checked, Pagina)
                Case TiposFormatoLibroIVAEnum.IvaVentasFormato3
                    crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_3(txtPeriodo.Text, chkMembrete.Checked, Pagina)
                Case TiposFormatoLibroIVAEnum.IvaVentasFormato4
                    crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_4(txtPeriodo.Text, chkMembrete.Checked, Pagina)
                Case Else
                    crReport = oLIBRO_IVA_VENTAS.CREATE_REPORT_LIBRO_IVA_VENTAS_DETALLADO_FORMATO_1(txtPeriodo.Text, chkMembrete.Checked, Pagina)
            End Select
        End If

        frmReportesViewer.crv.ReportSource = crReport
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' Disposing after the modal dialog closes releases the default viewer instance, and the
        ' next reference to frmReportesViewer creates a fresh one.
        frmReportesViewer.Dispose()
    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        If Not PeriodoValido() Then Exit Sub

        Using SaveDlg As New SaveFileDialog
            SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
            SaveDlg.DefaultExt = "XLSX"
            SaveDlg.FileName = oLIBRO_IVA_VENTAS.NOMBRE_LIBRO_IVA_VENTAS_XLSX(txtPeriodo.Text)
            SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            ' Cancelling leaves before the book is built, so no query runs.
            If SaveDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            ' LibroIVA is called here again, so the grouping box's state at export time decides
            ' the rows, not what the grid last showed.
            FendeZa.oExportaDataTableExcel.Exportar(LibroIVA().LIBRO_IVA, SaveDlg.FileName, True, "LIBRO IVA VENTAS " & txtPeriodo.Text, "", True, "")
            Me.Cursor = Cursors.Default
        End Using
    End Sub

    Private Sub txtPeriodo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.GotFocus
        ' Selecting everything on focus lets a newly typed period replace the old one.
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriodo.TextChanged
        ' Another period empties the grid until Pantalla reloads it.
        dg.DataSource = Nothing
        txtImporte_total.Text = ""
        RegistrosToolStripStatusLabel.Text = ""
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmListados_movimientos_ventas_libro_iva_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form just as the Salir button does.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
