' Builds Excel workbooks that list the TIQUES_BASCULA rows for one raw-material code.
' Excel_por_mes writes one worksheet per checked month, and Excel_no_agrupado writes a single
' sheet for the whole date range. Both follow the same path. They check the selection and ask for
' a save path. They start Excel through COM interop and write a company header from
' mDB.REGISTRO_CUIT. They then run a parameterised query built on oTIQUES_BASCULA.SQL, write
' column names and rows from row 9, and add SUM totals under the weight and amount columns.
' Finally they save, always close the workbook and quit Excel, and open the saved file. The
' remaining handlers prepare the date and code text boxes that the exports and ValidaParametros
' read.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one worksheet per checked lvMeses item. Each item's SubItems(1) text is the month key
    ''' that the query compares with FECHA rendered as two-digit month, slash, year. A ticket dated
    ''' in March of year 2023 yields '03/2023', so the item text must have exactly that shape to
    ''' match any rows.
    ''' </summary>
    Private Sub Excel_por_mes()

        Dim dlg As New SaveFileDialog
        ' With nothing checked it returns before any dialog is shown or any Excel process is
        ' started.
        If lvMeses.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim excel_ok As Boolean = True
        Dim archivo As String = ""
        archivo = "TIQUES BASCULA POR MES"

        dlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        dlg.DefaultExt = "XLSX"

        dlg.FileName = archivo
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Any result other than Cancel continues. archivo then holds the full chosen path, which
        ' both SaveAs and Process.Start use.
        If dlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            archivo = dlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' Creo la referencia al objeto aplicación de Excel.
            Dim miExcel As Microsoft.Office.Interop.Excel.Application
            ' Creating the Application object starts an Excel process. It is created outside the
            ' Try, but the Finally block below quits it whether the export succeeds or an
            ' exception escapes.
            miExcel = New Microsoft.Office.Interop.Excel.Application
            ' Creo un nuevo libro de trabajo.
            Dim miLibro As Microsoft.Office.Interop.Excel.Workbook
            Try
            miLibro = miExcel.Workbooks.Add
            ' With alerts off, SaveAs over an existing file and the later Close run without Excel
            ' prompting the user.
            miExcel.DisplayAlerts = False

            Dim miHoja As Microsoft.Office.Interop.Excel.Worksheet

            For R As Integer = 0 To lvMeses.CheckedItems.Count - 1

                Dim n As ListViewItem = lvMeses.CheckedItems(R)

                ' A new workbook already holds some sheets, and those are reused in order. Past
                ' them, a sheet is added after the previous one, Worksheets(R). For example, with
                ' three default sheets, R = 3 adds a sheet after sheet 3, which becomes sheet 4.
                If miLibro.Worksheets.Count >= R + 1 Then
                    miHoja = miLibro.Worksheets(R + 1)
                Else
                    miHoja = miLibro.Worksheets.Add(, miLibro.Worksheets(R))
                End If
                With miHoja
                    ' Sheets are named by position (1, 2, 3…). The month itself appears only in
                    ' row 8.
                    .Name = (R + 1).ToString
                    ' Rows 1 to 3 hold the company data for mDB.REGISTRO_CUIT. The leading
                    ' apostrophe is Excel's text prefix, so the cell is stored as text and the
                    ' apostrophe is not displayed.
                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT)
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                    .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR MES)"
                    With .Range(.Cells(5, 1), .Cells(5, 1))
                        .Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    End With

                    .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
                    With .Range(.Cells(6, 1), .Cells(6, 1))
                        .Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    End With

                    ' Row 7 is filled only when a filter title is shown. Otherwise it stays blank,
                    ' so the layout of rows 8 and 9 never shifts.
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                    End If
                    .Cells(8, 1) = "MES : " & n.SubItems(1).Text

                    ' PosFila is the column-header row, so data starts at row 10 and the totals
                    ' row is PosFila + Rows.Count + 1.
                    Dim PosFila As Integer = 9

                    ' A fresh DataTable per month keeps each sheet's rows separate.
                    Dim Dt As New DataTable
                    Using cn = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim strSql As String = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = @REGISTRO_CUIT AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES AND TIQUES_BASCULA.FECHA >= @DESDE AND TIQUES_BASCULA.FECHA <= @HASTA ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"
                        ' The dates are re-rendered as yyyyMMdd strings, a form that SQL Server
                        ' reads the same way under any language setting. DateTime.Parse uses the
                        ' current culture and throws if the text cannot be parsed.
                        Dim desde As String = Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd")
                        Dim hasta As String = Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd")
                        Using da As New SqlClient.SqlDataAdapter(strSql, cn)
                            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)
                            da.SelectCommand.Parameters.AddWithValue("@MES", n.SubItems(1).Text)
                            da.SelectCommand.Parameters.AddWithValue("@DESDE", desde)
                            da.SelectCommand.Parameters.AddWithValue("@HASTA", hasta)
                            da.Fill(Dt)
                        End Using
                    End Using

                    With .Range(.Cells(PosFila, 1), .Cells(PosFila, Dt.Columns.Count))
                        .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                        With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                        With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    End With

                    ' Headers are the query's own column names, so the sheet layout follows
                    ' whatever columns oTIQUES_BASCULA.SQL selects.
                    For columnIndex As Integer = 0 To Dt.Columns.Count - 1
                        .Cells(PosFila, columnIndex + 1) = Dt.Columns(columnIndex).ColumnName
                    Next

                    For rowIndex As Integer = 0 To Dt.Rows.Count - 1
                        ' Loop through the columns
                        For columnIndex As Integer = 0 To Dt.Columns.Count - 1
                            ' Every cell assignment is a separate COM call, so export time grows
                            ' with rows × columns.
                            .Cells(PosFila + 1 + rowIndex, columnIndex + 1) = Dt.Rows(rowIndex).Item(columnIndex)
                            ' Print the column value
                        Next
                    Next

                    ' The totals use relative R1C1 formulas. With 5 rows the totals row is 9 + 5 +
                    ' 1 = 15, and =SUM(R[-5]C:R[-1]C) covers rows 10–14. With 0 rows, Math.Max
                    ' makes it R[-1]C:R[-1]C, the header cell; SUM ignores its text and gives 0.
                    ' The query must return PESO_NETO2, or Columns(...) yields Nothing and
                    ' .Ordinal throws.
                    .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(Dt.Rows.Count, 1) & "]C:R[-1]C)"
                    .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                    ' This range runs from the IMPORTE_TOTAL column to the IMPORTE_TOTAL2 column
                    ' inclusive, so every column between them also receives a sum formula and the
                    ' number format.
                    .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(Dt.Rows.Count, 1) & "]C:R[-1]C)"
                    .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                    ' Draws a bottom border under the last data row. When there are no rows,
                    ' PosFila + 0 is the header row itself.
                    With .Range(.Cells(PosFila + Dt.Rows.Count, 1), .Cells(PosFila + Dt.Rows.Count, Dt.Columns.Count))
                        With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    End With

                    ' The inner .Columns is the worksheet's full column set, not Dt's, so AutoFit
                    ' spans from the header row to the totals row across all sheet columns.
                    .Range(.Cells(PosFila, 1), .Cells(PosFila + Dt.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()

                End With

            Next R

            Me.Cursor = Cursors.Default


            ' Only a save failure is caught here. It sets excel_ok to False, so the file is not
            ' opened. Any other exception in the outer Try has no Catch: it runs the Finally block
            ' and then leaves the method, skipping the code after End Try.
            Try
                miLibro.SaveAs(archivo)
                excel_ok = True
            Catch ex As Exception
                excel_ok = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            ' miLibro is still Nothing if Workbooks.Add threw. Quit ends the Excel process, while
            ' clearing miExcel only drops this reference.
            If miLibro IsNot Nothing Then miLibro.Close()
            miExcel.Quit()
            miExcel = Nothing
            End Try

            If excel_ok Then
                ' Starting the process with the file path opens the saved workbook with the
                ' program the system associates with it.
                Diagnostics.Process.Start(archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same pipeline as Excel_por_mes, but it writes one sheet for the whole DESDE–HASTA range with
    ''' no month condition. Row 8 shows txtDescripcion instead of a month. It proceeds only when at
    ''' least one lvChacra item is checked.
    ''' </summary>
    Private Sub Excel_no_agrupado()

        Dim dlg As New SaveFileDialog
        If lvChacra.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim excel_ok As Boolean = True
        Dim archivo As String = ""
        archivo = "TIQUES BASCULA"

        dlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        dlg.DefaultExt = "XLSX"

        dlg.FileName = archivo
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If dlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            archivo = dlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' Creo la referencia al objeto aplicación de Excel.
            Dim miExcel As Microsoft.Office.Interop.Excel.Application
            miExcel = New Microsoft.Office.Interop.Excel.Application
            ' Creo un nuevo libro de trabajo.
            Dim miLibro As Microsoft.Office.Interop.Excel.Workbook
            Try
            miLibro = miExcel.Workbooks.Add
            miExcel.DisplayAlerts = False

            ' Creo la referencia a la primera página del libro de trabajo.
            Dim miHoja As Microsoft.Office.Interop.Excel.Worksheet
            ' Uses the workbook's first default sheet and keeps that sheet's existing name.
            miHoja = miLibro.Worksheets(1)

            With miHoja
                .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                .Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT)
                .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                .Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA"
                With .Range(.Cells(5, 1), .Cells(5, 1))
                    .Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                End With

                .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - " & "HASTA: " & txtFecha_hasta.Text
                With .Range(.Cells(6, 1), .Cells(6, 1))
                    .Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                End With

                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                End If
                .Cells(8, 1) = "MATERIA PRIMA : " & txtDescripcion.Text

                Dim PosFila As Integer = 9

                Dim Dt As New DataTable
                Using cn = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Identical to the monthly query except that it drops the @MES comparison, so
                    ' all non-annulled tickets for the code within the date range come back,
                    ' ordered by FECHA then REGISTRO.
                    Dim strSql As String = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = @REGISTRO_CUIT AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND TIQUES_BASCULA.FECHA >= @DESDE AND TIQUES_BASCULA.FECHA <= @HASTA ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"
                    Dim desde As String = Format(DateTime.Parse(txtFecha_desde.Text), "yyyyMMdd")
                    Dim hasta As String = Format(DateTime.Parse(txtFecha_hasta.Text), "yyyyMMdd")
                    Using da As New SqlClient.SqlDataAdapter(strSql, cn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)
                        da.SelectCommand.Parameters.AddWithValue("@DESDE", desde)
                        da.SelectCommand.Parameters.AddWithValue("@HASTA", hasta)
                        da.Fill(Dt)
                    End Using
                End Using

                With .Range(.Cells(PosFila, 1), .Cells(PosFila, Dt.Columns.Count))
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                    With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                For columnIndex As Integer = 0 To Dt.Columns.Count - 1
                    .Cells(PosFila, columnIndex + 1) = Dt.Columns(columnIndex).ColumnName
                Next

                For rowIndex As Integer = 0 To Dt.Rows.Count - 1
                    ' Loop through the columns
                    For columnIndex As Integer = 0 To Dt.Columns.Count - 1
                        .Cells(PosFila + 1 + rowIndex, columnIndex + 1) = Dt.Rows(rowIndex).Item(columnIndex)
                        ' Print the column value
                    Next
                Next

                ' The formula is relative to the totals row. With 3 rows the totals sit in row 13,
                ' and =SUM(R[-3]C:R[-1]C) sums rows 10–12. Unlike the monthly version, the row
                ' count is used here without Math.Max.
                .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Dt.Rows.Count & "]C:R[-1]C)"
                .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Dt.Rows.Count & "]C:R[-1]C)"
                .Range(.Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL").Ordinal + 1), .Cells(PosFila + Dt.Rows.Count + 1, Dt.Columns("IMPORTE_TOTAL2").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                With .Range(.Cells(PosFila + Dt.Rows.Count, 1), .Cells(PosFila + Dt.Rows.Count, Dt.Columns.Count))
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' As in the monthly export, AutoFit covers the header row through the totals row
                ' across every worksheet column.
                .Range(.Cells(PosFila, 1), .Cells(PosFila + Dt.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()

            End With

            Me.Cursor = Cursors.Default


            Try
                miLibro.SaveAs(archivo)
                excel_ok = True
            Catch ex As Exception
                excel_ok = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            If miLibro IsNot Nothing Then miLibro.Close()
            miExcel.Quit()
            miExcel = Nothing
            End Try

            ' The file is opened only when SaveAs succeeded. An exception earlier in the Try never
            ' reaches this point.
            If excel_ok Then
                Diagnostics.Process.Start(archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a typed date replace the previous one instead of being inserted
    ''' into it.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    ''' <summary>
    ''' The date boxes share the KeyPressed helper in its Fecha mode, so both filter keystrokes the
    ''' same way.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' The picker value is written as dd/MM/yyyy. The exports and ValidaParametros later read it
    ''' back with culture-dependent parsing, so day and month order depend on the current culture.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Returns False at the first failing check and True only if all checks pass. When
    ''' desactivar_messagebox is True, both code checks are skipped entirely, because each condition
    ''' requires messages to be on. In that case only the two dates are validated, silently.
    ''' </summary>
    Private Function ValidaParametros(Optional desactivar_messagebox As Boolean = False) As Boolean
        If txtCodigo_materia_prima.Text = "" AndAlso Not desactivar_messagebox Then
            MessageBox.Show("Código de materia prima inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' When messages are on and the code is empty, the previous check has already returned, so
        ' EXISTE is never called with an empty code.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) AndAlso Not desactivar_messagebox Then
            MessageBox.Show("Código de materia inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' TryParse uses the same current culture as the DateTime.Parse calls in the exports, so
        ' text accepted here is also accepted there.
        Dim f1 As Date
        If Not Date.TryParse(txtFecha_desde.Text, f1) Then
            If Not desactivar_messagebox Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

        Dim f2 As Date
        If Not Date.TryParse(txtFecha_hasta.Text, f2) Then
            If Not desactivar_messagebox Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' As with the date boxes, focus selects the whole code so new input overwrites it.
    ''' </summary>
    Private Sub txtCodigo_materia_prima_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo_materia_prima.GotFocus
        txtCodigo_materia_prima.SelectAll()
    End Sub

    ''' <summary>
    ''' Code keystrokes go through KeyPressed in its Alfanumerico mode rather than the date mode.
    ''' </summary>
    Private Sub txtCodigo_materia_prima_KeyPress1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        KeyPressed(e, KeyPressedENUM.Alfanumerico)
    End Sub

End Class
