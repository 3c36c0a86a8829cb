' Exports the form's check-box selections to an Excel workbook of scale tickets, with one
' worksheet for each checked entry. Excel_por_chacra filters by the provider number in each
' checked lvChacra item, and Excel_por_mes filters by the month text in each checked lvMeses item.
' Both ask for a file name, start Excel through COM interop, and fill every sheet with a company
' header, the date range, the filter title, then a grid queried from SQL Server with totals under
' the weight and amount columns. They share the form's date boxes, cuadrillero number, status
' labels, and the SQL, REGISTRO_CUIT and CADENA_CONEXION_SQLSERVER values. A failure while filling
' closes Excel and rethrows, while a failure while saving only shows a message.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTIQUES_BASCULA

Partial Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one sheet per checked lvChacra item. SubItems(1) must hold the provider number used
    ''' in the query, and SubItems(2) the text shown in the sheet's CHACRA line.
    ''' </summary>
    Private Sub Excel_por_chacra()
        Dim SFD_excel As New SaveFileDialog
        ' Nothing is opened or started when no row is checked.
        If Me.lvChacra.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim Se_pudo_generar As Boolean = True
        Dim file As String = ""
        file = "TIQUES BASCULA POR CHACRA"
        SFD_excel.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SFD_excel.DefaultExt = "XLSX"
        SFD_excel.FileName = file
        SFD_excel.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any dialog result other than Cancel goes ahead, and the chosen path replaces the
        ' suggested name.
        If SFD_excel.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            file = SFD_excel.FileName
            Me.ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            ' From here Excel runs as a separate process, so every exit path below has to close
            ' the workbook and quit the application.
            Dim app As New Microsoft.Office.Interop.Excel.Application
            Dim Workbook As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add
            Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim I As Integer
            Dim J As Integer
            ' Turns off Excel prompts, so SaveAs overwrites an existing file and the closes below
            ' never wait on a dialog.
            app.DisplayAlerts = False

            Try
            With Me.lvChacra.CheckedItems
                For I = 0 To .Count - 1
                    Dim Item As ListViewItem
                    Item = Me.lvChacra.CheckedItems(I)
                    ' A new workbook already holds a number of sheets set by Excel's options, and
                    ' these are reused in order. Only when the index passes them is a sheet added
                    ' after the previous one, since Worksheets(I) is the previous sheet in Excel's
                    ' 1-based numbering.
                    If Workbook.Worksheets.Count >= I + 1 Then
                        worksheet = Workbook.Worksheets(I + 1)
                    Else
                        worksheet = Workbook.Worksheets.Add(, Workbook.Worksheets(I), , )
                    End If
                    ' Sheets are named by their position (1, 2, 3), so names stay unique and
                    ' follow the order of the checked items.
                    worksheet.Name = (I + 1).ToString

                    worksheet.Cells(1, 1) = SELECT_NOMBRE(REGISTRO_CUIT)
                    worksheet.Cells(2, 1) = SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                    ' The leading apostrophe is Excel's text prefix, so the CUIT line is stored as
                    ' text rather than parsed.
                    worksheet.Cells(3, 1) = "'CUIT: " & SELECT_CUIT(REGISTRO_CUIT)
                    worksheet.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR CHACRA)"
                    worksheet.Range(worksheet.Cells(5, 1), worksheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    worksheet.Cells(6, 1) = "DESDE: " & Me.txtFecha_desde.Text & " - HASTA: " & Me.txtFecha_hasta.Text
                    worksheet.Range(worksheet.Cells(6, 1), worksheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    ' Row 7 stays empty when the status bar shows no filter title.
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then worksheet.Cells(7, 1) = Me.TituloFiltroToolStripStatusLabel.Text
                    worksheet.Cells(8, 1) = "CHACRA : " & Item.SubItems(2).Text
                    ' Rows 1 to 8 hold the header block, so the grid's column titles go on row 9,
                    ' data starts on row 10, and the totals go on the row after the last data row.
                    Dim Desde_Grilla As Integer = 9
                    Dim DataAux_es As New DataTable
                    Using CONEXION_es As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                        ' SQL supplies the select part and must end where a WHERE can follow.
                        ' Dates are parsed with the current culture and sent as yyyyMMdd, a
                        ' literal SQL Server reads the same under any language setting. A text
                        ' that is not a date throws here, inside the Try, so Excel is shut down
                        ' and the error rethrown. Only non-voided tickets of producer type 2 for
                        ' this cuadrillero and provider are kept, ordered by date and then
                        ' registro.
                        Dim Comando_es As String = SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND TIQUES_BASCULA.TIPO_PRODUCTOR = 2 AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND TIQUES_BASCULA.FECHA >= '" & Format(Date.Parse(Me.txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(Date.Parse(Me.txtFecha_hasta.Text), "yyyyMMdd") & "' ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"
                        Using adaptador As New System.Data.SqlClient.SqlDataAdapter(Comando_es, CONEXION_es)
                            ' The cuadrillero number and provider are passed as parameters, typed
                            ' as strings by AddWithValue.
                            adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", Me.txtNumero_cuadrillero.Text)
                            adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Item.SubItems(1).Text)
                            adaptador.Fill(DataAux_es)
                        End Using
                    End Using
                    ' The title row gets a top and bottom border across as many columns as the
                    ' query returned.
                    With worksheet.Range(worksheet.Cells(Desde_Grilla, 1), worksheet.Cells(Desde_Grilla, DataAux_es.Columns.Count))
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
                    For J = 0 To DataAux_es.Columns.Count - 1
                        worksheet.Cells(Desde_Grilla, J + 1) = DataAux_es.Columns(J).ColumnName
                    Next
                    ' Data row J is written to sheet row 10 + J, one cell at a time in column
                    ' order.
                    For J = 0 To DataAux_es.Rows.Count - 1
                        For K = 0 To DataAux_es.Columns.Count - 1
                            worksheet.Cells(Desde_Grilla + 1 + J, K + 1) = DataAux_es.Rows(J).Item(K)
                        Next
                    Next
                    ' The query must return a PESO_NETO2 column. If it does not, Columns returns
                    ' Nothing, Ordinal throws and the Catch below runs. The R1C1 formula is
                    ' relative to the total cell: with 3 rows the total sits on row 13, and
                    ' R[-3]C:R[-1]C covers rows 10 to 12. Math.Max keeps the offset at least 1, so
                    ' with no rows the range is the title cell on row 9 rather than the total cell
                    ' itself.
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(DataAux_es.Rows.Count, 1) & "]C:R[-1]C)"
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                    ' The formula is written to the whole range from IMPORTE_TOTAL to
                    ' IMPORTE_TOTAL2, so each column in between gets its own column total, because
                    ' C with no offset means the cell's own column.
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(DataAux_es.Rows.Count, 1) & "]C:R[-1]C)"
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                    ' Draws a bottom border under the last data row, which falls on the title row
                    ' when there are no rows.
                    With worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count, 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count, DataAux_es.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    ' Auto-fit starts at the grid title row, so the long header texts in column A
                    ' on rows 1 to 8 do not widen that column.
                    worksheet.Range(worksheet.Cells(Desde_Grilla, 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, worksheet.Columns.Count)).Columns.AutoFit()
                Next
            End With
            Catch
                ' On a failure while filling, discards the unsaved workbook, quits Excel, drops
                ' the references and forces a collection so the COM objects are released and the
                ' Excel process can end. It then rethrows the original exception to the caller.
                Me.Cursor = Cursors.Default
                Me.ProcesandoToolStripStatusLabel.Text = ""
                Workbook.Close(False)
                app.Quit()
                worksheet = Nothing
                Workbook = Nothing
                app = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Throw
            End Try
            ' Once all sheets are filled, a save failure is reported but does not stop Excel from
            ' being closed below.
            Me.Cursor = Cursors.Default
            Try
                Workbook.SaveAs(file)
                Se_pudo_generar = True
            Catch ex As Exception
                Se_pudo_generar = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Closes the workbook and quits Excel with the same release steps as the failure path,
            ' with no prompt since alerts are off.
            Workbook.Close()
            app.Quit()
            worksheet = Nothing
            Workbook = Nothing
            app = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' The saved file is opened with the program associated with .xlsx only when SaveAs
            ' succeeded.
            If Se_pudo_generar = True Then Process.Start(file)
            Me.ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow and layout as Excel_por_chacra, but builds one sheet per checked
    ''' lvMeses item. Each item's SubItems(1) is both the MES line text and the month matched in the
    ''' query.
    ''' </summary>
    Private Sub Excel_por_mes()
        Dim SFD_excel As New SaveFileDialog
        ' Returns before the dialog when no month is checked.
        If Me.lvMeses.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim Se_pudo_generar As Boolean = True
        Dim file As String = ""
        file = "TIQUES BASCULA POR MES"
        SFD_excel.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SFD_excel.DefaultExt = "XLSX"
        SFD_excel.FileName = file
        SFD_excel.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SFD_excel.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            file = SFD_excel.FileName
            Me.ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            Dim app As New Microsoft.Office.Interop.Excel.Application
            Dim Workbook As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add
            Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim I As Integer
            Dim J As Integer
            app.DisplayAlerts = False

            Try
            ' Goes through the checked months in list order, so sheet I + 1 belongs to the I-th
            ' checked month.
            With Me.lvMeses.CheckedItems
                For I = 0 To .Count - 1
                    Dim Item As ListViewItem
                    Item = Me.lvMeses.CheckedItems(I)
                    If Workbook.Worksheets.Count >= I + 1 Then
                        worksheet = Workbook.Worksheets(I + 1)
                    Else
                        worksheet = Workbook.Worksheets.Add(, Workbook.Worksheets(I), , )
                    End If
                    worksheet.Name = (I + 1).ToString

                    worksheet.Cells(1, 1) = SELECT_NOMBRE(REGISTRO_CUIT)
                    worksheet.Cells(2, 1) = SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                    worksheet.Cells(3, 1) = "'CUIT: " & SELECT_CUIT(REGISTRO_CUIT)
                    worksheet.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR MES)"
                    worksheet.Range(worksheet.Cells(5, 1), worksheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    worksheet.Cells(6, 1) = "DESDE: " & Me.txtFecha_desde.Text & " - HASTA: " & Me.txtFecha_hasta.Text
                    worksheet.Range(worksheet.Cells(6, 1), worksheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then worksheet.Cells(7, 1) = Me.TituloFiltroToolStripStatusLabel.Text
                    ' The month text shown here is the same value passed as @MES.
                    worksheet.Cells(8, 1) = "MES : " & Item.SubItems(1).Text
                    Dim Desde_Grilla As Integer = 9
                    Dim DataAux_es As New DataTable
                    Using CONEXION_es As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                        ' Unlike the chacra query, there is no provider or producer-type filter,
                        ' and the ticket date is turned into MM/yyyy text to compare with @MES.
                        ' For a day in March, STR gives a padded 3, LTRIM leaves 3, '00' + '3'
                        ' gives 003 and RIGHT keeps 03, followed by a slash and the four-digit
                        ' year. The date range still applies, so a month partly outside it shows
                        ' only its days inside the range.
                        Dim Comando_es As String = SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO AND RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES AND TIQUES_BASCULA.FECHA >= '" & Format(Date.Parse(Me.txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(Date.Parse(Me.txtFecha_hasta.Text), "yyyyMMdd") & "' ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"
                        Using adaptador As New System.Data.SqlClient.SqlDataAdapter(Comando_es, CONEXION_es)
                            adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", Me.txtNumero_cuadrillero.Text)
                            ' @MES must use that same two-digit month, slash, four-digit year
                            ' form, or no rows match.
                            adaptador.SelectCommand.Parameters.AddWithValue("@MES", Item.SubItems(1).Text)
                            adaptador.Fill(DataAux_es)
                        End Using
                    End Using
                    With worksheet.Range(worksheet.Cells(Desde_Grilla, 1), worksheet.Cells(Desde_Grilla, DataAux_es.Columns.Count))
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
                    For J = 0 To DataAux_es.Columns.Count - 1
                        worksheet.Cells(Desde_Grilla, J + 1) = DataAux_es.Columns(J).ColumnName
                    Next
                    For J = 0 To DataAux_es.Rows.Count - 1
                        For K = 0 To DataAux_es.Columns.Count - 1
                            worksheet.Cells(Desde_Grilla + 1 + J, K + 1) = DataAux_es.Rows(J).Item(K)
                        Next
                    Next
                    ' Adds the same totals as the chacra sheet. PESO_NETO2, IMPORTE_TOTAL and
                    ' IMPORTE_TOTAL2 must be among the query's columns, or the Catch below shuts
                    ' Excel down and rethrows.
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(DataAux_es.Rows.Count, 1) & "]C:R[-1]C)"
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(DataAux_es.Rows.Count, 1) & "]C:R[-1]C)"
                    worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL").Ordinal + 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, DataAux_es.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                    With worksheet.Range(worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count, 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count, DataAux_es.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    ' As in Excel_por_chacra, the header block is left out so column widths follow
                    ' the grid only.
                    worksheet.Range(worksheet.Cells(Desde_Grilla, 1), worksheet.Cells(Desde_Grilla + DataAux_es.Rows.Count + 1, worksheet.Columns.Count)).Columns.AutoFit()
                Next
            End With
            Catch
                ' Runs the same release steps as the chacra export before rethrowing.
                Me.Cursor = Cursors.Default
                Me.ProcesandoToolStripStatusLabel.Text = ""
                Workbook.Close(False)
                app.Quit()
                worksheet = Nothing
                Workbook = Nothing
                app = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Throw
            End Try
            Me.Cursor = Cursors.Default
            Try
                Workbook.SaveAs(file)
                Se_pudo_generar = True
            Catch ex As Exception
                Se_pudo_generar = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Workbook.Close()
            app.Quit()
            worksheet = Nothing
            Workbook = Nothing
            app = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' Opens the file only after a successful save and after Excel has been released.
            If Se_pudo_generar = True Then Process.Start(file)
            Me.ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

End Class
