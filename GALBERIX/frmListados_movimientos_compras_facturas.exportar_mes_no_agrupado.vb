' Exports the purchase listing to Excel through Office interop, either as one worksheet per
' checked month or as one sheet holding every row, and handles the toolbar, filter and date events
' of the form. Both exports build the same layout: company header in rows 1 to 3, titles in rows 5
' to 7, column headings in row 9, data from row 10 and an optional totals row below the data. The
' columns come from dtEncabezadoXLSX, whose fields leyenda, campo, totaliza, formato and alineado
' drive each one. The rows come from CONSULTA_SQL() wrapped as a derived table. The filter dialog
' sets SQL_WHERE and the dates, then calls CargarListViews.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one worksheet per checked item in lvPorMes. Each item's SubItems(1) text is the month
    ''' key and must have the year/two-digit-month form that the SQL filter below composes.
    ''' </summary>
    Private Sub Exportar_por_mes()


        ' With nothing checked the loop would add no sheets, so the user is warned and the export
        ' stops before the save dialog opens.
        If lvPorMes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el/los meses.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim bExito As Boolean = True

        Dim sNombre_Archivo As String = ""

        sNombre_Archivo = "COMPRAS POR MES"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sNombre_Archivo
        ' Environment.SpecialFolder.Personal is the user's Documents folder, so the dialog opens
        ' there.
        SaveDlg.InitialDirectory = (System.Environment.GetFolderPath(Environment.SpecialFolder.Personal))

        ' Any dialog result other than Cancel goes ahead with the export.
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then

            sNombre_Archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Me.Cursor = Cursors.WaitCursor

            ' Excel and the workbook are created before the Try, so the Finally block only covers
            ' failures that happen after both exist.
            Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
            Dim Libro As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add
            Try

            ' With alerts off, SaveAs overwrites an existing file of the same name without asking
            ' the user.
            ExcelApp.DisplayAlerts = False

            Dim x As Integer, y As Integer
            Dim z As Integer

            With Libro

                Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet

                For x = 0 To lvPorMes.CheckedItems.Count - 1

                    Dim oItem As ListViewItem = lvPorMes.CheckedItems(x)

                    ' A new workbook already holds some default sheets, so those are reused first.
                    ' After that, each new sheet is added after Worksheets(x), the one just
                    ' filled, because the index is 1-based. For example, with three default sheets
                    ' and x = 3, the new sheet goes after sheet 3.
                    If Libro.Worksheets.Count >= x + 1 Then
                        Hoja = Libro.Worksheets(x + 1)
                    Else
                        Hoja = Libro.Worksheets.Add(, Libro.Worksheets(x))
                    End If

                    With Hoja

                        ' Sheets are named by position (1, 2, 3…) rather than by month; the month
                        ' appears in row 8.
                        .Name = (x + 1).ToString

                        .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                        .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & _
                                    oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & _
                                    oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                        ' The leading apostrophe makes Excel store the cell as text, so it does no
                        ' numeric conversion.
                        .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                        .Cells(5, 1) = "LISTADO DE COMPRAS (POR MES)"

                        .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        .Cells(6, 1) = "DESDE: " & txtFecha_contable_desde.Text & " - HASTA: " & txtFecha_contable_hasta.Text

                        .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        If TituloToolStripStatusLabel.Text <> "" Then
                            .Cells(7, 1) = TituloToolStripStatusLabel.Text
                        End If

                        .Cells(8, 1) = "MES: " & oItem.SubItems(1).Text

                        ' Despite its name, nColumna_actual is a row number: row 9 holds the
                        ' headings and data starts at row 10.
                        Dim nColumna_actual As Integer = 9

                        ' Each row of dtEncabezadoXLSX becomes one column, and its leyenda is
                        ' written as the heading in column y + 1.
                        For y = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            .Cells(nColumna_actual, y + 1) = dtEncabezadoXLSX.Rows(y).Item("leyenda")
                        Next

                        With .Range(.Cells(nColumna_actual, 1), .Cells(nColumna_actual, dtEncabezadoXLSX.Rows.Count))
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

                        Dim oDatos As New DataTable()

                        Dim SQL_INSERT As String
                        ' Keeps only the rows whose FECHA_CONTABLE falls in the chosen month by
                        ' building year + '/' + two-digit month. For month 3, RIGHT('00' + '3', 2)
                        ' gives '03'. The month value is passed as the @MES parameter rather than
                        ' joined into the text.
                        SQL_INSERT = "SELECT " & _
                                    "* " & _
                                    "FROM (" & CONSULTA_SQL() & ") AS T " & _
                                    "               " & _
                                    "WHERE " & _
                                    "LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) = @MES " & _
                                    "ORDER BY " & _
                                    "FECHA_CONTABLE, " & _
                                    "REGISTRO"

                        ' The adapter opens and closes its own connection during Fill.
                        Using cmd As New SqlDataAdapter(SQL_INSERT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            cmd.SelectCommand.Parameters.AddWithValue("@MES", oItem.SubItems(1).Text)
                            cmd.Fill(oDatos)
                        End Using

                        ' Each data row y goes to sheet row 10 + y. Each cell takes the DataRow
                        ' column named by that heading's campo, so every campo must exist in the
                        ' query result. If one is missing, Item throws, the workbook is never
                        ' saved, and the Finally block still closes Excel.
                        For y = 0 To oDatos.Rows.Count - 1

                            For z = 0 To dtEncabezadoXLSX.Rows.Count - 1
                                .Cells(nColumna_actual + 1 + y, z + 1) = oDatos.Rows(y).Item(dtEncabezadoXLSX.Rows(z).Item("campo").ToString())
                            Next

                        Next

                        ' The totals row is the first row after the data, 10 + n for n data rows,
                        ' and is filled only for columns flagged totaliza.
                        For z = 0 To dtEncabezadoXLSX.Rows.Count - 1

                            If CBool(dtEncabezadoXLSX.Rows(z).Item("totaliza")) = True Then

                                ' The formula is relative in R1C1 form. For n = 4, the total sits
                                ' in row 14 and R[-4]C:R[-1]C sums rows 10 to 13. With no rows, it
                                ' writes =0 instead, because the range would otherwise point back
                                ' at the formula's own cell.
                                .Range(.Cells(nColumna_actual + oDatos.Rows.Count + 1, z + 1), .Cells(nColumna_actual + oDatos.Rows.Count + 1, z + 1)).FormulaR1C1 = If(oDatos.Rows.Count = 0, "=0", "=SUM(R[-" & oDatos.Rows.Count & "]C:R[-1]C)")
                                .Range(.Cells(nColumna_actual + oDatos.Rows.Count + 1, z + 1), .Cells(nColumna_actual + oDatos.Rows.Count + 1, z + 1)).NumberFormat = dtEncabezadoXLSX.Rows(z).Item("formato").ToString()

                            End If

                        Next

                        For z = 0 To dtEncabezadoXLSX.Rows.Count - 1

                            If dtEncabezadoXLSX.Rows(z).Item("formato").ToString() <> "" Then
                                ' The number format from formato covers only the data rows; the
                                ' totals row gets its format above.
                                .Range(.Cells(nColumna_actual + 1, z + 1), .Cells(nColumna_actual + oDatos.Rows.Count, z + 1)).NumberFormat = dtEncabezadoXLSX.Rows(z).Item("formato").ToString()
                            End If

                        Next

                        For z = 0 To dtEncabezadoXLSX.Rows.Count - 1

                            ' The right alignment reaches from the heading row down to the last
                            ' data row, but not the totals row.
                            If dtEncabezadoXLSX.Rows(z).Item("alineado").ToString() = "DERECHA" Then
                                .Range(.Cells(nColumna_actual, z + 1), .Cells(nColumna_actual + oDatos.Rows.Count, z + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                            End If

                        Next

                        ' Draws a line under the last data row; with no rows it falls on the
                        ' heading row.
                        With .Range(.Cells(nColumna_actual + oDatos.Rows.Count, 1), .Cells(nColumna_actual + oDatos.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                        End With

                        ' Autofits every sheet column from the heading row through the totals row,
                        ' so the long header texts in column A are not part of the sizing.
                        .Range(.Cells(nColumna_actual, 1), .Cells(nColumna_actual + oDatos.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()

                    End With

                Next

            End With

            ' Sets the cursor back before saving, so the error box that follows appears with a
            ' normal cursor.
            Me.Cursor = Cursors.Default

            ' The save has its own Try, so a failure such as a locked file only shows a message
            ' and clears bExito; it does not abort the cleanup.
            Try
                Libro.SaveAs(sNombre_Archivo)
                bExito = True
            Catch ex As Exception
                bExito = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' Runs whether or not the export threw: it clears the status text, closes the workbook
            ' and quits Excel so no Excel process is left running.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            Libro.Close()
            ExcelApp.Quit()
            ExcelApp = Nothing
            End Try

            ' Process.Start opens the saved file with its associated program, and only after a
            ' successful save.
            If bExito = True Then
                Process.Start(sNombre_Archivo)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Writes the same layout as the monthly export, but on one sheet, with every row of
    ''' CONSULTA_SQL() ordered by FECHA_CONTABLE then REGISTRO, with no month line and with no check
    ''' of list selections.
    ''' </summary>
    Private Sub ExportarNoAgrupado()

        Dim bExito As Boolean = True

        Dim sNombre_Archivo As String = ""

        sNombre_Archivo = "COMPRAS NO AGRUPADO"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sNombre_Archivo
        SaveDlg.InitialDirectory = (System.Environment.GetFolderPath(Environment.SpecialFolder.Personal))

        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then

            sNombre_Archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Me.Cursor = Cursors.WaitCursor

            Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
            Dim Libro As Microsoft.Office.Interop.Excel.Workbook = ExcelApp.Workbooks.Add
            Try

            ExcelApp.DisplayAlerts = False

            Dim x As Integer, y As Integer

            With Libro

                ' Only the first sheet of the new workbook is filled; any other default sheets
                ' stay empty in the saved file.
                Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet = Libro.Sheets(1)

                With Hoja

                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & _
                                  oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & _
                                  oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                    .Cells(5, 1) = "LISTADO DE COMPRAS"

                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = "DESDE: " & txtFecha_contable_desde.Text & " - HASTA: " & txtFecha_contable_hasta.Text

                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    If TituloToolStripStatusLabel.Text <> "" Then
                        .Cells(7, 1) = TituloToolStripStatusLabel.Text
                    End If

                    ' Row 9 holds the headings and data starts at row 10, as in the monthly
                    ' export.
                    Dim nColumna_actual As Integer = 9

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        .Cells(nColumna_actual, y + 1) = dtEncabezadoXLSX.Rows(y).Item("leyenda")
                    Next

                    With .Range(.Cells(nColumna_actual, 1), .Cells(nColumna_actual, dtEncabezadoXLSX.Rows.Count))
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

                    Dim oDatos As New DataTable()

                    Using c As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        Dim SQL_INSERT As String

                        SQL_INSERT = "SELECT " & _
                                     "* " & _
                                     "FROM (" & CONSULTA_SQL() & ") AS T " & _
                                     "ORDER BY " & _
                                     "FECHA_CONTABLE, " & _
                                     "REGISTRO"

                        ' No WHERE is added here, so the rows are exactly those CONSULTA_SQL()
                        ' returns.
                        Using cmd As New SqlDataAdapter(SQL_INSERT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            cmd.Fill(oDatos)
                        End Using

                    End Using

                    ' The cell mapping matches the monthly export, so each campo must name a
                    ' column of the result.
                    For y = 0 To oDatos.Rows.Count - 1

                        For z As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            .Cells(nColumna_actual + 1 + y, z + 1) = oDatos.Rows(y).Item(dtEncabezadoXLSX.Rows(z).Item("campo").ToString())
                        Next

                    Next

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1

                        If CBool(dtEncabezadoXLSX.Rows(y).Item("totaliza")) = True Then

                            ' This is the same totals formula as the monthly export: a relative
                            ' SUM over the n rows above, or =0 when there are no rows.
                            .Range(.Cells(nColumna_actual + oDatos.Rows.Count + 1, y + 1), .Cells(nColumna_actual + oDatos.Rows.Count + 1, y + 1)).FormulaR1C1 = If(oDatos.Rows.Count = 0, "=0", "=SUM(R[-" & oDatos.Rows.Count & "]C:R[-1]C)")
                            .Range(.Cells(nColumna_actual + oDatos.Rows.Count + 1, y + 1), .Cells(nColumna_actual + oDatos.Rows.Count + 1, y + 1)).NumberFormat = dtEncabezadoXLSX.Rows(y).Item("formato").ToString()

                        End If

                    Next

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1

                        If dtEncabezadoXLSX.Rows(y).Item("formato").ToString() <> "" Then
                            .Range(.Cells(nColumna_actual + 1, y + 1), .Cells(nColumna_actual + oDatos.Rows.Count, y + 1)).NumberFormat = dtEncabezadoXLSX.Rows(y).Item("formato").ToString()
                        End If

                    Next

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1

                        If dtEncabezadoXLSX.Rows(y).Item("alineado").ToString() = "DERECHA" Then
                            ' As in the monthly export, this covers the heading and data rows but
                            ' not the totals row.
                            .Range(.Cells(nColumna_actual, y + 1), .Cells(nColumna_actual + oDatos.Rows.Count, y + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                        End If

                    Next

                    With .Range(.Cells(nColumna_actual + oDatos.Rows.Count, 1), .Cells(nColumna_actual + oDatos.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' Column widths are fitted from the heading row through the totals row only.
                    .Range(.Cells(nColumna_actual, 1), .Cells(nColumna_actual + oDatos.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()

                End With

            End With

            Me.Cursor = Cursors.Default

            Try
                ' A save error is reported and only stops the file from being opened; cleanup
                ' still runs in the Finally.
                Libro.SaveAs(sNombre_Archivo)
                bExito = True
            Catch ex As Exception
                bExito = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' Excel is closed and released here on every path, including errors thrown while
            ' filling the sheet.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            Libro.Close()
            ExcelApp.Quit()
            ExcelApp = Nothing
            End Try

            If bExito = True Then
                Process.Start(sNombre_Archivo)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Reloads the list views each time the user changes tabs.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        CargarListViews()

    End Sub

#Region "Toolbar"

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler is wired to BuscarParametrizadoToolStripMenuItem despite its name. When the
    ''' dialog is accepted, it copies each date only if the masked text differs from the empty mask
    ''' "  /  /", stores SQL_WHERE and reloads the lists.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        Dim Dialogo_Buscar As frmBuscar_compras_factura1 = My.Forms.frmBuscar_compras_factura1
        Dialogo_Buscar.ShowDialog()

        If Dialogo_Buscar.CANCELADO = False Then
            If Dialogo_Buscar.txtFecha_desde.Text <> "  /  /" Then txtFecha_contable_desde.Text = Dialogo_Buscar.txtFecha_desde.Text
            If Dialogo_Buscar.txtFecha_hasta.Text <> "  /  /" Then txtFecha_contable_hasta.Text = Dialogo_Buscar.txtFecha_hasta.Text

            SQL_WHERE = Dialogo_Buscar.SQL_WHERE

            CargarListViews()

            ' A title is asked for only when the filter is not CONST_FILTRO_NULO. Cancelling the
            ' title dialog, or having no filter, clears the title, so row 7 of the exports is left
            ' blank.
            If Dialogo_Buscar.SQL_WHERE <> CONST_FILTRO_NULO Then

                Dim dlg As frmTituloFiltro = My.Forms.frmTituloFiltro
                dlg.ShowDialog()

                If dlg.cancelado = False Then
                    TituloToolStripStatusLabel.Text = dlg.txtTituloFiltro.Text
                Else
                    TituloToolStripStatusLabel.Text = ""
                End If

                ' Disposing the My.Forms default instance makes My.Forms build a fresh dialog on
                ' its next use, so no state is carried into the next call.
                dlg.Dispose()
                dlg = Nothing

            Else
                TituloToolStripStatusLabel.Text = ""
            End If

        End If

        ' The search dialog is disposed whether it was accepted or cancelled, for the same reason
        ' as the title dialog.
        Dialogo_Buscar.Dispose()
        Dialogo_Buscar = Nothing

    End Sub

#End Region

    Private Sub txtFecha_hasta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_contable_hasta.TextChanged
        ' Sets lvActualizados to False on any change to the end date, including changes made by
        ' code.
        lvActualizados = False
    End Sub

    Private Sub txtFecha_desde_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_contable_desde.TextChanged
        ' Sets lvActualizados to False on any change to the start date, including changes made by
        ' code.
        lvActualizados = False
    End Sub

    ''' <summary>
    ''' Sets both dates to today in dd/MM/yyyy. Each assignment fires TextChanged and sets
    ''' lvActualizados to False before CargarListViews runs.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click

        txtFecha_contable_desde.Text = Format(Date.Today, "dd/MM/yyyy")
        txtFecha_contable_hasta.Text = Format(Date.Today, "dd/MM/yyyy")

        CargarListViews()

    End Sub

End Class
