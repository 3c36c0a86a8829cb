' Loads the turnover-tax withholdings suffered for one period into a grid with a running total,
' and exports them as a printed report, an Excel workbook or a text file. The caller must set
' PARAMETRO_PERIODO before the form loads, because Load uses it to query the rows and every export
' reuses it. Load fills DATATABLE_RETENCIONES_SUFRIDAS once and completes each row with an address
' and an invoice total; the Excel and text exports read that same table, while the printed report
' comes from its own query. The Excel column layout comes from dtEncabezadoXLSX, which the
' constructor builds.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_ddjj_iibb_retenciones_sufridas

    ''' <summary>
    ''' Excel column layout: each row is one sheet column, in order, giving the source field, header
    ''' text, alignment, whether a SUM row is written, and a number format that is empty when none
    ''' applies.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable
    Dim SaveDlg As New SaveFileDialog

    ''' <summary>
    ''' Period text. The Substring calls read the month from the first two characters and the year
    ''' from positions 3 to 6, so a value shaped like 03/2024 is expected; a shorter string makes
    ''' the Excel export throw.
    ''' </summary>
    Public PARAMETRO_PERIODO As String

    ''' <summary>
    ''' Stays Nothing until Load runs, so both export handlers depend on Load having completed.
    ''' </summary>
    Private DATATABLE_RETENCIONES_SUFRIDAS As DataTable
    ''' <summary>
    ''' The grid binds to this BindingSource once, so setting its DataSource in Load refreshes the
    ''' grid without rebinding.
    ''' </summary>
    Private bsDATAGRID As New BindingSource

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        'INICIALIZACIÓN DE ENCABEZADOS PARA LA EXPORTACION DEL XLSX
        dtEncabezadoXLSX = New DataTable
        ' The rows below write these columns with lowercase names; the lookup still works because
        ' DataTable column lookup falls back to a case-insensitive match.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(System.String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(System.String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(System.String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(System.Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(System.String))

        Dim dtRow As DataRow
        ' Row order here is the column order in the sheet. Each campo must exist in the query
        ' result, or the data loop throws. Rows that set no formato leave it DBNull, which
        ' ToString turns into "", so the format loop skips them.
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "COMPROBANTE_FECHA" : dtRow.Item("leyenda") = "FECHA" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtRow.Item("formato") = "dd/MM/yyyy" : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "COMPROBANTE_TIPO" : dtRow.Item("leyenda") = "TIPO COMPROBANTE" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "COMPROBANTE_LETRA" : dtRow.Item("leyenda") = "LETRA" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "COMPROBANTE_NUMERO1" : dtRow.Item("leyenda") = "PUNTO VENTA" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtRow.Item("formato") = "00000" : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "COMPROBANTE_NUMERO2" : dtRow.Item("leyenda") = "NUMERO" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtRow.Item("formato") = "00000000" : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "DESCRIPCION_TIPO_DOCUMENTO" : dtRow.Item("leyenda") = "TIPO DE DOCUMENTO" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "NUMERO_DOCUMENTO" : dtRow.Item("leyenda") = "Nº DOCUMENTO" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "NOMBRE" : dtRow.Item("leyenda") = "NOMBRE" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "NUMERO_SUCURSAL" : dtRow.Item("leyenda") = "SUCURSAL" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtRow.Item("formato") = "00000" : dtEncabezadoXLSX.Rows.Add(dtRow)
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "NUMERO_CONSTANCIA" : dtRow.Item("leyenda") = "Nº DE CONSTANCIA" : dtRow.Item("alineado") = "IZQUIERDA" : dtRow.Item("totaliza") = False : dtEncabezadoXLSX.Rows.Add(dtRow)
        ' This is the only row with totaliza True, so the sheet gets a single SUM cell, in the
        ' last column.
        dtRow = dtEncabezadoXLSX.NewRow() : dtRow.Item("campo") = "IMPORTE" : dtRow.Item("leyenda") = "IMPORTE" : dtRow.Item("alineado") = "DERECHA" : dtRow.Item("totaliza") = True : dtRow.Item("formato") = "#,###,##0.00" : dtEncabezadoXLSX.Rows.Add(dtRow)

        ' The grid shows only the columns defined in the designer, not every field of the query.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsDATAGRID
    End Sub
    Private Sub frmListados_movimientos_ingresos_brutos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The text-export button is enabled only for province code 914; for any other code it
        ' keeps its designer state.
        Dim CODIGO_PROVINCIA As Int16 = oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)
        If CODIGO_PROVINCIA = 914 Then
            'MISIONES
            ExportarLocalesToolStripButton1.Enabled = True

        End If

        ' The year and month are split out of the period string before the query runs.
        DATATABLE_RETENCIONES_SUFRIDAS = oDDJJIIBB.RETENCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        bsDATAGRID.DataSource = DATATABLE_RETENCIONES_SUFRIDAS

        ' The total and counter are reset first, so they stay blank if the loop below throws.
        txtTotal.Text = Format(0, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS:"

        ' The total adds the "importe" field of every row, not the "importe_total" field that the
        ' loop fills in.
        Dim TOTAL_RETENCIONES As Decimal = 0
        'obtengo los datos que no tenemos en la consulta
        For Each drDDJJ_IIBB_MISIONES_DETALLE As DataRow In DATATABLE_RETENCIONES_SUFRIDAS.Rows
            ' Converting to Byte throws OverflowException for any value outside 0–255.
            Dim NUMERO_LOCAL As Byte = drDDJJ_IIBB_MISIONES_DETALLE.Item("NUMERO_LOCAL")
            Dim REGISTRO_INTERNO As Integer = drDDJJ_IIBB_MISIONES_DETALLE.Item("registro_movimiento")
            ' The query does not supply the address or the document total. Sales are looked up by
            ' local plus internal record, receipts by internal record only. Any other movement
            ' type throws and aborts the load. The address is joined with no space before "PISO:
            ' ", giving for example "Belgrano 45PISO: 1 DPTO: A".
            Select Case CType(drDDJJ_IIBB_MISIONES_DETALLE.Item("tipo_movimiento"), mTiposGeneral.TiposMovimientosTesoreriaENUM)
                Case mTiposGeneral.TiposMovimientosTesoreriaENUM.VENTAS
                    drDDJJ_IIBB_MISIONES_DETALLE.Item("domicilio") = oVENTAS_FACTURAS.SELECT_CALLE(NUMERO_LOCAL, REGISTRO_INTERNO) + " " + oVENTAS_FACTURAS.SELECT_NUMERO_CASA(NUMERO_LOCAL, REGISTRO_INTERNO) + "PISO: " + oVENTAS_FACTURAS.SELECT_PISO(NUMERO_LOCAL, REGISTRO_INTERNO) + " DPTO: " + oVENTAS_FACTURAS.SELECT_DPTO(NUMERO_LOCAL, REGISTRO_INTERNO)
                    drDDJJ_IIBB_MISIONES_DETALLE.Item("importe_total") = oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(NUMERO_LOCAL, REGISTRO_INTERNO)
                Case mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS
                    drDDJJ_IIBB_MISIONES_DETALLE.Item("domicilio") = oRECIBOS.SELECT_CALLE(REGISTRO_INTERNO) + " " + oRECIBOS.SELECT_NUMERO_CASA(REGISTRO_INTERNO) + "PISO: " + oRECIBOS.SELECT_PISO(REGISTRO_INTERNO) + " DPTO: " + oRECIBOS.SELECT_DPTO(REGISTRO_INTERNO)
                    drDDJJ_IIBB_MISIONES_DETALLE.Item("importe_total") = oRECIBOS.SELECT_IMPORTE_TOTAL(REGISTRO_INTERNO)
                Case Else
                    Throw New Exception("Tipo de movimiento no soportado")
            End Select
            ' CDec throws if importe is DBNull.
            TOTAL_RETENCIONES += CDec(drDDJJ_IIBB_MISIONES_DETALLE.Item("importe"))
        Next

        txtTotal.Text = Format(TOTAL_RETENCIONES, "###,###,##0.00")
        ' The count is read from the bound grid after the loop, not from the table.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " + dg.Rows.Count.ToString
    End Sub
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' The report is built by its own query for the same year and month, so the address and
        ' total filled in by Load are not passed to it.
        rpt = oDDJJIIBB.CREATE_REPORT_RETENCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))

        'carga el formulario de impresion
        frmReportesViewer.crv.ReportSource = rpt
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' After Dispose, the next access to the default form instance creates a new one, so every
        ' print gets a fresh viewer.
        frmReportesViewer.Dispose()
    End Sub
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        Dim GRABA_ARCHIVO As Boolean = True
        Dim ARCHIVO_XlSX As String = ""
        ' For a period of 03/2024 the suggested name is RETENCIONES_IIBB_MISIONES_2024-03.
        ARCHIVO_XlSX = "RETENCIONES_IIBB_MISIONES_" + PARAMETRO_PERIODO.Substring(3, 4) + "-" + PARAMETRO_PERIODO.Substring(0, 2)

        'configura el exploradore de archivos
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = ARCHIVO_XlSX
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        'muestra el dialogo de guardar
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ARCHIVO_XlSX = SaveDlg.FileName

            Cursor = Cursors.WaitCursor

            ' Starts an Excel instance through COM Interop, so Excel must be installed on the
            ' machine.
            Dim appXls As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
            Dim wb As Microsoft.Office.Interop.Excel.Workbook = appXls.Workbooks.Add
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet

            ' If any step that fills the sheet fails, the workbook is closed without saving and
            ' Excel is quit before the exception is rethrown, so no hidden Excel process is left
            ' running.
            Try
            appXls.DisplayAlerts = False 'formula para no mostrar la alerta de sobre escritura del archivo

            ws = CType(wb.Worksheets(1), Microsoft.Office.Interop.Excel.Worksheet)
            ws.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ws.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) + " - " + oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) + " - " + oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text.
            ws.Cells(3, 1) = "'CUIT: " + oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
            ws.Cells(5, 1) = "LISTADO DE RETENCIONES"
            ws.Range(ws.Cells(5, 1), ws.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            ws.Cells(6, 1) = "PERIODO: " + PARAMETRO_PERIODO
            ws.Range(ws.Cells(6, 1), ws.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle


            ' Rows 1 to 6 hold the company heading and headers go in row 9, so data starts at row
            ' 10. With 3 data rows the data fills rows 10 to 12, the separator line sits under row
            ' 12 and the total goes in row 13.
            Dim FILA_INICIO As Integer = 9
            'ETIQUETAS
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                ws.Cells(FILA_INICIO, i + 1) = dtEncabezadoXLSX.Rows(i).Item("leyenda")
            Next

            With ws.Range(ws.Cells(FILA_INICIO, 1), ws.Cells(FILA_INICIO, dtEncabezadoXLSX.Rows.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic 'xlAutomatic
                End With
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic 'xlAutomatic
                End With
            End With

            'DATOS
            For i As Integer = 0 To DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count - 1 Step 1
                For ii As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                    ' Each value is written with one COM call per cell. Its column is found by the
                    ' field name in campo.
                    ws.Cells(FILA_INICIO + 1 + i, ii + 1) = DATATABLE_RETENCIONES_SUFRIDAS.Rows(i).Item(dtEncabezadoXLSX.Rows(ii).Item("campo").ToString)
                Next
            Next

            'TOTALES
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If CType(dtEncabezadoXLSX.Rows(i).Item("totaliza"), Boolean) Then
                    ' The relative R1C1 range points back from the total row. With 3 rows the
                    ' total is in row 13, R[-3] is row 10 and R[-1] is row 12, which spans exactly
                    ' the data rows.
                    ws.Range(ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count + 1, i + 1), ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count + 1, i + 1)).FormulaR1C1 = "=SUM(R[-" + CType(DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count, String) + "]C:R[-1]C)"
                    ws.Range(ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count + 1, i + 1), ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count + 1, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next

            'formatos
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If dtEncabezadoXLSX.Rows(i).Item("formato").ToString <> "" Then
                    ' The format covers only the data rows, FILA_INICIO+1 to FILA_INICIO+N. The
                    ' total cell gets its own format in the loop above.
                    ws.Range(ws.Cells(FILA_INICIO + 1, i + 1), ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next

            'alineado
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1 Step 1
                If dtEncabezadoXLSX.Rows(i).Item("alineado").ToString = "DERECHA" Then
                    ' Right alignment runs from the header row through the last data row; the
                    ' total cell below is not included.
                    ws.Range(ws.Cells(FILA_INICIO, i + 1), ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count, i + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next

            'linea separadora total
            With ws.Range(ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count, 1), ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                ' Draws the bottom border of the last data row, which separates the data from the
                ' total row.
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic ' xlAutomatic
            End With

            ' AutoFit runs on every sheet column, from the header row through the total row.
            ws.Range(ws.Cells(FILA_INICIO, 1), ws.Cells(FILA_INICIO + DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count + 1, ws.Columns.Count)).Columns.AutoFit()

            Catch
                Cursor = Cursors.Default
                wb.Close(False)
                appXls.Quit()
                Throw
            End Try

            ' The cursor is restored before saving, so any save error appears with the normal
            ' cursor.
            Cursor = Cursors.Default

            Try
                ' DisplayAlerts is off, so an existing file is overwritten without a prompt. If
                ' the save fails the error is shown and the file is not opened.
                wb.SaveAs(ARCHIVO_XlSX)
                GRABA_ARCHIVO = True
            Catch ex As Exception
                GRABA_ARCHIVO = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Excel is closed and quit whether or not the save succeeded.
            wb.Close()
            appXls.Quit()
            appXls = Nothing

            ' Opens the saved workbook with whatever program the system associates with the file
            ' type.
            If GRABA_ARCHIVO = True Then Process.Start(ARCHIVO_XlSX)

            ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub
    Private Sub ExportarLocalesToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarLocalesToolStripButton1.Click
        Dim fbd As New FolderBrowserDialog
        ' Checks the table that Load filled; the export writes nothing for an empty period.
        If DATATABLE_RETENCIONES_SUFRIDAS.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' Any error while setting the start folder is ignored, and the dialog opens at its
            ' default location.
            fbd.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Catch ex As Exception
        End Try

        If fbd.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Dim RUTA As String = fbd.SelectedPath
            Dim NOMBRE_ARCHIVO As String = ""

            Try
                ' The file name is supplied by oDDJJIIBB for the period and joined to the chosen
                ' folder with a backslash.
                NOMBRE_ARCHIVO = RUTA + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_RETENCIONES_SUFRIDAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
                Exportar(NOMBRE_ARCHIVO)
                ' This message appears whenever Exportar returns, even for a province it does not
                ' handle, although the button is only enabled for code 914.
                MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - IIBB Misiones - Retenciones sufridas.", ex, "")
            End Try
        End If
    End Sub
    Private Sub Exportar(NombreArchivo As String)
        Dim CODIGO_PROVINCIA As Int16 = oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)
        ' The province is read again here rather than reused from Load.
        If CODIGO_PROVINCIA = 914 Then
            'MISIONES
            oDDJJIIBB.EXPORTAR_ARCHIVO_RETENCIONES_SUFRIDAS_MISIONES_TXT(DATATABLE_RETENCIONES_SUFRIDAS, NombreArchivo)
        End If
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Hands off to the cmdSalir handler, so both exits close the form the same way.
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
