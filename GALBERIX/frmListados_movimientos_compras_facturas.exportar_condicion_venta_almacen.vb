' Builds Excel workbooks of purchase records through Office interop, with one worksheet for each
' checked item in a list view: a sale condition in the first method, a warehouse in the second.
' Each sheet gets a company header read from the CUIT tables and the listing title. It then gets a
' column header and data rows laid out by the rows of dtEncabezadoXLSX, which are read through the
' fields leyenda, campo, totaliza, formato and alineado. The data comes from CONSULTA_SQL()
' filtered by the checked item's key, and the sheet ends with a total row, column formats and
' autofit. Both methods share SaveDlg, the status labels, the date text boxes and that
' column-definition table, and they end the same way: save, close Excel, then open the file if the
' save worked.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Generador_Listados

Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one sheet per checked sale condition, filtering the shared query by the condition
    ''' code in SubItems(1) and showing the description from SubItems(2) on row 8.
    ''' </summary>
    Private Sub Exportar_por_condicion_venta()
        ' Nothing is exported with no selection, since the loop below would produce a workbook
        ' with no listing.
        If lvCondicion_venta.CheckedItems.Count = 0 Then : MessageBox.Show("Seleccione la condición de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub : End If

        ' Starts True and is cleared only by a failed SaveAs, so it decides whether the saved file
        ' is opened at the end.
        Dim exportado As Boolean = True
        Dim archivo As String = ""
        archivo = "COMPRAS POR CONDICION DE VENTA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Any result other than Cancel continues, and the path chosen in the dialog replaces the
        ' suggested default name.
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then
            archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            ' A new Excel instance is started for this export and shut down in the Finally block,
            ' whatever happens while building the sheets.
            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application
            Dim xlsWB As Microsoft.Office.Interop.Excel.Workbook = xlsApp.Workbooks.Add
            ' This Try has no Catch for sheet-building errors: such an exception still runs the
            ' Finally cleanup and then leaves the method, skipping the Process.Start call.
            Try
            ' With alerts off, Excel shows no prompts during SaveAs or Close, for example when
            ' overwriting an existing file or discarding unsaved changes.
            xlsApp.DisplayAlerts = False
            With xlsApp
                Dim xlsWS As Microsoft.Office.Interop.Excel.Worksheet
                For i As Integer = 0 To lvCondicion_venta.CheckedItems.Count - 1
                    Dim miSuc As ListViewItem = lvCondicion_venta.CheckedItems(i)
                    ' Sheets that the new workbook already has are reused in order, and further
                    ' sheets are appended only when needed.
                    If xlsWB.Worksheets.Count >= (i + 1) Then
                        xlsWS = xlsWB.Worksheets(i + 1)
                    Else
                        ' The second argument of Add is After, and Worksheets.Item is 1-based, so
                        ' Item(i) is the current last sheet. Example: with one default sheet and
                        ' three checked items, i=0 uses sheet 1, i=1 adds after sheet 1, and i=2
                        ' adds after sheet 2.
                        xlsWS = xlsWB.Worksheets.Add(, xlsWB.Worksheets.Item(i), , )
                    End If
                    With xlsWS
                        ' Sheets are named "1", "2", and so on by position among the checked
                        ' items, not by the condition's code.
                        .Name = (i + 1).ToString
                        .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                        .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                        ' The leading apostrophe makes Excel keep the CUIT line as literal text.
                        .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                        .Cells(5, 1) = "LISTADO DE COMPRAS (POR CONDICION DE VENTA)"
                        .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        .Cells(6, 1) = "DESDE: " & txtFecha_contable_desde.Text & " - HASTA: " & txtFecha_contable_hasta.Text
                        .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        ' Row 7 is written only when the status-bar title has text; otherwise it
                        ' stays blank.
                        If Me.TituloToolStripStatusLabel.Text <> "" Then .Cells(7, 1) = Me.TituloToolStripStatusLabel.Text

                        ' SubItems(2) is only a display label, while the filter below uses
                        ' SubItems(1).
                        .Cells(8, 1) = "CONDICION DE VENTA: " & miSuc.SubItems(2).Text

                        '-----------------------------------
                        'ENCABEZADO
                        '-----------------------------------
                        Dim fila_actual As Integer = 9
                        ' Each row of dtEncabezadoXLSX defines one sheet column, in table order:
                        ' row j's leyenda becomes the header in row 9, column j+1.
                        For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            .Cells(fila_actual, j + 1) = dtEncabezadoXLSX.Rows(j)("leyenda")
                        Next
                        ' The header box spans columns 1 to the number of column definitions, with
                        ' a line above and below it.
                        With .Range(.Cells(fila_actual, 1), .Cells(fila_actual, dtEncabezadoXLSX.Rows.Count))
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
                        'DETALLE DEL COMPROBANTE

                        Dim dtResultado As New DataTable
                        Using con As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            ' The shared query is wrapped as derived table T so that the filter
                            ' and ordering apply to its output columns. Its output must therefore
                            ' include CONDICION_VENTA, FECHA_CONTABLE, REGISTRO and every campo
                            ' named in dtEncabezadoXLSX.
                            Dim comando As String = "SELECT * FROM (" & CONSULTA_SQL() & ") AS T 
                       WHERE 
                       CONDICION_VENTA = @CONDICION_VENTA 
                       ORDER BY 
                       FECHA_CONTABLE, 
                       REGISTRO"

                            ' The adapter receives the connection string and opens and closes its
                            ' own connection during Fill.
                            Using sda As New SqlDataAdapter(comando, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                                ' The condition code is sent as a string parameter, not
                                ' concatenated into the SQL text.
                                sda.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", miSuc.SubItems(1).Text)
                                sda.Fill(dtResultado)
                            End Using
                        End Using
                        'VOLCADO DE DATOS
                        For dt_row As Integer = 0 To dtResultado.Rows.Count - 1
                            For dt_columnas As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                                ' Data starts on row 10, one sheet row per result row. Each cell
                                ' is looked up by the column name in campo, so a campo missing
                                ' from the query result raises an exception here.
                                .Cells(fila_actual + 1 + dt_row, dt_columnas + 1) = dtResultado.Rows(dt_row)(dtEncabezadoXLSX.Rows(dt_columnas)("campo").ToString)
                            Next
                        Next
                        '-----------------------------------
                        ' FORMULAS PARA LAS SUMATORIAS
                        '-----------------------------------
                        For f As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' Only columns flagged in totaliza get a total, placed on the row just
                            ' below the last data row.
                            If CBool(dtEncabezadoXLSX.Rows(f)("totaliza")) = True Then
                                ' The relative R1C1 range covers exactly the data rows above the
                                ' total. For example, with 4 rows the total sits on row 14 (9+4+1)
                                ' and =SUM(R[-4]C:R[-1]C) adds rows 10 to 13. With 0 rows the
                                ' total is on row 10, and "=0" avoids a range that would reach the
                                ' header and the total cell itself.
                                .Range(.Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1), .Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1)).FormulaR1C1 = If(dtResultado.Rows.Count = 0, "=0", "=SUM(R[-" & dtResultado.Rows.Count & "]C:R[-1]C)")
                                ' The total uses the same number format as its column's data
                                ' cells.
                                .Range(.Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1), .Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1)).NumberFormat = dtEncabezadoXLSX.Rows(f)("formato").ToString
                            End If
                        Next

                        '-----------------------------------
                        'FORMATO PARA COLUMNAS CON FECHA
                        '-----------------------------------
                        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' Any column with a non-empty formato gets it over its data rows, rows
                            ' 10 to 9+n, not only date columns.
                            If dtEncabezadoXLSX.Rows(columna)("formato").ToString <> "" Then
                                .Range(.Cells(fila_actual + 1, columna + 1), .Cells(fila_actual + dtResultado.Rows.Count, columna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(columna)("formato").ToString
                            End If
                        Next
                        '-----------------------------------
                        'FORMATO PARA COLUMNAS, ALINEAR A LA DERECHA
                        '-----------------------------------
                        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' Only the exact text DERECHA right-aligns a column. The range starts
                            ' at row 9, so the header is aligned together with the data.
                            If dtEncabezadoXLSX.Rows(columna)("alineado").ToString = "DERECHA" Then
                                .Range(.Cells(fila_actual, columna + 1), .Cells(fila_actual + dtResultado.Rows.Count, columna + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                            End If
                        Next
                        ' Draws the closing line under the last data row (row 9+n), which leaves
                        ' the total row below it. With no data rows the line falls under the
                        ' header.
                        With .Range(.Cells(fila_actual + dtResultado.Rows.Count, 1), .Cells(fila_actual + dtResultado.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                        '-----------------------------------
                        'AJUSTO EL ANCHO DE LAS COLUMNAS Y FILAS
                        '-----------------------------------
                        .Range(.Cells(fila_actual, 1), .Cells(fila_actual + dtResultado.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                    End With
                Next
            End With
            ' The wait cursor is cleared before saving, so an error message from SaveAs is shown
            ' with the normal cursor.
            Me.Cursor = Cursors.Default
            ' Only save failures are caught here: the message is shown and exportado is cleared so
            ' the missing file is not opened.
            Try
                xlsWB.SaveAs(archivo)
                ' Reset to True after the save so the file is opened even if the flag had been
                ' changed before.
                exportado = True
            Catch ex As Exception
                exportado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
            ' Runs whether or not sheet building threw. Close discards the workbook without a
            ' prompt because alerts are off, and Quit ends the Excel instance started above.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            xlsWB.Close()
            xlsApp.Quit()
            xlsApp = Nothing
            End Try
            ' Opens the saved workbook with the program the system associates with .xlsx files.
            If exportado = True Then Process.Start(archivo)
        End If
    End Sub

    ''' <summary>
    ''' Same layout as the sale-condition export, but one sheet per checked warehouse, filtered on
    ''' NUMERO_ALMACEN. SubItems(1) serves here both as the filter value and as part of the row-8
    ''' title.
    ''' </summary>
    Private Sub Exportar_por_almacen()
        ' Nothing is exported with no warehouse checked, since the loop below would produce a
        ' workbook with no listing.
        If lvPorAlmacen.CheckedItems.Count = 0 Then : MessageBox.Show("Seleccione el/los números de almacén.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub : End If
        ' Starts True and is cleared only by a failed SaveAs, so it decides whether the saved file
        ' is opened.
        Dim exportado As Boolean = True
        Dim archivo As String = ""
        archivo = "COMPRAS POR ALMACEN"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Any dialog result other than Cancel continues with the chosen path.
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then
            archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application
            Dim xlsWB As Microsoft.Office.Interop.Excel.Workbook = xlsApp.Workbooks.Add
            Try
            ' With alerts off, Excel shows no overwrite or discard prompts during SaveAs and
            ' Close.
            xlsApp.DisplayAlerts = False
            With xlsApp
                Dim xlsWS As Microsoft.Office.Interop.Excel.Worksheet
                For i As Integer = 0 To lvPorAlmacen.CheckedItems.Count - 1
                    Dim miSuc As ListViewItem = lvPorAlmacen.CheckedItems(i)
                    If xlsWB.Worksheets.Count >= (i + 1) Then
                        xlsWS = xlsWB.Worksheets(i + 1)
                    Else
                        ' Appends after the current last sheet (1-based Item(i)) when the default
                        ' sheets of the new workbook have run out.
                        xlsWS = xlsWB.Worksheets.Add(, xlsWB.Worksheets.Item(i), , )
                    End If
                    With xlsWS
                        ' Sheet names follow the checked order, "1", "2", and so on, not the
                        ' warehouse number.
                        .Name = (i + 1).ToString
                        .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                        .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                        ' The apostrophe keeps the CUIT line as text in Excel.
                        .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                        .Cells(5, 1) = "LISTADO DE COMPRAS POR ALMACEN"
                        .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        .Cells(6, 1) = "DESDE: " & txtFecha_contable_desde.Text & " - HASTA: " & txtFecha_contable_hasta.Text
                        .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        If Me.TituloToolStripStatusLabel.Text <> "" Then .Cells(7, 1) = Me.TituloToolStripStatusLabel.Text

                        ' The title shows the warehouse number from SubItems(1) followed by its
                        ' description from SubItems(2).
                        .Cells(8, 1) = "Nº DE ALMACEN : " & miSuc.SubItems(1).Text & " - " & miSuc.SubItems(2).Text

                        '-----------------------------------
                        'ENCABEZADO
                        '-----------------------------------
                        Dim fila_actual As Integer = 9
                        ' Column headers come from leyenda in the column-definition table, written
                        ' across row 9.
                        For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            .Cells(fila_actual, j + 1) = dtEncabezadoXLSX.Rows(j)("leyenda")
                        Next
                        With .Range(.Cells(fila_actual, 1), .Cells(fila_actual, dtEncabezadoXLSX.Rows.Count))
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
                        'DETALLE DEL COMPROBANTE

                        Dim dtResultado As New DataTable

                        ' The shared query's output must expose NUMERO_ALMACEN, FECHA_CONTABLE,
                        ' REGISTRO and every campo used for the columns.
                        Dim comando As String = "SELECT * FROM (" & CONSULTA_SQL() & ") AS T 
                    WHERE 
                    NUMERO_ALMACEN = @NUMERO_ALMACEN 
                    ORDER BY 
                    FECHA_CONTABLE, 
                    REGISTRO"

                        ' Fill opens and closes the adapter's own connection built from this
                        ' connection string.
                        Using sda As New SqlDataAdapter(comando, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            ' The warehouse number is passed as a string parameter taken from the
                            ' list view text.
                            sda.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", miSuc.SubItems(1).Text)
                            sda.Fill(dtResultado)
                        End Using

                        'VOLCADO DE DATOS
                        For dt_row As Integer = 0 To dtResultado.Rows.Count - 1
                            For dt_columnas As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                                ' Data rows start at row 10, and each value is read by the column
                                ' name given in campo.
                                .Cells(fila_actual + 1 + dt_row, dt_columnas + 1) = dtResultado.Rows(dt_row)(dtEncabezadoXLSX.Rows(dt_columnas)("campo").ToString)
                            Next
                        Next
                        '-----------------------------------
                        ' FORMULAS PARA LAS SUMATORIAS
                        '-----------------------------------
                        For f As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            If CBool(dtEncabezadoXLSX.Rows(f)("totaliza")) = True Then
                                ' The total row is 9+n+1. For example, with 2 rows it is row 12
                                ' with =SUM(R[-2]C:R[-1]C) covering rows 10 to 11, and with no
                                ' rows it gets "=0".
                                .Range(.Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1), .Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1)).FormulaR1C1 = If(dtResultado.Rows.Count = 0, "=0", "=SUM(R[-" & dtResultado.Rows.Count & "]C:R[-1]C)")
                                .Range(.Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1), .Cells(fila_actual + dtResultado.Rows.Count + 1, f + 1)).NumberFormat = dtEncabezadoXLSX.Rows(f)("formato").ToString
                            End If
                        Next

                        '-----------------------------------
                        'FORMATO PARA COLUMNAS CON FECHA
                        '-----------------------------------
                        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            If dtEncabezadoXLSX.Rows(columna)("formato").ToString <> "" Then
                                ' Any non-empty formato is applied to its column's data rows.
                                .Range(.Cells(fila_actual + 1, columna + 1), .Cells(fila_actual + dtResultado.Rows.Count, columna + 1)).NumberFormat = dtEncabezadoXLSX.Rows(columna)("formato").ToString
                            End If
                        Next
                        '-----------------------------------
                        'FORMATO PARA COLUMNAS, ALINEAR A LA DERECHA
                        '-----------------------------------
                        For columna As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' Right alignment applies from the header row down to the last data
                            ' row.
                            If dtEncabezadoXLSX.Rows(columna)("alineado").ToString = "DERECHA" Then
                                .Range(.Cells(fila_actual, columna + 1), .Cells(fila_actual + dtResultado.Rows.Count, columna + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                            End If
                        Next
                        ' The line goes under the last data row, above the total row.
                        With .Range(.Cells(fila_actual + dtResultado.Rows.Count, 1), .Cells(fila_actual + dtResultado.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                        '-----------------------------------
                        'AJUSTO EL ANCHO DE LAS COLUMNAS Y FILAS
                        '-----------------------------------
                        .Range(.Cells(fila_actual, 1), .Cells(fila_actual + dtResultado.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                    End With
                Next
            End With
            Me.Cursor = Cursors.Default
            ' Save errors are reported here and stop the file from being opened.
            Try
                xlsWB.SaveAs(archivo)
                exportado = True
            Catch ex As Exception
                exportado = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            ' Closes without a prompt and ends the Excel instance, whether or not the sheets were
            ' built successfully.
            xlsWB.Close()
            xlsApp.Quit()
            xlsApp = Nothing
            End Try
            ' Opens the result only if SaveAs succeeded.
            If exportado = True Then Process.Start(archivo)
        End If
    End Sub


End Class
