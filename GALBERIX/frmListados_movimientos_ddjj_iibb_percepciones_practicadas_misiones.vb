' Lists the IIBB perceptions practiced in the month given by PARAMETRO_PERIODO for the CUIT in
' mDB.REGISTRO_CUIT, and offers a printed report, an .xlsx workbook and a text file export. Load
' fills the date boxes with the month's first and last day, loads dtRegistros through
' oDDJJ_AGENTES_IIBB_PERCEPCIONES, binds it to the grid through bsRegistros and totals its importe
' column. The constructor builds dtEncabezadoXLSX, which drives the Excel layout column by column.
' PARAMETRO_PERIODO must be set before the form loads, because Load and every export read it.
Imports Microsoft.Office.Interop
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmListados_movimientos_ddjj_iibb_percepciones_practicadas_misiones
    ''' <summary>
    ''' Excel column layout: row order is sheet column order, and each CAMPO value must name a
    ''' column of dtRegistros or the data loop of the Excel export throws.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable
    Dim SaveDlg As New SaveFileDialog
    ''' <summary>
    ''' The Excel file name reads the month from characters 0-1 and the year from characters 3-6, so
    ''' a value like 03/2024 becomes 2024-03.
    ''' </summary>
    Public PARAMETRO_PERIODO As String
    ''' <summary>
    ''' Replaced in Load by the table the data layer returns, so the bound grid, the filter and both
    ''' exports all work on that table.
    ''' </summary>
    Dim dtRegistros As New DataTable
    Dim bsRegistros As New BindingSource

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Columns are declared in upper case but filled through lower-case names; DataRow lookup
        ' by name falls back to a case-insensitive match, so both spellings reach the same column.
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim dtRow As DataRow

        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "FECHA"
        dtRow.Item("leyenda") = "FECHA"
        dtRow.Item("alineado") = "IZQUIERDA"
        dtRow.Item("totaliza") = False
        dtRow.Item("formato") = "dd/MM/yyyy"
        dtEncabezadoXLSX.Rows.Add(dtRow)

        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "NUMERO1"
        dtRow.Item("leyenda") = "PUNTO VENTA"
        dtRow.Item("alineado") = "IZQUIERDA"
        dtRow.Item("totaliza") = False
        dtRow.Item("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(dtRow)

        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "NUMERO2"
        dtRow.Item("leyenda") = "NUMERO"
        dtRow.Item("alineado") = "IZQUIERDA"
        dtRow.Item("totaliza") = False
        dtRow.Item("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(dtRow)

        ' No FORMATO is set here or for NOMBRE, so the cell stays DBNull, whose ToString is empty,
        ' and the Excel export leaves these columns unformatted.
        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "NUMERO_DOCUMENTO"
        dtRow.Item("leyenda") = "Nº DOCUMENTO"
        dtRow.Item("alineado") = "IZQUIERDA"
        dtRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dtRow)

        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "NOMBRE"
        dtRow.Item("leyenda") = "NOMBRE"
        dtRow.Item("alineado") = "IZQUIERDA"
        dtRow.Item("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dtRow)

        ' TOTALIZA True makes the Excel export put a SUM formula under this column, using the same
        ' format as its data.
        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "BASE_IMPONIBLE"
        dtRow.Item("leyenda") = "BASE IMPONIBLE"
        dtRow.Item("alineado") = "DERECHA"
        dtRow.Item("totaliza") = True
        dtRow.Item("formato") = "#,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dtRow)

        dtRow = dtEncabezadoXLSX.NewRow
        dtRow.Item("campo") = "IMPORTE"
        dtRow.Item("leyenda") = "IMPORTE"
        dtRow.Item("alineado") = "DERECHA"
        dtRow.Item("totaliza") = True
        dtRow.Item("formato") = "#,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dtRow)

        dtRegistros.Columns.Add("RENGLON", GetType(Integer))


        ' Keeps the grid to the columns defined in the designer instead of one per column of
        ' dtRegistros.
        dg.AutoGenerateColumns = False

    End Sub

    Private Sub frmListados_movimientos_ingresos_brutos_percepciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Day 1 gives the first day of the period's month.
        txtFecha_desde.Text = Format(DateSerial(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO), 1), "dd/MM/yyyy")
        ' Day 0 of the next month rolls back to the last day of this one: for month 2 of 2024,
        ' DateSerial(2024, 3, 0) is 29/02/2024, and for month 12 the month 13 overflows into the
        ' next year before the roll back, giving 31/12.
        txtFecha_hasta.Text = Format(DateSerial(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO) + 1, 0), "dd/MM/yyyy")

        ' The text export button is enabled only when this code is 914; for any other code it
        ' keeps whatever state the designer gave it.
        Dim mProvincia As Int16 = oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)

        ' Agrego este chequeo para mostrar el exportar a TXT para Misiones.
        If mProvincia = 914 Then
            ExportarToolStripButton1.Enabled = True
        End If

        txtTotal.Text = Format(0, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS:"

        dtRegistros = oDDJJ_AGENTES_IIBB_PERCEPCIONES.TABLA_PERCEPCIONES_PRACTICADAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

        bsRegistros.DataSource = dtRegistros
        dg.DataSource = bsRegistros

        Dim mTotalImporte As Decimal = 0

        ' Every row needs a non-null importe, since CDec of DBNull throws.
        For Each row As DataRow In dtRegistros.Rows
            mTotalImporte += CDec(row("importe"))

        Next

        txtTotal.Text = Format(mTotalImporte, "###,###,##0.00")

        ' Counts grid rows, so it reflects the binding after the data source is set.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        ' The report is built from year and month alone, so it ignores the date range typed in the
        ' boxes.
        frmReportesViewer.crv.ReportSource = oDDJJ_AGENTES_IIBB_PERCEPCIONES.CREATE_REPORT_PERCEPCIONES_PRACTICADAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        frmReportesViewer.Text = Me.Text

        frmReportesViewer.ShowDialog()
        ' Disposing the default instance means the next access to frmReportesViewer creates a
        ' fresh form.
        frmReportesViewer.Dispose()

    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        Dim mGenerarOK As Boolean = True
        Dim mArchivo As String = ""


        mArchivo = "PERCEPCIONES_IIBB_MISIONES_PRACTICADAS_" & PARAMETRO_PERIODO.Substring(3, 4) & "-" & PARAMETRO_PERIODO.Substring(0, 2)

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = mArchivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Anything but Cancel proceeds; the chosen path replaces the suggested name.
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then

            mArchivo = SaveDlg.FileName
            ' Inicializo las variables de Excel
            Cursor = Cursors.WaitCursor

            ' Starts a separate Excel process; the Finally block must close, quit and release
            ' every COM object created here, or that process can stay running.
            Dim oExcel = New Excel.Application
            Dim oBooks As Excel.Workbook = Nothing
            Dim oSheet As Excel.Worksheet = Nothing
            Try
            oBooks = oExcel.Workbooks.Add
            ' Turned off so that SaveAs can overwrite an existing file without a prompt.
            oExcel.DisplayAlerts = False
            oSheet = oBooks.Worksheets.Item(1)

            oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text instead of converting it
            ' to a number.
            oSheet.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

            oSheet.Cells(5, 1) = "LISTADO DE PERCEPCIONES IIBB PRACTICADAS"
            oSheet.Range(oSheet.Cells.Item(5, 1), oSheet.Cells.Item(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            oSheet.Cells(6, 1) = "PERIODO: " & PARAMETRO_PERIODO
            oSheet.Range(oSheet.Cells.Item(6, 1), oSheet.Cells.Item(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' Row 9 holds the captions, data starts at row 10 and the totals go one row below the
            ' last record, at iRen + count + 1.
            Dim iRen As Integer = 9

            For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                oSheet.Cells(iRen, i + 1) = dtEncabezadoXLSX.Rows(i).Item("leyenda")
            Next
            Dim mRango As Excel.Range = oSheet.Range(oSheet.Cells.Item(iRen, 1), oSheet.Cells.Item(iRen, dtEncabezadoXLSX.Rows.Count))
            mRango.VerticalAlignment = Excel.XlVAlign.xlVAlignTop
            With mRango.Borders(Excel.XlBordersIndex.xlEdgeTop)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With
            With mRango.Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' Writes every row of dtRegistros, so the date filter on bsRegistros has no effect on
            ' the workbook.
            For i = 0 To dtRegistros.Rows.Count - 1
                For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    oSheet.Cells(iRen + 1 + i, c + 1) = dtRegistros.Rows(i).Item(dtEncabezadoXLSX.Rows(c).Item("campo").ToString)
                Next
            Next

            For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("totaliza") Then
                    ' The R1C1 formula is relative to the totals cell: with 3 records the total
                    ' sits in row 13 and R[-3]C:R[-1]C sums rows 10 to 12 of the same column.
                    oSheet.Range(oSheet.Cells(iRen + dtRegistros.Rows.Count + 1, i + 1), oSheet.Cells(iRen + dtRegistros.Rows.Count + 1, i + 1)).FormulaR1C1 =
                    "=SUM(R[-" & dtRegistros.Rows.Count & "]C:R[-1]C)"
                    oSheet.Range(oSheet.Cells(iRen + dtRegistros.Rows.Count + 1, i + 1), oSheet.Cells(iRen + dtRegistros.Rows.Count + 1, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString

                End If
            Next

            For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' Applies the number format to the data rows only; columns with an empty FORMATO
                ' keep Excel's default.
                If dtEncabezadoXLSX.Rows(i).Item("formato").ToString <> "" Then
                    oSheet.Range(oSheet.Cells(iRen + 1, i + 1), oSheet.Cells(iRen + dtRegistros.Rows.Count, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next

            For i = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("alineado").ToString = "DERECHA" Then
                    ' The range runs from the caption row to the last data row.
                    oSheet.Range(oSheet.Cells(iRen, i + 1), oSheet.Cells(iRen + dtRegistros.Rows.Count, i + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                End If
            Next

            ' Draws a line under the last data row, separating the records from the totals.
            With oSheet.Range(oSheet.Cells(iRen + dtRegistros.Rows.Count, 1), oSheet.Cells(iRen + dtRegistros.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' Autofits every sheet column over the caption, data and totals rows, so widths follow
            ' the longest value written.
            oSheet.Range(oSheet.Cells(iRen, 1), oSheet.Cells(iRen + dtRegistros.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()

            Cursor = Cursors.Default
            ' Only a failed save is caught here: it shows the message and clears mGenerarOK so the
            ' file is not opened; errors in the building steps above are not caught by this
            ' handler and pass on once the Finally block has run.
            Try
                oBooks.SaveAs(mArchivo)
                mGenerarOK = True
            Catch ex As Exception
                mGenerarOK = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' Closes the workbook and quits Excel, then releases the sheet, book and application
            ' COM references, so no reference keeps the process alive.
            If oBooks IsNot Nothing Then oBooks.Close()
            oExcel.Quit()
            If oSheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oSheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oSheet)
            If oBooks IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oBooks) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oBooks)
            If System.Runtime.InteropServices.Marshal.IsComObject(oExcel) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcel)

            oExcel = Nothing
            End Try

            If mGenerarOK Then
                ' Opens the saved workbook with whatever program the system associates with .xlsx.
                Process.Start(mArchivo)
            End If
            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Shares the close logic with the form's exit button.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub ExportarToolStripButton1_Click(sender As Object, e As EventArgs)

        Dim mFolder As New FolderBrowserDialog

        If dtRegistros.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        Try
            ' carpeta inicial en MIS DOCUMENTOS
            mFolder.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        Catch ex As Exception

        End Try

        ' solicitar carpeta destino
        If mFolder.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            Try
                oDDJJ_AGENTES_IIBB_PERCEPCIONES.EXPORTAR_ARCHIVO_PERCEPCIONES_PRACTICADAS_MISIONES_TXT(dtRegistros, mFolder.SelectedPath & "\" &
                    oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO)),
                    GetPeriodoYYYYMM(PARAMETRO_PERIODO))

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - CM - Percepciones practicadas.", ex, "")
            End Try


            MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Filter runs on the BindingSource, so only the grid view changes; dtRegistros and the exports
    ''' still see every row.
    ''' </summary>
    Private Sub Filtro()

        ' Hides every row first, so an unparsable date in either box leaves the grid empty.
        bsRegistros.Filter = "False"
        Dim mFechaDesde As Date
        Dim mFechaHasta As Date

        If DateTime.TryParse(txtFecha_desde.Text, mFechaDesde) AndAlso
            DateTime.TryParse(txtFecha_hasta.Text, mFechaHasta) Then
            ' Intersects the period's month with the typed range, so the boxes can narrow the
            ' month but never widen it: for period 02/2024 with 10/02/2024 to 31/03/2024, only
            ' 10/02 to 29/02 show. Dates go inside # in MM/dd/yyyy, the form DataView expressions
            ' read for date literals.
            bsRegistros.Filter = "FECHA >= #" &
            DateSerial(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO), 1).ToString("MM/dd/yyyy") & "# AND
                            FECHA <= #" & DateSerial(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO) + 1, 0).ToString("MM/dd/yyyy") & "# AND
                            FECHA >= #" & Format(DateTime.Parse(txtFecha_desde.Text), "MM/dd/yyyy") & "# AND 
                            FECHA <= #" & Format(DateTime.Parse(txtFecha_hasta.Text), "MM/dd/yyyy") & "#"


        End If
        ' Recounted after the filter, so the label shows the visible rows.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_desde.CloseUp
        ' Only copies the picked date into the box; the filter runs later, when the box loses
        ' focus.
        txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_hasta.CloseUp
        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        ' Selecting the whole text lets a typed date replace the old one.
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        ' Each date box reapplies the whole filter on leaving it, reading both boxes.
        Filtro()
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        Filtro()
    End Sub

    ''' <summary>
    ''' Exports every row of dtRegistros, unfiltered, into a file in the chosen folder whose name
    ''' the data layer builds from the period's year and month, along with the period as YYYYMM.
    ''' </summary>
    Private Sub ExportarToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ExportarToolStripButton1.Click
        Dim mFolder As New FolderBrowserDialog

        If dtRegistros.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        ' A failure while setting the start folder is ignored, and the dialog still opens with its
        ' default path.
        Try
            ' carpeta inicial en MIS DOCUMENTOS
            mFolder.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        Catch ex As Exception

        End Try

        ' solicitar carpeta destino
        If mFolder.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            Try
                oDDJJ_AGENTES_IIBB_PERCEPCIONES.EXPORTAR_ARCHIVO_PERCEPCIONES_PRACTICADAS_MISIONES_TXT(dtRegistros, mFolder.SelectedPath & "\" &
                    oDDJJ_AGENTES_IIBB_PERCEPCIONES.NOMBRE_ARCHIVO_PERCEPCIONES_PRACTICADAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO)),
                    GetPeriodoYYYYMM(PARAMETRO_PERIODO))
                ' Reached only when the export did not throw, so the success message never follows
                ' the error message.
                MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - CM - Percepciones practicadas.", ex, Nothing)
            End Try


        End If

    End Sub
End Class
