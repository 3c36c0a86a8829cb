' Builds an Excel workbook of weighbridge tickets with one sheet for each supplier checked in
' lvProveedores, plus a final RESUMEN sheet of per-supplier totals. Each supplier sheet gets a
' company header in rows 1–8, a table from row 9 filled from a SQL query for that supplier, and a
' SUM row for PESO_NETO2 and IMPORTE_TOTAL. The summary sheet fills one DataTable from one grouped
' query per supplier, then writes it the same way. The workbook is saved to the path chosen in a
' save dialog, Excel is closed in a Finally block, and the file is opened only if the save
' succeeded.
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web.Script.Serialization
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Render
Imports Fenix_Datos_GT.oTABLA_ALMACENES_DESTINO
Imports Fenix_Datos_GT.oTIQUES_BASCULA
Imports Fenix_Datos_GT.oCLIENTES
Imports Fenix_Datos_GT.oPROVEEDORES
Imports Fenix_Datos_GT.oTABLA_VARIEDADES
Imports Fenix_Datos_GT.oTABLA_CATEGORIAS
Imports Fenix_Datos_GT.oMERCADOS
Imports Fenix_Datos_GT.oPLANTAS
Imports Fenix_Datos_GT.oPAISES
Imports Fenix_Datos_GT.oTABLA_TRANSPORTE_AGENCIAS
Imports Fenix_Datos_GT.oTABLA_TRANSPORTE_CHOFER
Imports Fenix_Datos_GT.oTABLA_TRANSPORTE_CAMIONES
Imports Fenix_Datos_GT.oTABLA_TRANSPORTE_ACOPLADOS
Imports Fenix_Datos_GT.mDB


Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

    Private Sub Excel_por_proveedor()
        Dim xSaveFileDialog As New SaveFileDialog
        Dim xSW_Bien_Reporte As Boolean
        Dim xNombre_archivo As String


        ' Nothing is asked or started unless at least one supplier is checked, because the sheets
        ' and summary queries are driven only by CheckedItems.
        If lvProveedores.CheckedItems.Count = 0 Then MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        ' The flag starts True and only a failed SaveAs sets it False. Any other exception leaves
        ' the Sub before the file-opening step, so a half-built report is never opened.
        xSW_Bien_Reporte = True

        xNombre_archivo = ""

        xNombre_archivo = "TIQUES BASCULA POR PROVEEDOR"

        xSaveFileDialog.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        xSaveFileDialog.DefaultExt = "XLSX"
        xSaveFileDialog.FileName = xNombre_archivo
        xSaveFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)


        ' Any dialog result other than Cancel proceeds, and the chosen path replaces the default
        ' file name.
        If xSaveFileDialog.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then

            xNombre_archivo = xSaveFileDialog.FileName
            Me.ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim xAplicacionExcel_para_listado As Microsoft.Office.Interop.Excel.Application
            Dim xLibroExcel_para_listado As Microsoft.Office.Interop.Excel.Workbook
            Dim xHojaExcel_para_Listado As Microsoft.Office.Interop.Excel.Worksheet

            ' Excel is started before the Try so that the Finally block can always call Quit on
            ' it. The workbook variable stays Nothing if Workbooks.Add fails, which the Finally
            ' block checks.
            xAplicacionExcel_para_listado = New Microsoft.Office.Interop.Excel.Application
            Try
            xLibroExcel_para_listado = xAplicacionExcel_para_listado.Workbooks.Add

            ' Turning off alerts stops Excel from prompting, for example to confirm overwriting an
            ' existing file during SaveAs.
            xAplicacionExcel_para_listado.DisplayAlerts = False
            ' Rows 1–8 hold the heading lines written below, so every table, including the
            ' summary, starts its column-name row at row 9.
            Dim xFila_inicial_tabla As Integer = 9
            For xNum_proveedor As Integer = 0 To lvProveedores.CheckedItems.Count - 1

                ' Sheets are 1-based. The sheets a new workbook already has are reused first, and
                ' each extra sheet is added after the previous one, so sheet order follows the
                ' checked order.
                If xLibroExcel_para_listado.Worksheets.Count >= xNum_proveedor + 1 Then
                    xHojaExcel_para_Listado = xLibroExcel_para_listado.Worksheets(xNum_proveedor + 1)
                Else
                    xHojaExcel_para_Listado = xLibroExcel_para_listado.Worksheets.Add(, xLibroExcel_para_listado.Worksheets(xNum_proveedor))
                End If

                ' Sheets are named "1", "2" and so on by position in the checked list, not by
                ' supplier.
                xHojaExcel_para_Listado.Name = (xNum_proveedor + 1).ToString

                xHojaExcel_para_Listado.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
                xHojaExcel_para_Listado.Cells(2, 1) = oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT)
                ' The leading apostrophe makes Excel store the CUIT line as text rather than try
                ' to interpret it.
                xHojaExcel_para_Listado.Cells(3, 1) = "'" & "CUIT: " & oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)
                xHojaExcel_para_Listado.Cells(5, 1) = "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA (POR PROVEEDOR)"
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(5, 1), xHojaExcel_para_Listado.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                xHojaExcel_para_Listado.Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(6, 1), xHojaExcel_para_Listado.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    xHojaExcel_para_Listado.Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                End If

                ' SubItems(2) of a checked item supplies the supplier name shown here, while
                ' SubItems(1) supplies the supplier number used in the queries.
                xHojaExcel_para_Listado.Cells(8, 1) = "PROVEEDOR : " & lvProveedores.CheckedItems(xNum_proveedor).SubItems(2).Text

                Dim xDT As DataTable = New DataTable

                Using xConexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim xComm_sql As String = ""
                    ' Both date bounds are inclusive and are sent as yyyyMMdd text. Date.Parse
                    ' throws on unparsable date text, and the exception then passes through the
                    ' Finally cleanup and out of the Sub. The material code and supplier number
                    ' are bound as parameters, while REGISTRO_CUIT and the producer type 1 are
                    ' written into the text.
                    xComm_sql = SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0" & " AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & 1 & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND TIQUES_BASCULA.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND TIQUES_BASCULA.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"

                    Using xComm As New SqlClient.SqlDataAdapter(xComm_sql, xConexion)
                        xComm.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)
                        xComm.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", lvProveedores.CheckedItems(xNum_proveedor).SubItems(1).Text)
                        xComm.Fill(xDT)
                    End Using
                End Using
                ' The column-name row gets top and bottom borders across exactly as many columns
                ' as the query returned.
                With xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, xDT.Columns.Count))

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

                For i2 As Integer = 0 To xDT.Columns.Count - 1
                    xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, i2 + 1) = xDT.Columns(i2).ColumnName
                Next

                ' Data rows go one cell at a time into the rows below the column-name row. With 3
                ' rows they fill rows 10–12 and leave row 13 for the totals.
                For j = 0 To xDT.Rows.Count - 1
                    For J2 As Integer = 0 To xDT.Columns.Count - 1
                        xHojaExcel_para_Listado.Cells((xFila_inicial_tabla + 1) + j, J2 + 1) = xDT.Rows(j)(J2)
                    Next
                Next

                ' The total cell sits one row below the last data row, in the column of
                ' PESO_NETO2. With 3 rows the formula in row 13 is R[-3]C:R[-1]C, meaning rows
                ' 10–12. With no rows, Math.Max keeps the range at R[-1]C, the column-name cell,
                ' so the formula still refers to a real cell. Both column names must exist in the
                ' query result or Columns() returns Nothing and the Ordinal lookup throws.
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("PESO_NETO2").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(xDT.Rows.Count, 1) & "]C:R[-1]C)"
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("PESO_NETO2").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("IMPORTE_TOTAL").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & Math.Max(xDT.Rows.Count, 1) & "]C:R[-1]C)"
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("IMPORTE_TOTAL").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xDT.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

                ' The bottom border goes under the last data row, or under the column-name row
                ' when the table is empty, which sets the data apart from the totals row.
                With xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count, 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count, xDT.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' AutoFit covers only the table rows, from the column-name row through the totals
                ' row, so the long heading texts in rows 1–8 do not widen the columns.
                xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT.Rows.Count + 1, xHojaExcel_para_Listado.Columns.Count)).Columns.AutoFit()
            Next

            ' The summary sheet is always added after the last sheet, so it comes after every
            ' supplier sheet and after any unused default sheets.
            xHojaExcel_para_Listado = xLibroExcel_para_listado.Worksheets.Add(, xLibroExcel_para_listado.Worksheets(xLibroExcel_para_listado.Worksheets.Count))

            xHojaExcel_para_Listado.Name = "RESUMEN"

            ' Each Fill below appends to this same DataTable, so it collects the grouped rows of
            ' every checked supplier in checked order. A supplier appears more than once if it has
            ' several NOMBRE_PROVEEDOR values, because the query groups by number and name.
            Dim xDT_resumen As DataTable = New DataTable

            For xnum_proveedor = 0 To lvProveedores.CheckedItems.Count - 1

                ' SQL_TIQUES_BASCULA() is wrapped as a derived table named TIQUES_BASCULA. The
                ' outer query sums weight and amount per supplier number and name, keeping only
                ' producer type 1.
                Dim xComm_sql As String = "SELECT NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & 1 & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR GROUP BY NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR "

                ' This adapter gets the connection string directly and opens and closes its own
                ' connection around Fill.
                Using xComm As New SqlClient.SqlDataAdapter(xComm_sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    xComm.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", lvProveedores.CheckedItems(xnum_proveedor).SubItems(1).Text)
                    xComm.Fill(xDT_resumen)
                End Using
            Next

            ' The summary sheet has no heading lines in rows 1–8, but its table still starts at
            ' the shared row 9.
            With xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, xDT_resumen.Columns.Count))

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

            For i2 As Integer = 0 To xDT_resumen.Columns.Count - 1
                xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, i2 + 1) = xDT_resumen.Columns(i2).ColumnName
            Next

            For j = 0 To xDT_resumen.Rows.Count - 1
                For J2 As Integer = 0 To xDT_resumen.Columns.Count - 1
                    xHojaExcel_para_Listado.Cells((xFila_inicial_tabla + 1) + j, J2 + 1) = xDT_resumen.Rows(j)(J2)
                Next
            Next


            ' These totals work like the per-supplier ones. With 4 supplier rows in rows 10–13,
            ' row 14 holds SUM(R[-4]C:R[-1]C).
            xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("PESO_NETO2").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("PESO_NETO2").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & xDT_resumen.Rows.Count & "]C:R[-1]C)"
            xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("PESO_NETO2").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("PESO_NETO2").Ordinal + 1)).NumberFormat = "###,###,##0.00"
            xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("IMPORTE_TOTAL").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("IMPORTE_TOTAL").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & xDT_resumen.Rows.Count & "]C:R[-1]C)"
            xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("IMPORTE_TOTAL").Ordinal + 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xDT_resumen.Columns("IMPORTE_TOTAL").Ordinal + 1)).NumberFormat = "###,###,##0.00"

            With xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count, 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count, xDT_resumen.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            ' As on the supplier sheets, only the table rows drive the column widths.
            xHojaExcel_para_Listado.Range(xHojaExcel_para_Listado.Cells(xFila_inicial_tabla, 1), xHojaExcel_para_Listado.Cells(xFila_inicial_tabla + xDT_resumen.Rows.Count + 1, xHojaExcel_para_Listado.Columns.Count)).Columns.AutoFit()

            ' The cursor is reset before saving so that it is not a wait cursor while a save error
            ' message is shown.
            Me.Cursor = Cursors.Default

            ' Only the save has its own handler. A failure here is reported and clears the flag so
            ' that the file is not opened, and the outer Finally still closes Excel.
            Try
                xLibroExcel_para_listado.SaveAs(xNombre_archivo)
                xSW_Bien_Reporte = True
            Catch ex As Exception
                xSW_Bien_Reporte = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' The workbook is closed and Excel quit whether or not the build and save worked.
            If xLibroExcel_para_listado IsNot Nothing Then xLibroExcel_para_listado.Close()
            ' Quit runs whether the build and save worked or not. Dropping the reference
            ' afterwards lets the Excel process be released.
            xAplicacionExcel_para_listado.Quit()
            xAplicacionExcel_para_listado = Nothing
            Me.Cursor = Cursors.Default
            Me.ProcesandoToolStripStatusLabel.Text = ""
            End Try

            ' The saved file is opened with the program associated with its extension, only after
            ' a successful save.
            If xSW_Bien_Reporte Then System.Diagnostics.Process.Start(xNombre_archivo)

            ' The status label is cleared here again, which repeats the clearing done in the
            ' Finally block.
            Me.ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub

End Class
