' Exports the sales-by-item listing of the selected business unit to an Excel workbook, with one
' worksheet per distinct item code. A first query collects the distinct codes. For each code a
' sheet is reused or added, and the company header, column headings, detail rows from a second
' query, totals and formats are written to it. The columns are driven by the rows of
' dtEncabezadoXLSX, which supply the heading (leyenda), source field (campo), total flag
' (totaliza), number format (formato) and alignment (alineado). The workbook is saved to the path
' the user picked, and the file is opened only if that save succeeded.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTIPOS_PROVINCIA
Imports Fenix_Datos_GT.Funciones
Imports Fenix_Datos_GT.oConfiguracion_General_Empresa
Imports Fenix_Datos_GT.oTABLAS
Imports Fenix_Datos_GT.oUNIDADES_NEGOCIO
Imports Excel = Microsoft.Office.Interop.Excel
Imports Fenix_Mensajes_Pantalla.oMessageBox
Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

#Region "EXCEL"
    Private Sub ExcelPorUnidadNegocio()
        ' A selected business unit is required, because its SubItems(1) is the unit number used as
        ' the query parameter and SubItems(2) is the unit name printed on each sheet.
        If lvUnidadNegocios.SelectedItems.Count = 0 Then
            MostrarError("Seleccion una grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM", "", Nothing)
            lvUnidadNegocios.Focus()
            Exit Sub
        End If

        Dim Ok As Boolean = True
        Dim file As String = ""
        file = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = file
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Any dialog result other than Cancel goes ahead with the export.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            file = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' Excel is started before the Try so that the Finally block can close the workbook and
            ' quit Excel even when the export throws.
            Dim appXl As New Excel.Application
            Dim book As Excel.Workbook = Nothing
            Try
            book = appXl.Workbooks.Add(System.Reflection.Missing.Value)
            ' With alerts off, Excel prompts such as the overwrite confirmation don't stop the
            ' SaveAs below.
            appXl.DisplayAlerts = False
            Dim sheet As Excel.Worksheet

            Dim dt As New DataTable
            Using con As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                con.Open()

                ' GROUP BY returns one row per distinct code, description and unit combination,
                ' ordered by code, and each of these rows becomes its own worksheet.
                Dim sqlstring As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA ORDER BY CODIGO"
                Using adapter As New SqlClient.SqlDataAdapter(sqlstring, con)
                    adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", lvUnidadNegocios.SelectedItems(0).SubItems(1).Text)
                    adapter.Fill(dt)
                End Using

            End Using
            For Each rowgrupo As DataRow In dt.Rows
                ' A new workbook already holds some sheets, which are reused by position. Once the
                ' row's 1-based position exceeds the sheet count, a sheet is added after the
                ' previous one; for example, the row at index 3 in a three-sheet book is added
                ' after Worksheets(3) and becomes sheet 4.
                If book.Worksheets.Count >= dt.Rows.IndexOf(rowgrupo) + 1 Then
                    sheet = book.Worksheets(dt.Rows.IndexOf(rowgrupo) + 1)
                Else
                    sheet = book.Worksheets.Add(System.Reflection.Missing.Value, book.Worksheets(dt.Rows.IndexOf(rowgrupo)), System.Reflection.Missing.Value, System.Reflection.Missing.Value)
                End If

                ' Sheets are named by their 1-based position ("1", "2", ...), not by the item
                ' code.
                sheet.Name = (dt.Rows.IndexOf(rowgrupo) + 1).ToString

                sheet.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                sheet.Cells(2, 1) = SELECT_CALLE(REGISTRO_CUIT) & " - " & SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
                ' The leading apostrophe makes Excel store the CUIT as text instead of converting
                ' it.
                sheet.Cells(3, 1) = "'CUIT: " & SELECT_CUIT(REGISTRO_CUIT)

                sheet.Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                sheet.Range(sheet.Cells(5, 1), sheet.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                sheet.Cells(6, 1) = "Nº DE UNIDAD: " & lvUnidadNegocios.SelectedItems(0).SubItems(1).Text & " - " & lvUnidadNegocios.SelectedItems(0).SubItems(2).Text

                sheet.Cells(7, 1) = "CODIGO: " & rowgrupo("CODIGO").ToString & " - " & rowgrupo("DESCRIPCION_ITEM_VENTA").ToString

                sheet.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

                ' Row 9 holds the active filter title only when there is one; otherwise it stays
                ' blank.
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    sheet.Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
                End If

                ' Row 10 is the heading row, detail rows start at row 11, and the total row
                ' follows the last detail row.
                Dim i As Integer = 10
                For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    sheet.Cells(i, j + 1) = dtEncabezadoXLSX.Rows(j)!leyenda
                Next
                With sheet.Range(sheet.Cells(i, 1), sheet.Cells(i, dtEncabezadoXLSX.Rows.Count))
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

                Dim dtListado As New DataTable
                Using con As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    Dim sqlstring As String
                    sqlstring = "SELECT * FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO AND CODIGO = @CODIGO"

                    Using adapter As New SqlClient.SqlDataAdapter(sqlstring, con)
                        adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", lvUnidadNegocios.SelectedItems(0).SubItems(1).Text)
                        adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", rowgrupo("CODIGO").ToString)
                        adapter.Fill(dtListado)
                    End Using

                End Using

                For j2 As Integer = 0 To dtListado.Rows.Count - 1
                    For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' Each cell is read from the detail row by the field name in the column's
                        ' campo value; for example, three detail rows fill rows 11 to 13.
                        sheet.Cells(i + 1 + j2, j + 1) = dtListado.Rows(j2).Item(dtEncabezadoXLSX.Rows(j)!campo.ToString)
                    Next
                Next

                'total general
                For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' The totaliza field is read as a Boolean that marks which columns get a
                    ' total.
                    If dtEncabezadoXLSX.Rows(j)!totaliza Then
                        ' The formula uses relative R1C1 references; with 3 detail rows, the total
                        ' in row 14 is R[-3]C:R[-1]C, which sums rows 11 to 13 of the same column.
                        Dim totaltxt = "=SUM(R[-" & CStr(dtListado.Rows.Count) & "]C:R[-1]C)"
                        sheet.Range(sheet.Cells(i + dtListado.Rows.Count + 1, j + 1), sheet.Cells(i + dtListado.Rows.Count + 1, j + 1)).FormulaR1C1 = totaltxt
                        sheet.Range(sheet.Cells(i + dtListado.Rows.Count + 1, j + 1), sheet.Cells(i + dtListado.Rows.Count + 1, j + 1)).NumberFormat = dtEncabezadoXLSX.Rows(j)!formato.ToString
                    End If
                Next
                For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(j)!formato.ToString <> "" Then
                        ' The formato number format is applied to the detail rows here; the total
                        ' row gets it above, and only for totalled columns.
                        sheet.Range(sheet.Cells(i + 1, j + 1), sheet.Cells(i + dtListado.Rows.Count, j + 1)).NumberFormat = dtEncabezadoXLSX.Rows(j)!formato.ToString
                    End If
                Next

                For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(j)!alineado.ToString = "DERECHA" Then
                        ' Right alignment covers the heading row and the detail rows, but not the
                        ' total row.
                        sheet.Range(sheet.Cells(i, j + 1), sheet.Cells(i + dtListado.Rows.Count, j + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    End If
                Next
                'totales
                With sheet.Range(sheet.Cells(i + dtListado.Rows.Count, 1), sheet.Cells(i + dtListado.Rows.Count, dtEncabezadoXLSX.Rows.Count))
                    ' The bottom edge of the last detail row is drawn to set the totals apart;
                    ' with no detail rows it falls under the heading row.
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With
                ' AutoFit spans from the heading row through the total row across every sheet
                ' column, so column widths fit the data and not the longer title lines above row
                ' 10.
                sheet.Range(sheet.Cells(i, 1), sheet.Cells(i + dtListado.Rows.Count + 1, sheet.Columns.Count)).Columns.AutoFit()
            Next
            Me.Cursor = Cursors.Default

            Try
                ' The book is saved to the user's chosen path; on failure the error is shown and
                ' Ok blocks opening the file.
                book.SaveAs(file)
                Ok = True
            Catch exp As Exception
                Ok = False
                MessageBox.Show(exp.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            Me.Cursor = Cursors.Default
            ' Close and Quit run even if an exception escapes the export, so Excel is not left
            ' running because of a failed run.
            If book IsNot Nothing Then book.Close()
            appXl.Quit()
            appXl = Nothing
            End Try

            If Ok Then
                ' Opens the saved workbook with the application registered for the file type.
                Process.Start(file)
            End If

            ' The status label is cleared only on this path; a cancelled dialog never set it.
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub
#End Region

End Class
