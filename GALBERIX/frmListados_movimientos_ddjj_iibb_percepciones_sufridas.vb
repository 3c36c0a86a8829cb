' Shows the perceptions suffered for one period, and offers to print them, email them or export
' them to Excel or to a text file. On load, the caller-set PARAMETRO_PERIODO is split into year
' and month, and those select the rows that fill the grid and the running total. The same
' DataTable, dtPERCEPCIONES, later feeds the Excel export and the text file. The print and email
' actions instead rebuild a report from the year and month. The Excel layout comes from
' dtEncabezadoXLSX, built in the constructor. The text file is offered only when the registered
' CUIT's province code is 914, which Load detects by enabling a toolbar button.
Imports Fenix_Datos_GT.mDB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_movimientos_ddjj_iibb_percepciones_sufridas
    ''' <summary>
    ''' Describes the Excel columns in order, one row per output column. CAMPO names the source
    ''' column in dtPERCEPCIONES, LEYENDA is the header text, ALINEADO set to "DERECHA" right-aligns
    ''' the column, TOTALIZA adds a SUM row below the data, and FORMATO is an Excel number format.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable
    ''' <summary>
    ''' The caller must set this before the form loads. The year, the month and both export file
    ''' names are all derived from it.
    ''' </summary>
    Public PARAMETRO_PERIODO As String
    Dim SaveDlg As New SaveFileDialog
    ''' <summary>
    ''' Filled in Load and then reused by the Excel and text exports without being queried again, so
    ''' those exports reflect what the grid shows.
    ''' </summary>
    Dim dtPERCEPCIONES As New DataTable
    Dim bsPercepciones As New BindingSource

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        ' The keys below are lowercase while the columns were added in uppercase. This works
        ' because DataRow column lookup ignores case when the names are unique. Rows that set no
        ' "formato" keep DBNull there.
        Dim dr As DataRow
        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "FECHA_CONTABLE"
        dr("leyenda") = "FECHA"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dr("formato") = "dd/MM/yyyy"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "DESCRIPCION_TIPO_COMPROBANTE"
        dr("leyenda") = "TIPO COMPROBANTE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO1"
        dr("leyenda") = "PUNTO VENTA"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dr("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO2"
        dr("leyenda") = "NUMERO"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dr("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO_DOCUMENTO"
        dr("leyenda") = "Nº DOCUMENTO"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NOMBRE"
        dr("leyenda") = "NOMBRE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "IMPORTE"
        dr("leyenda") = "IMPORTE"
        dr("alineado") = "DERECHA"
        dr("totaliza") = True
        dr("formato") = "#,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

    End Sub
    Private Sub frmListados_movimientos_ingresos_brutos_percepciones_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim IMPORTE_TOTAL As Decimal
        Dim CODIGO_PROVINCIA As Int16
        ' The text-file export and the extra email attachment both depend on this button's Enabled
        ' state. That makes province code 914 the only case that enables them.
        CODIGO_PROVINCIA = SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT)
        If CODIGO_PROVINCIA = 914 Then ExportarLocalesToolStripButton1.Enabled = True

        ' The zero total and the bare "REGISTROS:" label stay visible only if the query below
        ' throws before the real values are set.
        txtTotal.Text = Format(0, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS:"

        dtPERCEPCIONES = oDDJJIIBB.PERCEPCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        bsPercepciones.DataSource = dtPERCEPCIONES
        ' Only the grid's designer-defined columns are shown; extra columns returned by the query
        ' stay hidden.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsPercepciones

        IMPORTE_TOTAL = 0
        ' The total is computed from the DataTable itself, not from the grid. Every row must
        ' therefore carry a value in IMPORTE that CDec can convert.
        For Each dr As DataRow In dtPERCEPCIONES.Rows
            IMPORTE_TOTAL = IMPORTE_TOTAL + CDec(dr("IMPORTE"))
        Next
        txtTotal.Text = Format(IMPORTE_TOTAL, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim REPORTE As ReportDocument
        REPORTE = oDDJJIIBB.CREATE_REPORT_PERCEPCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        ' The viewer is shown modally, so the report is closed and disposed only after the user
        ' closes the viewer.
        frmReportesViewer.crv.ReportSource = REPORTE
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        REPORTE.Close()
        REPORTE.Dispose()
    End Sub
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click

        Dim ok As Boolean = True
        Dim archivoXLSX As String = ""
        ' Builds "PERCEPCIONES_IIBB_MISIONES_<chars 3-6>-<chars 0-1>" from the period. For a
        ' period shaped "AA/BBBB" this gives "..._BBBB-AA". A period shorter than seven characters
        ' makes Substring throw.
        archivoXLSX = "PERCEPCIONES_IIBB_MISIONES_" & PARAMETRO_PERIODO.Substring(3, 4) & "-" & PARAMETRO_PERIODO.Substring(0, 2)

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = archivoXLSX
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            archivoXLSX = SaveDlg.FileName
            Cursor = Cursors.WaitCursor
            Dim objApp As New Microsoft.Office.Interop.Excel.Application
            Dim objLibro As Microsoft.Office.Interop.Excel.Workbook
            Dim objHoja As Microsoft.Office.Interop.Excel.Worksheet
            objLibro = objApp.Workbooks.Add()
            ' With alerts off, SaveAs overwrites an existing file without asking Excel's own
            ' confirmation. The SaveFileDialog prompt is then the only overwrite check.
            objApp.DisplayAlerts = False
            objHoja = objLibro.Worksheets(1)
            objHoja.Cells(1, 1) = SELECT_NOMBRE(REGISTRO_CUIT)
            objHoja.Cells(2, 1) = SELECT_CALLE(REGISTRO_CUIT) & " - " & SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the cell as text, so the CUIT is not parsed
            ' as a number.
            objHoja.Cells(3, 1) = "'CUIT: " & SELECT_CUIT(REGISTRO_CUIT)
            objHoja.Cells(5, 1) = "LISTADO DE PERCEPCIONES IIBB"
            objHoja.Range(objHoja.Cells(5, 1), objHoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            objHoja.Cells(6, 1) = "PERIODO: " & PARAMETRO_PERIODO
            objHoja.Range(objHoja.Cells(6, 1), objHoja.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle


            ' Row 9 holds the headers, data starts at row 10, and the total row sits at 10 + row
            ' count. Every later range is computed from this value, so moving the table means
            ' changing only this value.
            Dim FilaDatos As Integer = 9
            For fila As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                objHoja.Cells(FilaDatos, fila + 1) = dtEncabezadoXLSX.Rows(fila)("leyenda")
            Next
            With objHoja.Range(objHoja.Cells(FilaDatos, 1), objHoja.Cells(FilaDatos, dtEncabezadoXLSX.Rows.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
            End With
            'Datos
            For fila As Integer = 0 To dtPERCEPCIONES.Rows.Count - 1
                For datagrid As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell copies the field named by CAMPO. Every CAMPO must therefore exist
                    ' as a column in dtPERCEPCIONES, or the indexer throws.
                    objHoja.Cells(FilaDatos + 1 + fila, datagrid + 1) = dtPERCEPCIONES.Rows(fila)(dtEncabezadoXLSX.Rows(datagrid)("campo").ToString)
                Next
            Next
            'Totales
            For datagrid As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(datagrid)("totaliza") Then
                    ' The formula is relative in R1C1 notation. With 3 data rows, the total lands
                    ' in row 13 with =SUM(R[-3]C:R[-1]C), which covers rows 10 to 12. With no rows
                    ' it writes =0, because R[-0] would reference the total cell itself.
                    objHoja.Range(objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count + 1, datagrid + 1), objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count + 1, datagrid + 1)).FormulaR1C1 = If(dtPERCEPCIONES.Rows.Count = 0, "=0", "=SUM(R[-" & dtPERCEPCIONES.Rows.Count & "]C:R[-1]C)")
                    objHoja.Range(objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count + 1, datagrid + 1), objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count + 1, datagrid + 1)).NumberFormat = dtEncabezadoXLSX.Rows(datagrid)("formato").ToString
                End If
            Next
            'Formato de columnas
            For datagrid As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                ' DBNull.ToString returns "", so columns without a FORMATO keep Excel's default
                ' format. The range runs from the first to the last data row; the total row gets
                ' its format in the loop above.
                If dtEncabezadoXLSX.Rows(datagrid)("formato").ToString <> "" Then
                    objHoja.Range(objHoja.Cells(FilaDatos + 1, datagrid + 1), objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count, datagrid + 1)).NumberFormat = dtEncabezadoXLSX.Rows(datagrid)("formato").ToString
                End If
            Next
            'Alineado
            For datagrid As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(datagrid)("alineado").ToString = "DERECHA" Then
                    ' The range spans the header row through the last data row, so the total row
                    ' keeps its default alignment.
                    objHoja.Range(objHoja.Cells(FilaDatos, datagrid + 1), objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count, datagrid + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next
            'Border Final
            With objHoja.Range(objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count, 1), objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' AutoFit runs from the header through the total row. The title lines in rows 1 to 6
            ' are left out, so long company names don't widen column A.
            objHoja.Range(objHoja.Cells(FilaDatos, 1), objHoja.Cells(FilaDatos + dtPERCEPCIONES.Rows.Count + 1, objHoja.Columns.Count)).Columns.AutoFit()
            Cursor = Cursors.Default
            ' A failed save shows the message and skips opening the file. The workbook is still
            ' closed and Excel is still quit afterwards.
            Try
                objLibro.SaveAs(archivoXLSX)
                ok = True
            Catch ex As Exception
                ok = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            objLibro.Close()
            objApp.Quit()
            objApp = Nothing
            ' Process.Start opens the saved workbook with whatever program the system associates
            ' with .XLSX.
            If ok Then Process.Start(archivoXLSX)
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub EnviarMailToolStripButton1_Click(sender As Object, e As EventArgs) Handles EnviarMailToolStripButton1.Click
        Dim DESTINATARIO As String = ""
        Dim ASUNTO As String = ""
        Dim CUERPO As String = ""
        Dim ok As Boolean
        Dim REPORTE_DETALLE As ReportDocument
        Dim DiskOpts As DiskFileDestinationOptions
        Dim PdfRtfWordOpts As PdfRtfWordFormatOptions

        Dim FRM As frmSendMail
        ' Uses the default form instance. It is prefilled with the stored address of the
        ' accounting firm, and its cancelado flag decides whether anything is sent.
        FRM = frmSendMail
        FRM.txtDestinos.Text = SELECT_MAIL_ESTUDIO_CONTABLE(REGISTRO_CUIT)
        FRM.txtSubject.Text = "Adjunto informe lista de percepciones de IIBB correspondientes al período " & PARAMETRO_PERIODO & " de " & SELECT_NOMBRE(REGISTRO_CUIT)
        FRM.txtBody.Text = FRM.txtSubject.Text & vbNewLine & vbNewLine & "Enviado desde GT de Fénix Software (c)"
        FRM.ShowDialog()
        Dim SALIR As Boolean
        If Not FRM.cancelado Then
            DESTINATARIO = FRM.txtDestinos.Text
            ASUNTO = FRM.txtSubject.Text
            CUERPO = FRM.txtBody.Text
            SALIR = False
        Else
            SALIR = True
        End If
        ' The form is disposed before the early exit, so the cancel path also releases it.
        FRM.Dispose()
        If SALIR Then Exit Sub
        FRM = Nothing

        ok = True

        ProcesandoToolStripStatusLabel.Text = "Inicializando reportes..."
        Cursor = Cursors.WaitCursor
        REPORTE_DETALLE = oDDJJIIBB.CREATE_REPORT_PERCEPCIONES_SUFRIDAS(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        Cursor = Cursors.Default
        ProcesandoToolStripStatusLabel.Text = ""

        DiskOpts = New DiskFileDestinationOptions()
        PdfRtfWordOpts = New PdfRtfWordFormatOptions()
        Cursor = Cursors.WaitCursor
        ProcesandoToolStripStatusLabel.Text = "Generando el archivo PDF detallado..."
        StatusStrip1.Refresh()

        ' The PDF goes to PATH_TEMP under a name built from the year and month. The same name is
        ' rebuilt later for the attachment, so the two calls must keep identical arguments.
        DiskOpts.DiskFileName = PATH_TEMP + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))
        With REPORTE_DETALLE.ExportOptions
            .ExportDestinationType = ExportDestinationType.DiskFile
            .ExportFormatType = ExportFormatType.PortableDocFormat
            .DestinationOptions = DiskOpts
            .FormatOptions = PdfRtfWordOpts
        End With

        Try
            ' A failed export stops the send. The report is closed and disposed either way before
            ' that check.
            REPORTE_DETALLE.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo PDF detallado.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
            ok = False
        End Try
        REPORTE_DETALLE.Close()
        REPORTE_DETALLE.Dispose()
        Cursor = Cursors.Default

        If Not ok Then Exit Sub

        'RESUMEN
        Cursor = Cursors.WaitCursor
        ProcesandoToolStripStatusLabel.Text = "Generando el archivo PDF resumido..."
        StatusStrip1.Refresh()
        Cursor = Cursors.Default

        If Not ok Then Exit Sub

        ProcesandoToolStripStatusLabel.Text = ""
        StatusStrip1.Refresh()

        Cursor = Cursors.WaitCursor
        ProcesandoToolStripStatusLabel.Text = "Enviando e-mail..."
        StatusStrip1.Refresh()
        ' When this button was enabled in Load, the text file is written to PATH_TEMP too. It is
        ' attached alongside the PDF, and the mail is sent only if that export succeeds.
        If ExportarLocalesToolStripButton1.Enabled Then
            Try
                oDDJJIIBB.EXPORTAR_PERCEPCIONES_SUFRIDAS_MISIONES_TXT(dtPERCEPCIONES, PATH_TEMP + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO)))
                ok = True
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo exportar el archivo de percepciones.", "EnviarMailToolStripButton", ex, "")
                ok = False
            End Try

            If ok Then
                Try
                    SEND_MAIL(DESTINATARIO, SELECT_FE_MAIL_SMTP_MAIL(REGISTRO_CUIT), SELECT_NOMBRE(REGISTRO_CUIT), ASUNTO, CUERPO, {PATH_TEMP + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO)), PATH_TEMP + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))}, False)
                    ' After a successful send, the recipient typed by the user is stored. The next
                    ' email then prefills it through SELECT_MAIL_ESTUDIO_CONTABLE.
                    UPDATE_MAIL_ESTUDIO_CONTABLE(REGISTRO_CUIT, DESTINATARIO)
                    MessageBox.Show("Los archivos han sido enviados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo entregar el e-mail.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
                End Try
            End If
        Else
            Try
                ' Without the text export, only the detailed PDF is attached.
                SEND_MAIL(DESTINATARIO, SELECT_FE_MAIL_SMTP_MAIL(REGISTRO_CUIT), SELECT_NOMBRE(REGISTRO_CUIT), ASUNTO, CUERPO, {PATH_TEMP + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_REPORTE_PERCEPCIONES_SUFRIDAS_PDF(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO))}, False)
                UPDATE_MAIL_ESTUDIO_CONTABLE(REGISTRO_CUIT, DESTINATARIO)
                MessageBox.Show("Los archivos han sido enviados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo entregar el e-mail.", "EnviarMail en ListadosMovimientosDDJJ_IIBB_facturacion.", ex, "")
            End Try
        End If


        ProcesandoToolStripStatusLabel.Text = ""
        Cursor = Cursors.Default

    End Sub
    Private Sub ExportarLocalesToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarLocalesToolStripButton1.Click
        Dim Directorio As New FolderBrowserDialog
        Dim ex As Exception

        ' An empty period is rejected before the folder dialog opens.
        If dtPERCEPCIONES.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Presetting the start folder is best effort. A failure there leaves the dialog's own
        ' default.
        Try
            Directorio.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Catch ex
        End Try

        If Directorio.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                'EXPORTAR
                'Doy Forma al Archivo de Texto
                oDDJJIIBB.EXPORTAR_PERCEPCIONES_SUFRIDAS_MISIONES_TXT(dtPERCEPCIONES, Directorio.SelectedPath + "\" + oDDJJIIBB.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO)))
                MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - IIBB Misiones - Percepciones sufridas.", ex, "")
            End Try
        End If
    End Sub


End Class
