' Exports the sales-delivery listing to an Excel workbook through Office interop, with one
' worksheet per item code. ExcelNoAgrupado gets its codes from a grouped query over
' SUBCONSULTA_SQL, while ExcelFamlia takes them from the checked rows of lvClientes. Both then run
' the same per-code detail query and write the same sheet layout. Each method asks for a path
' through SaveDlg, builds the sheets, saves, closes Excel in a Finally block, and opens the file
' only when SaveAs succeeded. Both share the form's status label, cursor, date boxes and filter
' title.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

Partial Public Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one sheet for every distinct code returned by the grouped query, then fills each
    ''' sheet with that code's detail rows.
    ''' </summary>
    Private Sub ExcelNoAgrupado()

        ' Reset by the SaveAs block in both outcomes; if an exception escapes earlier, the code
        ' that reads this flag is never reached.
        Dim bien_guardado As Boolean = True

        Dim Archivo As String = ""

        Archivo = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = Archivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Cancel ends the method with nothing done; any other dialog result continues with the
        ' chosen path.
        If SaveDlg.ShowDialog <> DialogResult.Cancel Then

            Archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Me.Cursor = Cursors.WaitCursor

            Dim ExcApp As New Microsoft.Office.Interop.Excel.Application
            Dim ExcLibro As Microsoft.Office.Interop.Excel.Workbook = ExcApp.Workbooks.Add

            ' The Finally block closes the workbook and quits Excel whether building or saving
            ' fails. An exception from a query or a sheet write still propagates afterwards, so
            ' the file is not opened and the status label is not cleared.
            Try

            ' Suppresses Excel prompts, so SaveAs over a file already picked in the dialog
            ' replaces it without asking.
            ExcApp.DisplayAlerts = False

            Dim ExcHoja As Microsoft.Office.Interop.Excel.Worksheet

            Dim info_cod As New DataTable

            Using miConexion As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER())

                miConexion.Open()

                ' Gives one row per combination of code, description and unit, in code order. A
                ' code with differing descriptions or units therefore yields several rows, and
                ' each of those rows gets its own sheet.
                Dim sSQL As String = "SELECT " & _
                                            "CODIGO, " & _
                                            "DESCRIPCION, " & _
                                            "UNIDAD_MEDIDA, " & _
                                            "SUM(CANTIDAD) AS SUM_CANTIDAD " & _
                                            "FROM (" & SUBCONSULTA_SQL() & ") AS VISTA " & _
                                            "GROUP BY " & _
                                            "CODIGO, " & _
                                            "DESCRIPCION, " & _
                                            "UNIDAD_MEDIDA " & _
                                            "ORDER BY CODIGO"
                Using da As New SqlDataAdapter(sSQL, miConexion)
                    da.Fill(info_cod)
                End Using

            End Using

            For indice As Integer = 0 To info_cod.Rows.Count - 1

                Dim i As DataRow = info_cod.Rows(indice)

                ' Reuses the sheets the new workbook already holds, in order, before adding any.
                ' With one default sheet, index 0 writes to sheet 1, and index 1 adds a sheet
                ' after Worksheets(1), which is the 1-based position of the previous sheet.
                If ExcLibro.Worksheets.Count >= indice + 1 Then
                    ExcHoja = ExcLibro.Worksheets(indice + 1)
                Else
                    ExcHoja = ExcLibro.Worksheets.Add(, ExcLibro.Worksheets(indice))
                End If

                ' Sheets are named by position, so the third code lands on sheet "3".
                ExcHoja.Name = (indice + 1).ToString

                ' Rows 1 to 3 hold the company header from REGISTRO_CUIT, identical on every
                ' sheet.
                ExcHoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                ExcHoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                ' The leading apostrophe makes Excel keep the cell as text.
                ExcHoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                ExcHoja.Cells(5, 1) = "LISTADO DE REMITOS DE VENTA POR ITEM DE VENTA"
                ExcHoja.Range(ExcHoja.Cells(5, 1), ExcHoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ExcHoja.Cells(6, 1) = "CODIGO: " & i("codigo").ToString & " - " & i("descripcion").ToString

                ' Row 7 shows the date range unless a non-blank filter title exists, in which case
                ' the title replaces it.
                ExcHoja.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    ExcHoja.Cells(7, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text
                End If

                ' Row 9 is the column header row; detail data starts at row 10.
                Dim fila_data As Integer = 9

                Dim info As New DataTable
                Using miConexion As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER())

                    ' The detail query filters by code as a parameter. Fill opens and closes the
                    ' new connection itself, so no Open call is needed here.
                    Dim sSQL As String = "SELECT * FROM (" & SUBCONSULTA_SQL() & ") AS VISTA " & _
                                         "WHERE CODIGO = @CODIGO"

                    Using da As New SqlDataAdapter(sSQL, miConexion)

                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", i("codigo").ToString)

                        da.Fill(info)

                    End Using

                End Using

                ' Headers, column count and detail values all come from the per-item rows.
                For columnas As Integer = 0 To info.Columns.Count - 1
                    ExcHoja.Cells(fila_data, columnas + 1) = info.Columns(columnas).ColumnName
                Next

                ' Header row spanning exactly as many columns as the detail table has.
                Dim Linea As Microsoft.Office.Interop.Excel.Range = ExcHoja.Range(ExcHoja.Cells(fila_data, 1), ExcHoja.Cells(fila_data, info.Columns.Count))
                Linea.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

                With Linea.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With Linea.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' Row n of the table goes to sheet row 10 + n; with 5 rows, the data fills rows 10
                ' to 14.
                For filas As Integer = 0 To info.Rows.Count - 1
                    For columnas As Integer = 0 To info.Columns.Count - 1
                        ExcHoja.Cells(fila_data + 1 + filas, columnas + 1) = info.Rows(filas).Item(info.Columns(columnas).ColumnName)
                    Next
                Next

                For columnas As Integer = 0 To info.Columns.Count - 1
                    If info.Columns(columnas).DataType Is GetType(Decimal) Then
                        ' Only Decimal columns get the thousands format, over data rows 10 to 9 +
                        ' count (10 to 14 for 5 rows).
                        ExcHoja.Range(ExcHoja.Cells(fila_data + 1, columnas + 1), ExcHoja.Cells(fila_data + info.Rows.Count, columnas + 1)).NumberFormat = "#,###,###,##0.00"
                    End If
                Next

                For columnas As Integer = 0 To info.Columns.Count - 1
                    If info.Columns(columnas).DataType Is GetType(Decimal) Then
                        ' Starts at the header row, so numeric column titles align right above
                        ' their values.
                        ExcHoja.Range(ExcHoja.Cells(fila_data, columnas + 1), ExcHoja.Cells(fila_data + info.Rows.Count, columnas + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                ' Draws a line under the last data row, row 9 + count; with no rows it falls on
                ' the header row itself.
                With ExcHoja.Range(ExcHoja.Cells(fila_data + info.Rows.Count, 1), ExcHoja.Cells(fila_data + info.Rows.Count, info.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' Auto-fits every sheet column using rows 9 through one row past the data, so the
                ' title rows above do not set the widths.
                ExcHoja.Range(ExcHoja.Cells(fila_data, 1), ExcHoja.Cells(fila_data + info.Rows.Count + 1, ExcHoja.Columns.Count)).Columns.AutoFit()

            Next

            ' Restores the cursor before saving, so an error box appears with the normal pointer.
            Me.Cursor = Cursors.Default

            Try

                ' A failed SaveAs is reported to the user and prevents the file from being opened
                ' below.
                ExcLibro.SaveAs(Archivo)

                bien_guardado = True

            Catch ex As Exception

                bien_guardado = False

                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            Finally
            ' Runs on success and failure alike, so the Excel process is shut down in either case.
            Me.Cursor = Cursors.Default
            ExcLibro.Close()
            ExcApp.Quit()
            ExcApp = Nothing
            End Try

            If bien_guardado = True Then
                ' Opens the saved file with whatever program the system associates with its
                ' extension.
                Process.Start(Archivo)
            End If

            ' Cleared only on the normal path; an escaped exception leaves "Procesando..."
            ' showing.
            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Same sheet layout as ExcelNoAgrupado, but the codes come from the checked rows of lvClientes
    ''' instead of a grouped query.
    ''' </summary>
    Private Sub ExcelFamlia()

        Dim bien_guardado As Boolean = True

        Dim Archivo As String = ""

        Archivo = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = Archivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog <> DialogResult.Cancel Then

            Archivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Me.Cursor = Cursors.WaitCursor

            Dim ExcApp As New Microsoft.Office.Interop.Excel.Application
            Dim ExcLibro As Microsoft.Office.Interop.Excel.Workbook = ExcApp.Workbooks.Add

            Try

            ExcApp.DisplayAlerts = False

            Dim ExcHoja As Microsoft.Office.Interop.Excel.Worksheet

            ' One sheet per checked row, in CheckedItems order. With nothing checked, the loop is
            ' skipped and the saved workbook holds only its default blank sheets.
            For i As Integer = 0 To Me.lvClientes.CheckedItems.Count - 1

                ' Same sheet reuse and append rule as the grouped export: existing sheets first,
                ' then each new one after the previous position.
                If ExcLibro.Worksheets.Count >= i + 1 Then
                    ExcHoja = ExcLibro.Worksheets(i + 1)
                Else
                    ExcHoja = ExcLibro.Worksheets.Add(, ExcLibro.Worksheets(i))
                End If

                ExcHoja.Name = (i + 1).ToString

                ExcHoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                ExcHoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                ExcHoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

                ExcHoja.Cells(5, 1) = "LISTADO DE REMITOS DE VENTA POR ITEM DE VENTA"
                ExcHoja.Range(ExcHoja.Cells(5, 1), ExcHoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ' SubItems(1) supplies the code and SubItems(2) the description shown in the sheet
                ' title.
                ExcHoja.Cells(6, 1) = "CODIGO: " & lvClientes.CheckedItems(i).SubItems(1).Text & " - " & lvClientes.CheckedItems(i).SubItems(2).Text

                ExcHoja.Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    ExcHoja.Cells(7, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text
                End If

                Dim fila_data As Integer = 9

                ' Here info_cod holds the detail rows for one checked code, not a list of codes.
                Dim info_cod As New DataTable
                Using miConexion As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER())

                    Dim sSQL As String = "SELECT * FROM (" & SUBCONSULTA_SQL() & ") AS VISTA " & _
                                         "WHERE CODIGO = @CODIGO"

                    Using da As New SqlDataAdapter(sSQL, miConexion)

                        ' The code is passed as the list cell's text, so it must match CODIGO
                        ' exactly as the subquery returns it.
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", lvClientes.CheckedItems(i).SubItems(1).Text)

                        da.Fill(info_cod)

                    End Using

                End Using

                For columnas As Integer = 0 To info_cod.Columns.Count - 1
                    ExcHoja.Cells(fila_data, columnas + 1) = info_cod.Columns(columnas).ColumnName
                Next

                Dim Linea As Microsoft.Office.Interop.Excel.Range = ExcHoja.Range(ExcHoja.Cells(fila_data, 1), ExcHoja.Cells(fila_data, info_cod.Columns.Count))
                Linea.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop

                With Linea.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                With Linea.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                For filas As Integer = 0 To info_cod.Rows.Count - 1
                    For columnas As Integer = 0 To info_cod.Columns.Count - 1
                        ' Writes data from row 10 down, one sheet row per table row.
                        ExcHoja.Cells(fila_data + 1 + filas, columnas + 1) = info_cod.Rows(filas).Item(info_cod.Columns(columnas).ColumnName)
                    Next
                Next

                For columnas As Integer = 0 To info_cod.Columns.Count - 1
                    If info_cod.Columns(columnas).DataType Is GetType(Decimal) Then
                        ' Decimal columns get the thousands format across the data rows only.
                        ExcHoja.Range(ExcHoja.Cells(fila_data + 1, columnas + 1), ExcHoja.Cells(fila_data + info_cod.Rows.Count, columnas + 1)).NumberFormat = "#,###,###,##0.00"
                    End If
                Next

                For columnas As Integer = 0 To info_cod.Columns.Count - 1
                    If info_cod.Columns(columnas).DataType Is GetType(Decimal) Then
                        ExcHoja.Range(ExcHoja.Cells(fila_data, columnas + 1), ExcHoja.Cells(fila_data + info_cod.Rows.Count, columnas + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                ' The closing line sits under row 9 + count; with an empty result it underlines
                ' the header row.
                With ExcHoja.Range(ExcHoja.Cells(fila_data + info_cod.Rows.Count, 1), ExcHoja.Cells(fila_data + info_cod.Rows.Count, info_cod.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' Widths are fitted from the header row down, ignoring the title rows above.
                ExcHoja.Range(ExcHoja.Cells(fila_data, 1), ExcHoja.Cells(fila_data + info_cod.Rows.Count + 1, ExcHoja.Columns.Count)).Columns.AutoFit()

            Next

            Me.Cursor = Cursors.Default

            Try

                ' On failure the message is shown and the file is not opened.
                ExcLibro.SaveAs(Archivo)

                bien_guardado = True

            Catch ex As Exception

                bien_guardado = False

                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            Finally
            Me.Cursor = Cursors.Default
            ' Closing the workbook and quitting Excel here runs whether or not saving or building
            ' succeeded.
            ExcLibro.Close()
            ExcApp.Quit()
            ExcApp = Nothing
            End Try

            If bien_guardado = True Then
                ' Launched only after a successful SaveAs.
                Process.Start(Archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

End Class
