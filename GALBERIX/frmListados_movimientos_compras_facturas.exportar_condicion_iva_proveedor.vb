' Builds an Excel workbook with one worksheet per checked item, either per VAT condition or per
' supplier, then saves it and opens it. Each sheet gets a company header, a column header row and
' one data row per record returned by CONSULTA_SQL(), filtered by the item's key and ordered by
' FECHA_CONTABLE and REGISTRO, followed by a total row. dtEncabezadoXLSX drives every column:
' "leyenda" is the heading, "campo" the source field, "totaliza" whether to total it, "formato"
' the number format, and "alineado" the alignment. It must be filled before either export runs.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System

Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one sheet per checked row of lvCondicion_iva. The item's second subitem filters the
    ''' query and its third is printed as the sheet's condition label.
    ''' </summary>
    Private Sub Exportar_por_condicion_iva()
        ' With nothing checked there would be no sheets to write, so the method stops before the
        ' save dialog appears.
        If lvCondicion_iva.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione la condición de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim isOK = True


        Dim filename As String = ""
        filename = "COMPRAS POR CONDICION IVA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = filename
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Any result other than Cancel proceeds. SaveDlg.FileName then holds the path the user
        ' chose, which replaces the suggested default name.
        If (SaveDlg.ShowDialog() <> DialogResult.Cancel) Then

            filename = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Me.Cursor = Cursors.WaitCursor

            Dim _XLApp As New Excel.Application
            Dim _XLWkBk As Excel.Workbook
            Dim _XLWkSht As Excel.Worksheet

            ' The workbook is created before the Try, so the Finally block can always close it.
            _XLWkBk = _XLApp.Workbooks.Add
            Try

            ' Suppressing alerts means SaveAs overwrites an existing file without asking, and
            ' Close in the Finally block does not prompt to save.
            _XLApp.DisplayAlerts = False

            For hoja = 0 To lvCondicion_iva.CheckedItems.Count - 1
                Dim oHoja As ListViewItem = lvCondicion_iva.CheckedItems(hoja)

                ' Sheets that the new workbook already contains are reused in order. Once they run
                ' out, a new sheet is added after the last one: Worksheets(hoja) is the 1-based
                ' previous sheet, so with 3 sheets and hoja = 3 the new sheet becomes the 4th.
                If _XLWkBk.Worksheets.Count >= hoja + 1 Then
                    _XLWkSht = _XLWkBk.Worksheets(hoja + 1)
                Else
                    _XLWkSht = _XLWkBk.Worksheets.Add(, _XLWkBk.Worksheets(hoja))
                End If

                ' Each sheet is named by its 1-based position, for example "1", "2" or "3". These
                ' names are unique because the positions are.
                _XLWkSht.Name = (hoja + 1).ToString


                _XLWkSht.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                _XLWkSht.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                ' The leading apostrophe makes Excel store the CUIT line as literal text instead
                ' of interpreting it.
                _XLWkSht.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                _XLWkSht.Cells(5, 1) = "LISTADO DE COMPRAS (POR CONDICION IVA)"
                _XLWkSht.Range(_XLWkSht.Cells(5, 1), _XLWkSht.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                _XLWkSht.Cells(6, 1) = "DESDE: " & txtFecha_contable_desde.Text & " - HASTA: " & txtFecha_contable_hasta.Text
                _XLWkSht.Range(_XLWkSht.Cells(6, 1), _XLWkSht.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ' Row 7 holds the optional title and is left empty when the status label has no
                ' text.
                If TituloToolStripStatusLabel.Text <> "" Then _XLWkSht.Cells(7, 1) = TituloToolStripStatusLabel.Text

                _XLWkSht.Cells(8, 1) = "CONDICION EN IVA: " & oHoja.SubItems(2).Text

                ' The column header row is row 9. Data starts at row 10, and the total row sits at
                ' 9 + row count + 1.
                Dim fila = 9

                For col = 0 To dtEncabezadoXLSX.Rows.Count - 1

                    _XLWkSht.Cells(fila, col + 1) = dtEncabezadoXLSX.Rows(col).Item("leyenda")

                Next

                ' The header range spans as many columns as dtEncabezadoXLSX has rows, one column
                ' per header definition.
                With _XLWkSht.Range(_XLWkSht.Cells(fila, 1), _XLWkSht.Cells(fila, dtEncabezadoXLSX.Rows.Count))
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

                'DATOS
                Dim dt As New DataTable
                ' The shared query is wrapped as a derived table so that it can be filtered and
                ' ordered by its output columns.
                Dim s = "SELECT * FROM (" & CONSULTA_SQL() & ") AS T 
                    WHERE 
                    CONDICION_IVA = @CONDICION_IVA 
                    ORDER BY 
                    FECHA_CONTABLE, 
                    REGISTRO"


                Using da As New SqlDataAdapter(s, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The condition is passed as a parameter instead of being concatenated into
                    ' the SQL text.
                    da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", oHoja.SubItems(1).Text)
                    da.Fill(dt)
                End Using

                ' Cells are written one by one. Column j takes the field named in header row j's
                ' "campo", so every "campo" value must be a column of the query result.
                For i = 0 To dt.Rows.Count - 1
                    For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        _XLWkSht.Cells(fila + 1 + i, j + 1) = dt.Rows(i).Item(dtEncabezadoXLSX.Rows(j).Item("campo").ToString)
                    Next
                Next

                For _campo = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If CBool(dtEncabezadoXLSX.Rows(_campo).Item("totaliza")) Then
                        ' R1C1 relative references keep the formula independent of position. With
                        ' 3 data rows (rows 10–12), the total lands in row 13 as
                        ' =SUM(R[-3]C:R[-1]C), which covers rows 10 to 12. With 0 rows the total
                        ' would sit in row 10, and R[-0]C would refer to itself, so "=0" is
                        ' written instead.
                        _XLWkSht.Range(_XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1), _XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1)).FormulaR1C1 = If(dt.Rows.Count = 0, "=0", "=SUM(R[-" & dt.Rows.Count & "]C:R[-1]C)")
                        _XLWkSht.Range(_XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1), _XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_campo).Item("formato").ToString
                    End If
                Next

                For _campo = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(_campo).Item("formato").ToString <> "" Then
                        ' The format is applied from the first to the last data row. The total row
                        ' already got its format above.
                        _XLWkSht.Range(_XLWkSht.Cells(fila + 1, _campo + 1), _XLWkSht.Cells(fila + dt.Rows.Count, _campo + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_campo).Item("formato").ToString
                    End If
                Next

                For col = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(col).Item("alineado").ToString = "DERECHA" Then
                        ' Right alignment covers the header and the data rows but stops above the
                        ' total row.
                        _XLWkSht.Range(_XLWkSht.Cells(fila, col + 1), _XLWkSht.Cells(fila + dt.Rows.Count, col + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                ' This line underlines the last data row, separating it from the total below. With
                ' no data it underlines the header row instead.
                With _XLWkSht.Range(_XLWkSht.Cells(fila + dt.Rows.Count, 1), _XLWkSht.Cells(fila + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' AutoFit runs from the header row through the total row. Rows 1–8 are left out so
                ' the long header texts do not widen column A.
                _XLWkSht.Range(_XLWkSht.Cells(fila, 1), _XLWkSht.Cells(fila + dt.Rows.Count + 1, _XLWkSht.Columns.Count)).Columns.AutoFit()
            Next

            ' The cursor is restored before saving because SaveAs may raise a message box.
            Me.Cursor = Cursors.Default

            Try
                ' Only a failure in SaveAs is caught here. It clears isOK so the file is not
                ' opened, while errors raised while building sheets propagate after the Finally
                ' block.
                _XLWkBk.SaveAs(filename)

                isOK = True

            Catch ex As Exception
                isOK = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' Cleanup runs whether building or saving failed. It closes the workbook without
            ' saving and quits the Excel instance started by this method.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            _XLWkBk.Close()
            _XLApp.Quit()
            _XLApp = Nothing
            End Try

            ' Opens the saved file with the application the shell associates with its extension.
            If isOK Then System.Diagnostics.Process.Start(filename)
        End If

    End Sub
    ''' <summary>
    ''' Mirrors Exportar_por_condicion_iva sheet for sheet, but writes one sheet per checked row of
    ''' lvProveedores. It filters on NUMERO_PROVEEDOR and prints no condition line, so row 8 stays
    ''' empty.
    ''' </summary>
    Private Sub Exportar_por_proveedor()
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim isOK = True


        Dim filename As String = ""
        filename = "COMPRAS POR PROVEEDOR"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = filename
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If (SaveDlg.ShowDialog() <> DialogResult.Cancel) Then

            filename = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."

            Me.Cursor = Cursors.WaitCursor

            Dim _XLApp As New Excel.Application
            Dim _XLWkBk As Excel.Workbook
            Dim _XLWkSht As Excel.Worksheet

            _XLWkBk = _XLApp.Workbooks.Add
            Try

            _XLApp.DisplayAlerts = False


            ' Sheets are reused or appended exactly as in the VAT-condition export. Each checked
            ' supplier becomes one sheet, named by its position.
            For idx = 0 To lvProveedores.CheckedItems.Count - 1
                Dim oItem As ListViewItem = lvProveedores.CheckedItems(idx)

                If _XLWkBk.Worksheets.Count >= idx + 1 Then
                    _XLWkSht = _XLWkBk.Worksheets(idx + 1)
                Else
                    _XLWkSht = _XLWkBk.Worksheets.Add(, _XLWkBk.Worksheets(idx))
                End If

                _XLWkSht.Name = (idx + 1).ToString

                _XLWkSht.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                _XLWkSht.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                _XLWkSht.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                _XLWkSht.Cells(5, 1) = "LISTADO DE COMPRAS (POR PROVEEDOR)"
                _XLWkSht.Range(_XLWkSht.Cells(5, 1), _XLWkSht.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                _XLWkSht.Cells(6, 1) = "DESDE: " & txtFecha_contable_desde.Text & " - HASTA: " & txtFecha_contable_hasta.Text
                _XLWkSht.Range(_XLWkSht.Cells(6, 1), _XLWkSht.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                If TituloToolStripStatusLabel.Text <> "" Then _XLWkSht.Cells(7, 1) = TituloToolStripStatusLabel.Text

                Dim fila = 9

                For col = 0 To dtEncabezadoXLSX.Rows.Count - 1

                    _XLWkSht.Cells(fila, col + 1) = dtEncabezadoXLSX.Rows(col).Item("leyenda")

                Next

                With _XLWkSht.Range(_XLWkSht.Cells(fila, 1), _XLWkSht.Cells(fila, dtEncabezadoXLSX.Rows.Count))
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

                'DATOS
                Dim dt As New DataTable
                Dim s As String
                ' An item whose second subitem is empty represents records without a supplier
                ' number. These need IS NULL, because comparing NULL with a parameter never
                ' matches in SQL.
                If oItem.SubItems(1).Text <> "" Then

                    s = "SELECT * FROM (" & CONSULTA_SQL() & ") AS T 
                   WHERE 
                   NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR 
                   ORDER BY 
                   FECHA_CONTABLE, 
                   REGISTRO"
                Else

                    s = "SELECT * FROM (" & CONSULTA_SQL() & ") AS T 
                   WHERE 
                   NUMERO_PROVEEDOR IS NULL 
                   ORDER BY 
                   FECHA_CONTABLE, 
                   REGISTRO"
                End If


                Using da As New SqlDataAdapter(s, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The parameter is added only in the non-null branch, since only that query
                    ' text references @NUMERO_PROVEEDOR.
                    If oItem.SubItems(1).Text <> "" Then da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", oItem.SubItems(1).Text)
                    da.Fill(dt)
                End Using

                For i = 0 To dt.Rows.Count - 1
                    For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        _XLWkSht.Cells(fila + 1 + i, j + 1) = dt.Rows(i).Item(dtEncabezadoXLSX.Rows(j).Item("campo").ToString)
                    Next
                Next

                For _campo = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If CBool(dtEncabezadoXLSX.Rows(_campo).Item("totaliza")) Then
                        ' The same total logic as before applies: the sum spans the dt.Rows.Count
                        ' rows directly above it, or "=0" when the supplier has no rows.
                        _XLWkSht.Range(_XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1), _XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1)).FormulaR1C1 = If(dt.Rows.Count = 0, "=0", "=SUM(R[-" & dt.Rows.Count & "]C:R[-1]C)")
                        _XLWkSht.Range(_XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1), _XLWkSht.Cells(fila + dt.Rows.Count + 1, _campo + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_campo).Item("formato").ToString
                    End If
                Next

                For _campo = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(_campo).Item("formato").ToString <> "" Then
                        _XLWkSht.Range(_XLWkSht.Cells(fila + 1, _campo + 1), _XLWkSht.Cells(fila + dt.Rows.Count, _campo + 1)).NumberFormat = dtEncabezadoXLSX.Rows(_campo).Item("formato").ToString
                    End If
                Next

                For col = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(col).Item("alineado").ToString = "DERECHA" Then
                        _XLWkSht.Range(_XLWkSht.Cells(fila, col + 1), _XLWkSht.Cells(fila + dt.Rows.Count, col + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                With _XLWkSht.Range(_XLWkSht.Cells(fila + dt.Rows.Count, 1), _XLWkSht.Cells(fila + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' The columns are fitted over the header, data and total rows of this supplier's
                ' sheet only.
                _XLWkSht.Range(_XLWkSht.Cells(fila, 1), _XLWkSht.Cells(fila + dt.Rows.Count + 1, _XLWkSht.Columns.Count)).Columns.AutoFit()
            Next

            Me.Cursor = Cursors.Default

            Try
                _XLWkBk.SaveAs(filename)

                isOK = True

            Catch ex As Exception
                isOK = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' This cleanup matches the other export: the workbook is closed unsaved and Excel is
            ' quit, even if an exception escaped the loop.
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
            _XLWkBk.Close()
            _XLApp.Quit()
            _XLApp = Nothing
            End Try

            ' The file is opened only if SaveAs succeeded. isOK is cleared solely in the catch
            ' block around it.
            If isOK Then System.Diagnostics.Process.Start(filename)
        End If

    End Sub

End Class
