' Builds Excel workbooks of scale-ticket listings through Office interop, with one worksheet per
' checked item in the chacra list or the bascula list. Each export method follows the same path.
' It checks that something is selected, asks for a target file, and starts Excel with a new
' workbook. For every checked item it writes a company header and the form's date range and filter
' caption, then fills a DataTable from a query that wraps SQL_TIQUES_BASCULA and filters on that
' item's key. It dumps the table's columns and rows, and adds sum formulas and borders. Finally it
' saves, closes, quits Excel and opens the saved file. Both methods share the form's date boxes,
' filter and status labels, and cursor, and they rely on the query returning PESO_NETO2,
' IMPORTE_TOTAL and IMPORTE_TOTAL2 columns.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Microsoft.Office.Interop.Excel

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

#Region " METODOS PRIVADOS"

    ''' <summary>
    ''' Exports one sheet per checked chacra, fetching only tickets with TIPO_PRODUCTOR 2 whose
    ''' NUMERO_PROVEEDOR equals the item's second column, ordered by date, scale and ticket number.
    ''' </summary>
    Private Sub Excel_por_chacra()
        Dim oSaveFileDialog As New SaveFileDialog
        Dim vlRetorno As Boolean = True
        Dim vlCadena_Archivo As String = ""

        ' At least one chacra must be checked, otherwise the loop below would produce an empty
        ' workbook; the user is warned and nothing else happens.
        If Me.lvChacra.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione las chacras.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        vlCadena_Archivo = "TIQUES BASCULA POR CHACRA"
        ' The dialog offers only .XLSX and starts in the user's documents folder with a fixed
        ' suggested name.
        oSaveFileDialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        oSaveFileDialog.DefaultExt = "XLSX"
        oSaveFileDialog.FileName = vlCadena_Archivo
        oSaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Any result other than Cancel is treated as a confirmed path; the chosen FileName
        ' replaces the suggested name for SaveAs and Process.Start.
        If oSaveFileDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            vlCadena_Archivo = oSaveFileDialog.FileName
            Me.ProcesandoToolStripStatusLabel.Text = "Procesando..."
            'Hago visible el cursor de espera
            Me.Cursor = Cursors.WaitCursor
            'creo la aplicacion
            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            'Añado el libro al programa, y la hoja al libro
            oBooks = oExcel.Workbooks
            ' A new workbook already holds however many default sheets Excel is set to create, so
            ' the loop reuses those before adding more.
            oBook = oBooks.Add
            'Esto es para que no nos salga el mensaje aviso cuando
            'Sobreescribimos un libro
            oExcel.DisplayAlerts = False
            ' Any failure while filling sheets, including a missing expected column, lands in the
            ' Catch below, which shuts Excel down before rethrowing.
            Try
            For vlIndex As Integer = 0 To Me.lvChacra.CheckedItems.Count - 1
                Dim vlItem As ListViewItem = Me.lvChacra.CheckedItems(vlIndex)
                ' Worksheets is 1-based: item vlIndex uses sheet vlIndex+1 if it exists, else a
                ' new sheet is added after sheet vlIndex, the previous one. With one default
                ' sheet, item 0 reuses sheet 1 and item 1 is added after sheet 1.
                If oBook.Worksheets.Count >= (vlIndex + 1) Then
                    oSheet = oBook.Worksheets(vlIndex + 1)
                Else
                    oSheet = oBook.Worksheets.Add(, oBook.Worksheets(vlIndex))
                End If
                With oSheet
                    ' Sheets are named by position ("1", "2", ...), not by chacra, so the chacra
                    ' is identified only by the caption written in row 8.
                    .Name = (vlIndex + 1).ToString
                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                    ' The leading apostrophe makes Excel store the CUIT line as text instead of
                    ' trying to interpret it.
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                    .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR CHACRA)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    .Cells(6, 1) = "DESDE: " & Me.txtFecha_desde.Text & " - HASTA: " & Me.txtFecha_hasta.Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    ' Row 7 is written only when the filter caption is non-blank; otherwise it
                    ' stays empty and the layout below does not move.
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(7, 1) = Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    ' SubItems(2) is the display text shown in the caption, while SubItems(1) is
                    ' the key sent as the query parameter.
                    .Cells(8, 1) = "CHACRA : " & vlItem.SubItems(2).Text

                    'Inserto la fila con los nombres de columnas
                    Dim vlFila As Integer = 9
                    Dim oDataTable As New System.Data.DataTable

                    'cargo tabla con los datos
                    Using oSqlConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' The producer type 2 is concatenated as a literal, while the provider
                        ' number travels as a parameter; AddWithValue sends the ListView text as a
                        ' string value.
                        Dim vlQuery As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS " &
                                                "TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(2) &
                                                " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR" &
                                                " ORDER BY " &
                                                "TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"
                        Using oSqlDataAdapter As New SqlClient.SqlDataAdapter(vlQuery, oSqlConnection)
                            oSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", vlItem.SubItems(1).Text)
                            oSqlDataAdapter.Fill(oDataTable)
                        End Using
                    End Using
                    'pongo el cuadriculado
                    Dim oRange As Microsoft.Office.Interop.Excel.Range
                    ' Row 9 holds the column names; its range spans exactly as many columns as the
                    ' DataTable returned, and gets top and bottom borders.
                    oRange = .Range(.Cells(vlFila, 1), .Cells(vlFila, oDataTable.Columns.Count))
                    oRange.VerticalAlignment = XlVAlign.xlVAlignTop
                    With oRange.Borders(XlBordersIndex.xlEdgeTop)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    With oRange.Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    For vlIndiceColumna As Integer = 0 To oDataTable.Columns.Count - 1
                        Dim oColumn As DataColumn = oDataTable.Columns(vlIndiceColumna)
                        .Cells(vlFila, vlIndiceColumna + 1) = oColumn.ColumnName
                    Next
                    'inserto los datos de la tabla
                    For vlIndiceFila As Integer = 0 To oDataTable.Rows.Count - 1
                        For vlIndiceColumna As Integer = 0 To oDataTable.Columns.Count - 1
                            Dim oDataRow As DataRow = oDataTable.Rows(vlIndiceFila)
                            .Cells(vlFila + 1 + vlIndiceFila, vlIndiceColumna + 1) = oDataRow(vlIndiceColumna)
                        Next
                    Next
                    ' The total row sits at vlFila + Rows.Count + 1 and uses relative R1C1
                    ' references. With 3 rows the total is in row 13 and SUM(R[-3]C:R[-1]C) adds
                    ' rows 10 to 12. With 0 rows, Math.Max keeps the offset at 1, so the total
                    ' lands in row 10 and sums only header row 9, whose text SUM ignores, giving
                    ' 0.
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(oDataTable.Rows.Count, 1) & "]C:R[-1]C)"
                    ' The thousands-separated two-decimal format is applied only to the total
                    ' cell, not to the data cells above it.
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' The range runs from the IMPORTE_TOTAL column to the IMPORTE_TOTAL2 column,
                    ' so every column between them also gets the same relative sum of the rows
                    ' above.
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(oDataTable.Rows.Count, 1) & "]C:R[-1]C)"
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' Bottom border under the last data row, which separates data from totals;
                    ' with no rows it falls under the header row.
                    With .Range(.Cells(vlFila + oDataTable.Rows.Count, 1), .Cells(vlFila + oDataTable.Rows.Count, oDataTable.Columns.Count)).Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    ' AutoFit spans every sheet column but only rows 9 to the total row, so the
                    ' long header texts in rows 1 to 8 do not drive column widths.
                    .Range(.Cells(vlFila, 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
                    'su ancho adecuado
                End With
            Next
            Catch
                Me.Cursor = Cursors.Default
                Me.ProcesandoToolStripStatusLabel.Text = ""
                oBook.Close()
                oExcel.Quit()
                Throw
            End Try
            ' Reached only when every sheet was filled; the cursor is restored before the save so
            ' any error message appears with a normal cursor.
            Me.Cursor = Cursors.Default
            'Lo guardo
            Try
                ' Because DisplayAlerts was set to False, an existing file at this path is
                ' overwritten without a prompt.
                oBook.SaveAs(vlCadena_Archivo)
                vlRetorno = True
            Catch ex As Exception
                ' A failed save is reported to the user and clears vlRetorno, so the file is not
                ' opened afterwards.
                vlRetorno = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            oBook.Close()
            'Lo libero y libero el libro.
            oExcel.Quit()
            oExcel = Nothing
            If vlRetorno = True Then
                ' Process.Start opens the saved workbook with whatever application the system
                ' associates with .XLSX.
                System.Diagnostics.Process.Start(vlCadena_Archivo)
            End If
            Me.ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Exports one sheet per checked scale, filtering tickets only by NUMERO_BASCULA with no
    ''' producer-type condition; the sheet layout, totals and Excel handling match the chacra
    ''' export.
    ''' </summary>
    Private Sub Excel_por_bascula()
        Dim oSaveFileDialog As New SaveFileDialog
        Dim vlRetorno As Boolean = True
        Dim vlCadena_Archivo As String = ""

        ' At least one scale must be checked; otherwise the user is warned and the method returns
        ' before any dialog or Excel work.
        If Me.lvBascula.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione las basculas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        vlCadena_Archivo = "TIQUES BASCULA POR BASCULA"
        oSaveFileDialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        oSaveFileDialog.DefaultExt = "XLSX"
        oSaveFileDialog.FileName = vlCadena_Archivo
        oSaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' Cancel ends the method with no Excel instance created.
        If oSaveFileDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            vlCadena_Archivo = oSaveFileDialog.FileName
            Me.ProcesandoToolStripStatusLabel.Text = "Procesando..."
            'Hago visible el cursor de espera
            Me.Cursor = Cursors.WaitCursor
            'creo la aplicacion
            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            'Añado el libro al programa, y la hoja al libro
            oBooks = oExcel.Workbooks
            oBook = oBooks.Add
            'Esto es para que no nos salga el mensaje aviso cuando
            'Sobreescribimos un libro
            oExcel.DisplayAlerts = False
            Try
            For vlIndex As Integer = 0 To Me.lvBascula.CheckedItems.Count - 1
                Dim vlItem As ListViewItem = Me.lvBascula.CheckedItems(vlIndex)
                If oBook.Worksheets.Count >= (vlIndex + 1) Then
                    oSheet = oBook.Worksheets(vlIndex + 1)
                Else
                    ' Same 1-based sheet reuse as the chacra export: a missing sheet is inserted
                    ' after the previous one.
                    oSheet = oBook.Worksheets.Add(, oBook.Worksheets(vlIndex))
                End If
                With oSheet
                    .Name = (vlIndex + 1).ToString
                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                    .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR BASCULA)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    .Cells(6, 1) = "DESDE: " & Me.txtFecha_desde.Text & " - HASTA: " & Me.txtFecha_hasta.Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(7, 1) = Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    ' The caption combines the scale key from SubItems(1) with its description
                    ' from SubItems(2).
                    .Cells(8, 1) = "BASCULA : " & vlItem.SubItems(1).Text & " - " & vlItem.SubItems(2).Text

                    'Inserto la fila con los nombres de columnas
                    Dim vlFila As Integer = 9
                    Dim oDataTable As New System.Data.DataTable

                    'cargo tabla con los datos
                    Using oSqlConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' Only the scale number is filtered, so all producer types appear; the
                        ' ordering is the same as in the chacra query.
                        Dim vlQuery As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS " &
                                                "TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_BASCULA = @NUMERO_BASCULA" &
                                                " ORDER BY " &
                                                "TIQUES_BASCULA.FECHA, TIQUES_BASCULA.NUMERO_BASCULA, TIQUES_BASCULA.NUMERO_TIQUE"
                        Using oSqlDataAdapter As New SqlClient.SqlDataAdapter(vlQuery, oSqlConnection)
                            ' The key from SubItems(1) is passed as text and compared with
                            ' NUMERO_BASCULA by the server.
                            oSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_BASCULA", vlItem.SubItems(1).Text)
                            oSqlDataAdapter.Fill(oDataTable)
                        End Using
                    End Using
                    'pongo el cuadriculado
                    Dim oRange As Microsoft.Office.Interop.Excel.Range
                    oRange = .Range(.Cells(vlFila, 1), .Cells(vlFila, oDataTable.Columns.Count))
                    oRange.VerticalAlignment = XlVAlign.xlVAlignTop
                    With oRange.Borders(XlBordersIndex.xlEdgeTop)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    With oRange.Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    For vlIndiceColumna As Integer = 0 To oDataTable.Columns.Count - 1
                        Dim oColumn As DataColumn = oDataTable.Columns(vlIndiceColumna)
                        .Cells(vlFila, vlIndiceColumna + 1) = oColumn.ColumnName
                    Next
                    'inserto los datos de la tabla
                    For vlIndiceFila As Integer = 0 To oDataTable.Rows.Count - 1
                        For vlIndiceColumna As Integer = 0 To oDataTable.Columns.Count - 1
                            Dim oDataRow As DataRow = oDataTable.Rows(vlIndiceFila)
                            .Cells(vlFila + 1 + vlIndiceFila, vlIndiceColumna + 1) = oDataRow(vlIndiceColumna)
                        Next
                    Next
                    ' Same relative total as in the chacra export: placed one row under the data,
                    ' summing the Rows.Count rows above, or only the header row when the table is
                    ' empty.
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(oDataTable.Rows.Count, 1) & "]C:R[-1]C)"
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' The totals cover each column from IMPORTE_TOTAL through IMPORTE_TOTAL2,
                    ' formatted like the weight total.
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(oDataTable.Rows.Count, 1) & "]C:R[-1]C)"
                    .Range(.Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL").Ordinal + 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oDataTable.Columns.Item("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    With .Range(.Cells(vlFila + oDataTable.Rows.Count, 1), .Cells(vlFila + oDataTable.Rows.Count, oDataTable.Columns.Count)).Borders(XlBordersIndex.xlEdgeBottom)
                        .LineStyle = XlLineStyle.xlContinuous
                        .ColorIndex = XlColorIndex.xlColorIndexAutomatic
                    End With
                    ' Column widths are fitted to the header, data and total rows only.
                    .Range(.Cells(vlFila, 1), .Cells(vlFila + oDataTable.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
                    'su ancho adecuado
                End With
            Next
            Catch
                Me.Cursor = Cursors.Default
                Me.ProcesandoToolStripStatusLabel.Text = ""
                oBook.Close()
                oExcel.Quit()
                Throw
            End Try
            Me.Cursor = Cursors.Default
            'Lo guardo
            Try
                ' Overwrites silently because alerts were disabled before the loop.
                oBook.SaveAs(vlCadena_Archivo)
                vlRetorno = True
            Catch ex As Exception
                vlRetorno = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The workbook is closed and Excel quits whether or not the save succeeded.
            oBook.Close()
            'Lo libero y libero el libro.
            oExcel.Quit()
            oExcel = Nothing
            ' The file is opened only after a successful save.
            If vlRetorno = True Then
                System.Diagnostics.Process.Start(vlCadena_Archivo)
            End If
            Me.ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

#End Region

End Class
