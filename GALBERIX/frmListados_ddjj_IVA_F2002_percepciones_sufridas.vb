' Loads the IVA perceptions suffered in the period held in `periodo`, shows them in a grid, and
' shows their total and the record count. The same period drives three outputs. A text file is
' written by oDDJJF2002 into a folder the user picks. A Crystal report queries the database itself
' using the period's year and month. An Excel workbook is built cell by cell through Office
' interop. The workbook's data columns, their order, alignment, number formats and total row all
' come from dtEncabezadoXLSX, filled in the constructor.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmListados_ddjj_IVA_F2002_percepciones_sufridas
    ''' <summary>
    ''' Must be assigned by the caller before the form loads, because Load passes it to oDDJJF2002
    ''' and the report and Excel export split it into year and month.
    ''' </summary>
    Public periodo As String
    ''' <summary>
    ''' Column specification for the Excel export, one row per sheet column in output order. CAMPO
    ''' must name a column of dtPERCEPCIONES, TOTALIZA adds a SUM cell below the data, and FORMATO
    ''' becomes the cells' NumberFormat.
    ''' </summary>
    Private dtEncabezadoXLSX As DataTable

    ''' <summary>
    ''' Replaced in Load by the table returned from DATATABLE_PERCEPCIONES_SUFRIDAS, so the RENGLON
    ''' column added in the constructor only exists on this initial empty table.
    ''' </summary>
    Private dtPERCEPCIONES As New DataTable
    Private bsDATAGRID As New BindingSource

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        'DATATABLE ENCABEZADO PARA EXPORTAR A XLSX DESDE EL MONITOR
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim rowXLS As DataRow

        ' Rows that never set FORMATO keep DBNull there, and ToString turns that into an empty
        ' string, which the Excel formatting loop reads as no format.
        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "RENGLON"
        rowXLS("leyenda") = "RENGLON"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "FECHA"
        rowXLS("leyenda") = "FECHA"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        rowXLS("formato") = "dd/MM/yyyy"
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "CUIT"
        rowXLS("leyenda") = "CUIT"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "NOMBRE"
        rowXLS("leyenda") = "NOMBRE"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "COMPROBANTE_TIPO"
        rowXLS("leyenda") = "TIPO COMPROBANTE"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "COMPROBANTE_LETRA"
        rowXLS("leyenda") = "LETRA"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "COMPROBANTE_NUMERO1"
        rowXLS("leyenda") = "PUNTO VENTA"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        ' Zero-padded masks fix the digit count in Excel, for example point of sale 12 shows as
        ' 00012 and regime code 7 as 007.
        rowXLS("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "COMPROBANTE_NUMERO2"
        rowXLS("leyenda") = "NUMERO"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        rowXLS("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "CODIGO_REGIMEN_PERCEPCION_IVA"
        rowXLS("leyenda") = "CODIGO REGIMEN"
        rowXLS("alineado") = "IZQUIERDA"
        rowXLS("totaliza") = False
        rowXLS("formato") = "000"
        dtEncabezadoXLSX.Rows.Add(rowXLS)

        ' IMPORTE is the only row with TOTALIZA set, so the sheet gets a single SUM cell, under
        ' this last column, formatted with this same mask.
        rowXLS = dtEncabezadoXLSX.NewRow()
        rowXLS("campo") = "IMPORTE"
        rowXLS("leyenda") = "IMPORTE"
        rowXLS("alineado") = "DERECHA"
        rowXLS("totaliza") = True
        rowXLS("formato") = "#,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(rowXLS)


        dtPERCEPCIONES.Columns.Add("RENGLON", GetType(Integer))

        ' With automatic columns off, the grid shows only the columns defined on dg2 that are
        ' bound to fields of the table.
        dg2.AutoGenerateColumns = False

    End Sub

    Private Sub frmListados_movimientos_IVA_F731_percepciones_pagadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The grid total below sums importe_percepcion_iva, while the Excel export reads IMPORTE,
        ' so the returned table must carry both columns.
        dtPERCEPCIONES = oDDJJF2002.DATATABLE_PERCEPCIONES_SUFRIDAS(periodo)

        bsDATAGRID.DataSource = dtPERCEPCIONES
        dg2.DataSource = bsDATAGRID

        txtTotal.Text = Format(0, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS:"

        Dim total As Decimal = 0
        For Each row As DataRow In dtPERCEPCIONES.Rows
            ' CDec raises an exception on a DBNull amount, so a record with no amount stops the
            ' load before the total is shown.
            total = total + CDec(row.Item("importe_percepcion_iva"))
        Next

        txtTotal.Text = Format(total, "###,###,##0.00")
        ' The count is read from the grid rows rather than from the table.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count.ToString()

    End Sub

    Private Sub ExportarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarToolStripButton1.Click
        Dim dlg2 As New FolderBrowserDialog

        Try
            ' Starts the browser at the user's documents folder. If that lookup fails, the error
            ' is ignored and the dialog opens at its default root.
            dlg2.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Catch ex As Exception

        End Try

        If dlg2.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            Try
                ' Writes the same table shown in the grid. The file name comes from the period and
                ' is joined to the chosen folder with a backslash.
                oDDJJF2002.EXPORTAR_PERCEPCIONES_SUFRIDAS_TXT_PARA_F2002(dtPERCEPCIONES, dlg2.SelectedPath & "\" & oDDJJF2002.NOMBRE_ARCHIVO_PERCEPCIONES_SUFRIDAS_TXT(periodo))
                MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "LISTADOS > MOVIMIENTOS > Percepciones sufridas iva", ex, Nothing)
            End Try

        End If
        dlg2.Dispose()

    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim oReporte As New cListados_ddjj_IVA_F2002_percepciones_sufridas

        ' The report reads from the database itself rather than from dtPERCEPCIONES, so its first
        ' connection is pointed at the current server, database and login before VerifyDatabase.
        oReporte.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)

        ' The report filters by separate year and month parameters derived from the period string.
        oReporte.SetParameterValue("ANIO", Module2.GetAnioPeriodo(periodo))
        oReporte.SetParameterValue("MES", Module2.GetMesPeriodo(periodo))

        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = oReporte
        frmReportesViewer.Text = Me.Text

        ' ShowDialog blocks until the viewer closes, so the viewer and the report are disposed
        ' only after the user is done.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        oReporte.Close()
        oReporte.Dispose()
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        Dim dlg1 As New SaveFileDialog
        Dim Resp As Boolean = True

        Dim filename As String = ""

        ' Suggested name, for example PERCEPCIONES_IVA_PAGADAS_ followed by the year, a hyphen and
        ' the month from the period.
        filename = "PERCEPCIONES_IVA_PAGADAS_" & GetAnioPeriodo(periodo) & "-" & GetMesPeriodo(periodo)

        dlg1.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        dlg1.DefaultExt = "XLSX"
        dlg1.FileName = filename
        dlg1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If dlg1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            filename = dlg1.FileName

            Cursor = Cursors.WaitCursor

            Dim xls As New Microsoft.Office.Interop.Excel.Application
            Dim libro As Microsoft.Office.Interop.Excel.Workbook = xls.Workbooks.Add

            ' Suppresses Excel's own prompts, such as overwrite confirmation on SaveAs and the
            ' save prompt on Close.
            xls.DisplayAlerts = False
            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet
            Try
            hoja = libro.Sheets(1)

            'CABEZAL
            hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)

            hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text instead of converting it
            ' to a number.
            hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)


            'PRIMER TITULO
            hoja.Cells(5, 1) = "LISTADO DE PERCEPCIONES IVA PAGADAS"
            hoja.Range(hoja.Cells(5, 1), hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            'PRIMER TITULO
            hoja.Cells(7, 1) = "PERIODO: " & periodo
            hoja.Range(hoja.Cells(7, 1), hoja.Cells(7, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            ' Row 9 holds the headers, records occupy rows 10 to 9+n, and the total goes on row
            ' 10+n, where n is the record count.
            Dim fila As Integer = 9

            'COLUMNAS LINE0 2
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                hoja.Cells(fila, i + 1) = dtEncabezadoXLSX.Rows(i).Item("leyenda")
            Next

            'PINTAMO LAS COLUMNAS DEL TITULO
            With hoja.Range(hoja.Cells(fila, 1), hoja.Cells(fila, dtEncabezadoXLSX.Rows.Count))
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


            'CUERPO
            Dim ff As Integer
            Dim cc As Integer

            For ff = 0 To dtPERCEPCIONES.Rows.Count - 1
                For cc = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Each cell takes the field named by that column's CAMPO, with record ff
                    ' landing on sheet row fila+1+ff, so the first record goes on row 10.
                    hoja.Cells(fila + 1 + ff, cc + 1) = dtPERCEPCIONES.Rows(ff).Item(dtEncabezadoXLSX.Rows(cc).Item("campo").ToString)
                Next
            Next


            'TOTALIZA
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("totaliza") = True Then
                    ' The relative R1C1 formula sums the n cells above it. For example, with 3
                    ' records the total sits on row 13 and =SUM(R[-3]C:R[-1]C) covers rows 10 to
                    ' 12.
                    hoja.Range(hoja.Cells(fila + dtPERCEPCIONES.Rows.Count + 1, i + 1), hoja.Cells(fila + dtPERCEPCIONES.Rows.Count + 1, i + 1)).FormulaR1C1 = "=SUM(R[-" & dtPERCEPCIONES.Rows.Count & "]C:R[-1]C)"
                    hoja.Range(hoja.Cells(fila + dtPERCEPCIONES.Rows.Count + 1, i + 1), hoja.Cells(fila + dtPERCEPCIONES.Rows.Count + 1, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next


            'FORMATOS
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("formato").ToString <> "" Then
                    ' Formats cover only the data rows, fila+1 through fila+n, while the total row
                    ' gets its format in the loop above.
                    hoja.Range(hoja.Cells(fila + 1, i + 1), hoja.Cells(fila + dtPERCEPCIONES.Rows.Count, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next

            'ALINEACION
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("alineado").ToString = "DERECHA" Then
                    ' The range starts at the header row so the title aligns with its numbers, and
                    ' it stops at fila+n, which leaves the total cell unaligned.
                    hoja.Range(hoja.Cells(fila, i + 1), hoja.Cells(fila + dtPERCEPCIONES.Rows.Count, i + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next

            ' Draws a line under the last data row, separating the records from the total row.
            With hoja.Range(hoja.Cells(fila + dtPERCEPCIONES.Rows.Count, 1), hoja.Cells(fila + dtPERCEPCIONES.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With


            '----------------------------------AUTOAJUSTAR COLUMNAS
            hoja.Range(hoja.Cells(fila, 1), hoja.Cells((fila + dtPERCEPCIONES.Rows.Count) + 1, hoja.Columns.Count)).Columns.AutoFit()

            Cursor = Cursors.Default

            Try
                ' SaveAs has its own handler so a failed save only reports the error and clears
                ' Resp, which skips opening the file. The outer Finally still closes the workbook
                ' and quits Excel.
                libro.SaveAs(filename)
                Resp = True
            Catch ex As Exception
                Resp = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                Cursor = Cursors.Default
                libro.Close()
                xls.Quit()
            End Try
            xls = Nothing

            If Resp = True Then
                ' Opens the saved workbook with the program the system associates with the file
                ' type.
                Process.Start(filename)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Shares the close path with the cmdSalir button.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
