' A Windows Forms screen that loads the retention rows for the period in `periodo` into a grid
' with a running total and a record count. It offers three outputs from that data: a Crystal
' report, an Excel workbook and a text export. The form shares two tables. `dtDATAGRID`, filled on
' Load, feeds the grid, the Excel sheet and the text export. `dtEncabezadoXLSX`, built in the
' constructor, fixes the Excel column order, headers, number formats, alignment and which columns
' get a sum. `periodo` must be assigned before the form loads, because Load and every output read
' it.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmListados_ddjj_IVA_F2002_retenciones_sufridas
    ''' <summary>
    ''' Period whose rows are listed; it must be set by the caller before the form is shown.
    ''' </summary>
    Public periodo As String

    ''' <summary>
    ''' Column specification for the Excel export: one row per sheet column, in sheet order.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable
    ''' <summary>
    ''' A single dialog shared by the Excel and text exports, so settings made by one remain on the
    ''' next use.
    ''' </summary>
    Dim SaveDlg As New SaveFileDialog

    ''' <summary>
    ''' Builds the Excel column specification; the order rows are added here is the left-to-right
    ''' column order on the sheet.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        dtEncabezadoXLSX = New DataTable
        ' CAMPO names the source column in dtDATAGRID, and LEYENDA is the header text. ALINEADO is
        ' checked for DERECHA, TOTALIZA adds a SUM cell under the column, and FORMATO becomes the
        ' Excel NumberFormat.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))


        Dim drXLSX As DataRow

        drXLSX = dtEncabezadoXLSX.NewRow
        ' Row values are set with lowercase names; DataTable column lookup falls back to a
        ' case-insensitive match, so they resolve to the uppercase columns.
        drXLSX("campo") = "RENGLON"
        drXLSX("leyenda") = "RENGLON"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        ' FORMATO is left unset here, so it stays DBNull and the export skips number formatting
        ' for this column.
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "FECHA"
        drXLSX("leyenda") = "FECHA"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        ' Passed to Excel as a NumberFormat, so date cells display as day/month/year.
        drXLSX("formato") = "dd/MM/yyyy"
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "NOMBRE_PROVINCIA"
        drXLSX("leyenda") = "PROVINCIA"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "NUMERO_DOCUMENTO"
        drXLSX("leyenda") = "CUIT"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "NOMBRE"
        drXLSX("leyenda") = "NOMBRE"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "DOMICILIO"
        drXLSX("leyenda") = "DOMICILIO"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "NUMERO_SUCURSAL"
        drXLSX("leyenda") = "SUCURSAL"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        ' A zero-padded format, so a value of 12 displays as 00012.
        drXLSX("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(drXLSX)


        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "NUMERO_CONSTANCIA"
        drXLSX("leyenda") = "Nº DE CONSTANCIA"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)


        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "IMPORTE"
        drXLSX("leyenda") = "IMPORTE"
        drXLSX("alineado") = "DERECHA"
        drXLSX("totaliza") = True
        ' Thousands separator with two decimals, so 1234.5 shows as 1,234.50. Because TOTALIZA is
        ' True, this column also gets a sum cell.
        drXLSX("formato") = "#,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "COMPROBANTE_TIPO"
        drXLSX("leyenda") = "TIPO COMPROBANTE"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "COMPROBANTE_LETRA"
        drXLSX("leyenda") = "LETRA"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "COMPROBANTE_NUMERO1"
        drXLSX("leyenda") = "PUNTO VENTA"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        drXLSX("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "COMPROBANTE_NUMERO2"
        drXLSX("leyenda") = "NUMERO"
        drXLSX("alineado") = "IZQUIERDA"
        drXLSX("totaliza") = False
        ' Eight-digit zero padding, so 345 displays as 00000345.
        drXLSX("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(drXLSX)

        drXLSX = dtEncabezadoXLSX.NewRow
        drXLSX("campo") = "IMPORTE_TOTAL"
        drXLSX("leyenda") = "TOTAL"
        drXLSX("alineado") = "DERECHA"
        drXLSX("totaliza") = True
        drXLSX("formato") = "#,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(drXLSX)


    End Sub

    Private Sub frmListados_movimientos_IVA_F731_retenciones_pagadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Loads the rows for periodo; the grid and both exports work from this table.
        dtDATAGRID = oDDJJF2002.DATATABLE_RETENCIONES_SUFRIDAS(periodo)

        Dim Total As Decimal = 0
        Dim dr As DataRow
        ' Sums the importe column of every row to get the total shown in the text box.
        For Each dr In dtDATAGRID.Rows
            Total = Total + CDec(dr.Item("importe"))
        Next
        Me.txtTotal.Text = Format(Total, "###,###,##0.00")

        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " + Me.dtDATAGRID.Rows.Count.ToString

        ' With column generation off, only the columns defined on the grid at design time are
        ' shown.
        Me.dg2.AutoGenerateColumns = False
        ' Binds through the BindingSource instead of binding the table to the grid directly.
        bsDATAGRID.DataSource = dtDATAGRID
        Me.dg2.DataSource = bsDATAGRID

    End Sub
    ''' <summary>
    ''' Prints through a Crystal report. It points the report's first data connection at the
    ''' application's database settings, then passes the registered CUIT, the year and month taken
    ''' from periodo, and the product name as parameters.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        Dim oListadosCrystal As New cListados_ddjj_IVA_F2002_retenciones_sufridas

        oListadosCrystal.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        oListadosCrystal.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
        ' Checks the report against the newly set connection before parameters are applied.
        oListadosCrystal.VerifyDatabase()

        oListadosCrystal.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        oListadosCrystal.SetParameterValue("ANIO", GetAnioPeriodo(Me.periodo))
        oListadosCrystal.SetParameterValue("MES", GetMesPeriodo(Me.periodo))
        oListadosCrystal.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)



        frmReportesViewer.crv.ReportSource = oListadosCrystal
        frmReportesViewer.Text = Me.Text
        ' The viewer is shown modally, so disposing the viewer and the report afterwards only
        ' happens once it is closed.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        oListadosCrystal.Close()
        oListadosCrystal.Dispose()

    End Sub

    ''' <summary>
    ''' Builds an Excel workbook through Interop, saves it where the user chooses, and opens it if
    ''' the save succeeded.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        Dim lc_informo_resultado As Boolean = True
        Dim lc_filename As String = ""
        Dim lc_sheet As String = ""

        ' Default file name uses the first two characters of periodo, so periodo must have at
        ' least two characters or Substring throws.
        lc_filename = "RETENCIONES_IVA_PAGADAS_" & GetAnioPeriodo(Me.periodo) & "-" & Me.periodo.Substring(0, 2)

        Me.SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        Me.SaveDlg.DefaultExt = "XLSX"
        Me.SaveDlg.FileName = lc_filename
        Me.SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Any result other than Cancel continues with the export.
        If Me.SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            lc_filename = Me.SaveDlg.FileName
            Me.Cursor = Cursors.WaitCursor

            Dim app As New Microsoft.Office.Interop.Excel.Application
            Dim wb As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add
            ' Turning alerts off keeps SaveAs from prompting when the chosen file already exists.
            app.DisplayAlerts = False
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet = wb.Sheets(1)

            Try
            ' Rows 1 to 3 hold the name, address and CUIT of the registered CUIT, read from the
            ' CUIT and province tables.
            ws.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            ws.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the cell as text.
            ws.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
            ws.Cells(5, 1) = "LISTADO DE RETENCIONES IVA PAGADAS"
            ws.Range(ws.Cells(5, 1), ws.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
            ws.Cells(7, 1) = "PERIODO: " & Me.periodo
            ws.Range(ws.Cells(7, 1), ws.Cells(7, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' Headers go on row 9 and data starts on row 10. With 3 data rows, data fills rows 10
            ' to 12 and the totals row is 13.
            Dim Fila_Inicial As Integer = 9

            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1

                ws.Cells(Fila_Inicial, i + 1) = dtEncabezadoXLSX.Rows(i).Item("leyenda")

            Next

            ' Top and bottom borders frame the header row across all 14 spec columns.
            With ws.Range(ws.Cells(Fila_Inicial, 1), ws.Cells(Fila_Inicial, dtEncabezadoXLSX.Rows.Count))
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

            For j As Integer = 0 To Me.dtDATAGRID.Rows.Count - 1

                For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1

                    ' Each cell is read from dtDATAGRID by the spec's CAMPO name, so every CAMPO
                    ' must exist as a column in the loaded table.
                    ws.Cells(Fila_Inicial + 1 + j, i + 1) = Me.dtDATAGRID.Rows(j).Item(dtEncabezadoXLSX.Rows(i).Item("campo").ToString)

                Next

            Next
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1

                If CBool(dtEncabezadoXLSX.Rows(i).Item("totaliza")) Then

                    ' Places a relative SUM one row below the data. With 3 rows the formula is
                    ' =SUM(R[-3]C:R[-1]C), which adds rows 10 to 12 of that column. Only IMPORTE
                    ' and IMPORTE_TOTAL have TOTALIZA set.
                    ws.Range(ws.Cells(Fila_Inicial + Me.dtDATAGRID.Rows.Count + 1, i + 1), ws.Cells(Fila_Inicial + Me.dtDATAGRID.Rows.Count + 1, i + 1)).FormulaR1C1 = "=SUM(R[-" & Me.dtDATAGRID.Rows.Count & "]C:R[-1]C)"
                    ws.Range(ws.Cells(Fila_Inicial + Me.dtDATAGRID.Rows.Count + 1, i + 1), ws.Cells(Fila_Inicial + Me.dtDATAGRID.Rows.Count + 1, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString

                End If

            Next

            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1

                ' Unset formats are DBNull, whose ToString is empty, so those columns keep Excel's
                ' default format.
                If dtEncabezadoXLSX.Rows(i).Item("formato").ToString <> "" Then

                    ws.Range(ws.Cells((Fila_Inicial + 1), i + 1), ws.Cells((Fila_Inicial + Me.dtDATAGRID.Rows.Count), i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString

                End If

            Next

            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1

                If dtEncabezadoXLSX.Rows(i).Item("alineado").ToString = "DERECHA" Then

                    ' Right alignment covers the header row through the last data row, not the
                    ' totals row.
                    ws.Range(ws.Cells(Fila_Inicial, i + 1), ws.Cells(Fila_Inicial + Me.dtDATAGRID.Rows.Count, i + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight

                End If
            Next

            ' A bottom border on the last data row separates the data from the totals row.
            With ws.Range(ws.Cells((Fila_Inicial + Me.dtDATAGRID.Rows.Count), 1), ws.Cells((Fila_Inicial + Me.dtDATAGRID.Rows.Count), dtEncabezadoXLSX.Rows.Count))

                With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

            End With


            ' Autofit spans from the header row to the totals row, so the title rows above do not
            ' widen column A.
            ws.Range(ws.Cells(Fila_Inicial, 1), ws.Cells(Fila_Inicial + Me.dtDATAGRID.Rows.Count + 1, ws.Columns.Count)).Columns.AutoFit()

            Me.Cursor = Cursors.Default

            ' A failed save is reported and clears lc_informo_resultado, so the file is not opened
            ' afterwards.
            Try
                wb.SaveAs(lc_filename)
                lc_informo_resultado = True
            Catch ex As Exception
                lc_informo_resultado = False

                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

            Finally
                ' Runs whether or not building the sheet failed, closing the workbook and quitting
                ' the Excel instance started above.
                Me.Cursor = Cursors.Default
                wb.Close()
                app.Quit()
            End Try
            app = Nothing

            If lc_informo_resultado Then
                ' Opens the saved file with the program associated with its extension.
                System.Diagnostics.Process.Start(lc_filename)
            End If

            Me.ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' Delegates to cmdSalir_Click so both exit controls behave the same.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.cmdSalir_Click(sender, e)

    End Sub


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub


    ''' <summary>
    ''' Filled in Load. The grid shows it through bsDATAGRID, and the Excel and text exports read it
    ''' directly.
    ''' </summary>
    Dim dtDATAGRID As New DataTable
    Dim bsDATAGRID As New BindingSource

    ''' <summary>
    ''' Writes the loaded rows to a text file through the F2002 object, refusing when there is
    ''' nothing to export.
    ''' </summary>
    Private Sub ExportarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarToolStripButton1.Click

        If Me.dtDATAGRID.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A failure to resolve the Documents folder is ignored, and the dialog keeps its previous
        ' directory.
        Try
            Me.SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Catch ex As Exception

        End Try

        ' Only DefaultExt and FileName are set here; Filter keeps whatever value the shared dialog
        ' already holds.
        Me.SaveDlg.DefaultExt = "TXT"
        Me.SaveDlg.FileName = "RETENCIONES_IVA_PAGADAS_" & GetAnioPeriodo(Me.periodo) & "_" & GetMesPeriodo(Me.periodo)

        If Me.SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            Try
                ' On failure the exception is shown and the sub exits before the completion
                ' message.
                oDDJJF2002.EXPORTAR_RETENCIONES_SUFRIDAS_TXT(dtDATAGRID, Me.SaveDlg.FileName)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "LISTADOS > MOVIMIENTOS > Retenciones sufridas iva", ex, Nothing)
                Exit Sub
            End Try

            MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
