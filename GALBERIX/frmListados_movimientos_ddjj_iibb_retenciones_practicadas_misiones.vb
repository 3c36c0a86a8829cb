' Lists the Misiones gross-income withholdings made in one period for a chosen regime code, and
' offers three outputs: a report viewer, an Excel workbook and a text file. Choosing a code, by
' typing it or through the search button, fills in its description when focus leaves the box; that
' in turn calls Mostrar, which reloads dtRegistros for the period's year and month, binds it to
' the grid and totals IMPORTE_RETENIDO. The Excel export writes whatever the grid holds at that
' moment. The text export reloads the data itself first. The caller must set PARAMETRO_PERIODO
' before any of these run.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports System.IO.Path
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports GALBERIX.oDDJJ_AGENTES_IIBB_RETENCIONES

Public Class frmListados_movimientos_ddjj_iibb_retenciones_practicadas_misiones
    Private SaveDlg As New SaveFileDialog
    ''' <summary>
    ''' Read by position in the Excel file name: month in characters 0–1 and a four-digit year from
    ''' index 3, so "03/2024" gives "2024-03". It is also passed to the year, month and YYYYMM
    ''' helpers.
    ''' </summary>
    Public PARAMETRO_PERIODO As String
    ''' <summary>
    ''' Mostrar replaces this table on every load, while bsRegistros stays as the grid's data
    ''' source.
    ''' </summary>
    Private dtRegistros As New DataTable
    Private bsRegistros As New BindingSource

    Public Sub New()
        InitializeComponent()
        ' The grid shows only its designer-defined columns. The Excel export depends on their
        ' order, because columns 9 to 11 are formatted as amounts.
        dg.AutoGenerateColumns = False
    End Sub
    Private Sub frmListados_movimientos_ingresos_brutos_percepciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        ' Only checks that the box is not empty; it does not check that the code exists.
        If txtCodigo_regimen_iibb.Text = "" Then
            oMessageBox.MostrarError("Seleccione el código del régimen.", "LISTADOS > MOVIMIENTOS > AGENTES DE RETENCION IIBB MISIONES", "", Nothing)
            Me.txtCodigo_regimen_iibb.Focus()
            Exit Sub
        End If
        ' The report is built from the period and the regime code, not from the rows in the grid.
        frmReportesViewer.crv.ReportSource = CREATE_REPORT_RETENCIONES_PRACTICADAS(GetAnioPeriodo(Me.PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO), Me.txtCodigo_regimen_iibb.Text)
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' Disposing the default form instance makes the next access to frmReportesViewer create a
        ' fresh one.
        frmReportesViewer.Dispose()
    End Sub
    Private Sub ExcelToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExcelToolStripButton.Click
        If txtCodigo_regimen_iibb.Text = "" Then
            oMessageBox.MostrarError("Seleccione el código del régimen.", "LISTADOS > MOVIMIENTOS > AGENTES DE RETENCION IIBB MISIONES", "", Nothing)
            Me.txtCodigo_regimen_iibb.Focus()
            Exit Sub
        End If
        Dim oArchivoOPEN As Boolean = True
        Dim pArchivo As String = ""
        pArchivo = "RETENCIONES_IIBB_MISIONES_PRACTICADAS_" & PARAMETRO_PERIODO.Substring(3, 4) & "-" & PARAMETRO_PERIODO.Substring(0, 2)
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = pArchivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Cancelling here returns before Excel is started.
        If SaveDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        pArchivo = SaveDlg.FileName
        Me.Cursor = Cursors.WaitCursor
        ' Starts Excel through COM. The Finally block below closes the workbook and quits Excel
        ' whether the export succeeds or fails.
        Dim oExcel As New Excel.Application
        Dim oBooK As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet
        Try
        oBooK = oExcel.Workbooks.Add
        ' With alerts off, SaveAs overwrites an existing file of the same name without asking.
        oExcel.DisplayAlerts = False
        'COMIENZO DE EXPORTACION (cabeceras)
        oSheet = oBooK.Worksheets(1)
        ' Rows 1 to 3 hold the company name, address and CUIT of the current registry entry
        ' mDB.REGISTRO_CUIT.
        oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
        oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
        ' The leading apostrophe makes Excel store the CUIT line as text.
        oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
        oSheet.Cells(5, 1) = "LISTADO DE RETENCIONES IIBB PRACTICADAS"
        oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        oSheet.Cells(6, 1) = "PERIODO: " & PARAMETRO_PERIODO
        oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
        ' Headers go on row 9 and data starts on row 10.
        Dim row As Integer = 9
        For iColumn = 0 To dg.Columns.Count - 1
            oSheet.Cells(row, iColumn + 1) = dg.Columns(iColumn).HeaderText 'COLUMNA
        Next

        With oSheet.Range(oSheet.Cells(row, 1), oSheet.Cells(row, dg.Columns.Count))
            .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
            With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

        End With
        ' The row count comes from dtRegistros but the values are read from the grid rows bound to
        ' it, in the grid's current column order.
        For iRow = 0 To dtRegistros.Rows.Count - 1
            For j As Integer = 0 To dg.Columns.Count - 1
                oSheet.Cells(row + 1 + iRow, j + 1) = dg.Rows(iRow).Cells(j).Value ' REGISTROS
            Next
        Next
        ' The totals go on the row just below the data. With 5 data rows that is row 15, where
        ' SUM(R[-5]C:R[-1]C) adds rows 10 to 14 of column 9. Column 11 gets the same kind of
        ' total, and column 10 gets none.
        oSheet.Range(oSheet.Cells(row + dg.Rows.Count + 1, 9), oSheet.Cells(row + dg.Rows.Count + 1, 9)).FormulaR1C1 = _
    "=SUM(R[-" & dg.Rows.Count & "]C:R[-1]C)"
        oSheet.Range(oSheet.Cells(row + dg.Rows.Count + 1, 9), oSheet.Cells(row + dg.Rows.Count + 1, 9)).NumberFormat = "###,###,##0.00"

        oSheet.Range(oSheet.Cells(row + dg.Rows.Count + 1, 11), oSheet.Cells(row + dg.Rows.Count + 1, 11)).FormulaR1C1 = _
    "=SUM(R[-" & dg.Rows.Count & "]C:R[-1]C)"
        oSheet.Range(oSheet.Cells(row + dg.Rows.Count + 1, 11), oSheet.Cells(row + dg.Rows.Count + 1, 11)).NumberFormat = "###,###,##0.00"

        For j = 0 To dg.Columns.Count - 1
            ' Data cells in columns 9 to 11 are shown with two decimals and thousands separators.
            oSheet.Range(oSheet.Cells(row + 1, 9), oSheet.Cells(row + dg.Rows.Count, 9)).NumberFormat = "###,###,##0.00"
            oSheet.Range(oSheet.Cells(row + 1, 10), oSheet.Cells(row + dg.Rows.Count, 10)).NumberFormat = "###,###,##0.00"
            oSheet.Range(oSheet.Cells(row + 1, 11), oSheet.Cells(row + dg.Rows.Count, 11)).NumberFormat = "###,###,##0.00"
        Next
        oSheet.Range(oSheet.Cells(row, 9), oSheet.Cells(row + dg.Columns.Count, 9)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
        oSheet.Range(oSheet.Cells(row, 11), oSheet.Cells(row + dg.Columns.Count, 11)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

        ' Draws a line under the last data row, which separates the data from the totals row.
        With oSheet.Range(oSheet.Cells(row + dg.Rows.Count, 1), oSheet.Cells(row + dg.Rows.Count, dg.Columns.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
        End With
        oSheet.Range(oSheet.Cells(row, 1), oSheet.Cells(row + dg.Columns.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
        Me.Cursor = Cursors.Default
        ' If saving fails, the error is shown and the flag is cleared so that no file is opened.
        ' The outer Finally still releases Excel.
        Try
            oBooK.SaveAs(pArchivo)
            oArchivoOPEN = True
        Catch ex As Exception
            oArchivoOPEN = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Finally
        ' oBooK is still Nothing if Workbooks.Add failed.
        If oBooK IsNot Nothing Then oBooK.Close()
        oExcel.Quit()
        oExcel = Nothing
        Me.Cursor = Cursors.Default
        End Try
        If oArchivoOPEN Then
            ' Opens the saved workbook in whatever program the shell associates with .xlsx.
            Process.Start(pArchivo)
        End If
        ProcesandoToolStripStatusLabel.Text = ""
    End Sub
    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Shares the close logic with the Salir button.
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub ExportarLocalesToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportarLocalesToolStripButton1.Click
        If txtCodigo_regimen_iibb.Text = "" Then
            oMessageBox.MostrarError("Seleccione el código del régimen.", "LISTADOS > MOVIMIENTOS > AGENTES DE RETENCION IIBB MISIONES", "", Nothing)
            Me.txtCodigo_regimen_iibb.Focus()
            Exit Sub
        End If

        Dim FBD As New FolderBrowserDialog
        Dim oEx As Exception
        ' Reloads the data so the file matches the current code and period. An empty result stops
        ' the export before any folder is asked for.
        Mostrar()
        If dtRegistros.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' If setting the start folder fails, the error is ignored and the dialog opens at its
            ' default location.
            FBD.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Catch ex As Exception
        End Try
        If FBD.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Try
            ' The file name comes from the year, month and regime code. It goes in the chosen
            ' folder, and the period is also passed in YYYYMM form.
            EXPORTAR_ARCHIVO_RETENCIONES_PRACTICADAS_MISIONES_TXT(dtRegistros, FBD.SelectedPath & "\" & NOMBRE_ARCHIVO_RETENCIONES_PRACTICADAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO), Me.txtCodigo_regimen_iibb.Text), GetPeriodoYYYYMM(Me.PARAMETRO_PERIODO))
            MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            oEx = ex
            oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - CM - Retenciones practicadas misiones.", oEx, "")
        End Try
    End Sub
    Private Sub cmdBuscar_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar.Click
        Dim iCod As String = ""
        ' A non-empty return means the user picked an entry. The code itself is then read from the
        ' CODIGO_REWGIMEN property.
        iCod = oBuscar_codigo_regimen_retencion_iibb.Buscar("")
        If iCod <> "" Then
            txtCodigo_regimen_iibb.Text = oBuscar_codigo_regimen_retencion_iibb.CODIGO_REWGIMEN
            txtDescripcion_regimen_iibb.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO(oBuscar_codigo_regimen_retencion_iibb.CODIGO_REWGIMEN))
            Me.txtCodigo_regimen_iibb.Focus()
            ' Tabbing out of the code box fires its LostFocus handler, which fills the description
            ' and loads the grid.
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtCodigo_regimen_iibb_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo_regimen_iibb.GotFocus
        ' Selecting all the text lets a new code replace the old one as the user types.
        Me.txtCodigo_regimen_iibb.SelectAll()
    End Sub
    Private Sub txtCodigo_regimen_iibb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_regimen_iibb.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.LLAMADA_EVENTO_KEYPRESS)
    End Sub
    Private Sub txtCodigo_regimen_iibb_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodigo_regimen_iibb.LostFocus
        ' An empty or unknown code clears the description and returns without reloading, so the
        ' grid keeps its last rows.
        If Me.txtCodigo_regimen_iibb.Text = "" Then
            Me.txtDescripcion_regimen_iibb.Text = ""
            Exit Sub
        End If
        If Not oTABLA_MEDIOS_PAGO_RETENCION_IIBB.EXISTE_CODIGO_REGIMEN(Me.txtCodigo_regimen_iibb.Text) Then
            Me.txtDescripcion_regimen_iibb.Text = ""
            Exit Sub
        End If
        Me.txtDescripcion_regimen_iibb.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO(Me.txtCodigo_regimen_iibb.Text))
        Mostrar()
    End Sub
    ''' <summary>
    ''' Fetches the withholdings for the period and the regime code, rebinds the grid and adds up
    ''' IMPORTE_RETENIDO for the total box. For example, amounts 1000 and 234.5 show as 1,234.50,
    ''' with separators that follow the current culture.
    ''' </summary>
    Private Sub Mostrar()
        Dim dTotal As Decimal
        Dim registro As DataRow

        ' The total and the record label are reset first, so they show zero if the fetch throws.
        txtTotal.Text = Format(0, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS:"
        dtRegistros = TABLA_RETENCIONES_PRACTICADAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO), Me.txtCodigo_regimen_iibb.Text)
        bsRegistros.DataSource = dtRegistros
        dg.DataSource = bsRegistros
        dTotal = 0
        For Each registro In dtRegistros.Rows
            dTotal += CDec(registro("IMPORTE_RETENIDO"))
        Next
        txtTotal.Text = Format(dTotal, "###,###,##0.00")
        ' The record count is taken from the grid after binding, not from the table.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub
End Class
