' Exports the sales for the selected IVA rate type to an Excel workbook, with one worksheet per
' item code. A first query against SQL_VISTA() collects the distinct codes. For each code the
' method reuses or appends a sheet and writes a company header, then column titles, then detail
' rows, then SUM totals. dtEncabezadoXLSX drives every column: "campo" names the source field, and
' "leyenda", "formato", "alineado" and "totaliza" set its title, number format, alignment and
' total. Excel is started through COM and the workbook is saved to the path chosen in SaveDlg.
' Finally then closes it and quits Excel, and the file is opened only when the save succeeded.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form


    ''################################################################################################
    ''EXCEL PRIMERA LINEAS CON TOTALES POR TIPO DE IVA
    ''################################################################################################
    Private Sub ExcelPorIVA()

        ' The rate type is read later from SelectedItems(0).SubItems(1), so running without a
        ' selection would fail there instead of showing this message.
        If lvTipoPorcentajeIVA.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccion una grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM", "", Nothing)
            lvTipoPorcentajeIVA.Focus()
            Return
        End If

        ' Only a failed SaveAs turns this False, and it decides whether the saved file is opened
        ' at the end.
        Dim Resultado As Boolean = True
        '#####################################################################################
        Dim NombreArchivo As String = ""
        Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet
        Dim Clase As Type             'Creamos una variable que va a ser un elemento que almaceena el tipo de objeto.
        Dim Libro As Microsoft.Office.Interop.Excel.Workbook  'Creamos una variable que va a guardar el libro de Excel
        Dim objetoEx As Microsoft.Office.Interop.Excel.Application  'Creamos una variable que va a guardar una nueva instancia de la clase Excel
        '#####################################################################################
        NombreArchivo = "VENTAS POR ITEMS DE VENTA"
        '#####################################################################################
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = NombreArchivo
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel goes ahead, and the chosen path replaces the default name.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            NombreArchivo = SaveDlg.FileName
            '#####################################################################################
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            '#####################################################################################
            Clase = Runtime.InteropServices.Marshal.GetTypeFromCLSID(New Guid("00024500-0000-0000-C000-000000000046"))
            objetoEx = Activator.CreateInstance(Clase)
            ' The Try starts after the COM object exists, so Finally only covers the workbook and
            ' sheet work, not the creation.
            Try
            Libro = objetoEx.Workbooks.Add 'agregamos nuevo libro de trabajo
            ' With alerts off, SaveAs over an existing file does not stop to ask for confirmation.
            objetoEx.DisplayAlerts = False  'colocamos como falso la muestra de alertas de excel
            '#####################################################################################

            Dim dtCAB1 As New DataTable

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cn.Open()
                Dim CMD As String


                ' GROUP BY gives one row per code, and ORDER BY CODIGO sets the sheet order, so
                ' sheet "1" holds the lowest code.
                CMD = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" _
                    & SQL_VISTA() _
                    & ") AS SQL_REGISTROS WHERE TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA" _
                    & " GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA ORDER BY CODIGO"

                Using da As New SqlClient.SqlDataAdapter(CMD, cn)
                    ' The value bound is the text of the selected item's second column, the same
                    ' one that is printed in row 6.
                    da.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", lvTipoPorcentajeIVA.SelectedItems(0).SubItems(1).Text)
                    da.Fill((dtCAB1))
                End Using
            End Using

            ' With no matching codes the loop never runs, and the workbook is saved with only the
            ' sheets Excel created for it.
            For indexCAB1 As Integer = 0 To dtCAB1.Rows.Count - 1
                Dim row As DataRow = dtCAB1.Rows(indexCAB1)

                ' Sheets the new workbook already has are reused first; after that each new sheet
                ' is added after Worksheets(indexCAB1), the sheet filled on the previous pass. For
                ' example, with one default sheet, code 0 uses sheet 1 and code 1 is added after
                ' sheet 1.
                If Libro.Worksheets.Count >= indexCAB1 + 1 Then
                    Hoja = Libro.Worksheets(indexCAB1 + 1)
                Else
                    Hoja = Libro.Worksheets.Add(System.Reflection.Missing.Value, Libro.Worksheets(indexCAB1), System.Reflection.Missing.Value, System.Reflection.Missing.Value)
                End If

                ' Sheets are named by position (1, 2, 3…), not by code; the code appears only in
                ' row 7.
                Hoja.Name = (indexCAB1 + 1).ToString


                ' Rows 1–3 repeat the company data for mDB.REGISTRO_CUIT on every sheet.
                Hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                Hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                ' The leading apostrophe makes Excel keep the CUIT as text instead of reading it
                ' as a number.
                Hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                Hoja.Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                Hoja.Range(Hoja.Cells(5, 1), Hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                Hoja.Cells(6, 1) = "TIPO ALICUOTA IVA: " & lvTipoPorcentajeIVA.SelectedItems(0).SubItems(1).Text & " - " & lvTipoPorcentajeIVA.SelectedItems(0).SubItems(2).Text
                Hoja.Cells(7, 1) = "CODIGO: " & row("CODIGO").ToString & " - " & row("DESCRIPCION_ITEM_VENTA").ToString
                Hoja.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

                ' Row 9 is written only when a filter title is showing; otherwise it stays blank
                ' and row 10 is still used for titles.
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    Hoja.Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
                End If

                ' Row 10 holds the column titles, detail rows start at 11, and the total row comes
                ' right after the last detail row.
                Dim FilaAux1 As Integer = 10

                'TITULOS DE COLUMNA
                For ai As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    Hoja.Cells(FilaAux1, ai + 1) = dtEncabezadoXLSX.Rows(ai)("leyenda")
                Next

                ' The range is one row high and one column wide per header row, so the borders
                ' span exactly the titled columns.
                With Hoja.Range(Hoja.Cells(FilaAux1, 1), Hoja.Cells(FilaAux1, dtEncabezadoXLSX.Rows.Count))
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

                Dim dtDET1 As New DataTable

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    Dim CMD As String


                    ' A second query runs for each code and returns every column, so any "campo"
                    ' in dtEncabezadoXLSX can be read; there is no ORDER BY, so the row order is
                    ' whatever the server returns.
                    CMD = "SELECT * FROM (" _
                        & SQL_VISTA() _
                        & ") AS SQL_REGISTROS WHERE TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA" _
                        & " AND CODIGO = @CODIGO"


                    Using da As New SqlClient.SqlDataAdapter(CMD, cn)
                        da.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", lvTipoPorcentajeIVA.SelectedItems(0).SubItems(1).Text)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", row("CODIGO").ToString)
                        da.Fill((dtDET1))
                    End Using
                End Using

                '#####################################################################################
                For indexDET1 As Integer = 0 To dtDET1.Rows.Count - 1
                    For index As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' Each cell takes the value of the column named in "campo"; a name the
                        ' view does not return throws here.
                        Hoja.Cells(FilaAux1 + 1 + indexDET1, index + 1) = dtDET1.Rows(indexDET1)(dtEncabezadoXLSX.Rows(index)("campo").ToString)
                    Next
                Next


                '#####################################################################################
                'totales
                For ai As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If CBool(dtEncabezadoXLSX.Rows(ai)("totaliza")) = True Then
                        ' The R1C1 formula is relative to the total row. For example, with 5
                        ' detail rows the total sits in row 16 and =SUM(R[-5]C:R[-1]C) adds rows
                        ' 11–15.
                        Hoja.Range(Hoja.Cells(FilaAux1 + dtDET1.Rows.Count + 1, ai + 1), Hoja.Cells(FilaAux1 + dtDET1.Rows.Count + 1, ai + 1)).FormulaR1C1 = "=SUM(R[-" & dtDET1.Rows.Count & "]C:R[-1]C)"
                        ' The total takes the same number format as its column, so both show the
                        ' same way.
                        Hoja.Range(Hoja.Cells(FilaAux1 + dtDET1.Rows.Count + 1, ai + 1), Hoja.Cells(FilaAux1 + dtDET1.Rows.Count + 1, ai + 1)).NumberFormat = dtEncabezadoXLSX.Rows(ai)("formato").ToString
                    End If
                Next
                '#####################################################################################
                'formato columnas 
                For ai As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(ai)("formato").ToString <> "" Then
                        ' The format covers only the detail rows (11 to 10+n); titles are not
                        ' formatted, and totals were formatted above.
                        Hoja.Range(Hoja.Cells(FilaAux1 + 1, ai + 1), Hoja.Cells(FilaAux1 + dtDET1.Rows.Count, ai + 1)).NumberFormat = dtEncabezadoXLSX.Rows(ai)("formato").ToString
                    End If
                Next
                '#####################################################################################
                'alineado columnas 
                For ai As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(ai)("alineado").ToString = "DERECHA" Then
                        ' Right alignment starts at the title row so each heading lines up over
                        ' its numbers; the total row is outside this range.
                        Hoja.Range(Hoja.Cells(FilaAux1, ai + 1), Hoja.Cells(FilaAux1 + dtDET1.Rows.Count, ai + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    End If
                Next
                '#####################################################################################
                'final listado
                With Hoja.Range(Hoja.Cells(FilaAux1 + dtDET1.Rows.Count, 1), Hoja.Cells(FilaAux1 + dtDET1.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                    ' This is the bottom border of the last detail row, which separates the
                    ' details from the total row below.
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With
                '#####################################################################################
                'autofit
                Hoja.Range(Hoja.Cells(FilaAux1, 1), Hoja.Cells(FilaAux1 + dtDET1.Rows.Count + 1, Hoja.Columns.Count)).Columns.AutoFit()


            Next


            ' The cursor is reset before saving so the error box, if shown, does not appear with a
            ' wait cursor; Finally resets it again.
            Me.Cursor = Cursors.Default
            '#####################################################################################
            Try 'guardamos libro de Excel
                Libro.SaveAs(NombreArchivo)
                Resultado = True
            Catch ex As Exception
                Resultado = False
                ' After the message the save counts as failed, but Finally still closes the
                ' workbook and quits Excel.
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
            ' Close and Quit run whether or not the save worked, so Excel is not left open after a
            ' failed save or an error while the sheets are built.
            Me.Cursor = Cursors.Default
            ' Libro is still Nothing if Workbooks.Add threw, so Close is skipped in that case.
            If Libro IsNot Nothing Then Libro.Close()
            objetoEx.Quit()
            objetoEx = Nothing
            End Try
            If Resultado = True Then
                ' Process.Start on a file path opens it with the application associated with
                ' .XLSX.
                Process.Start(NombreArchivo)
            End If
            ' The status label is cleared only when the method ends normally; an exception thrown
            ' while the sheets are built leaves the method before this line.
            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub


    '#####################################################################################
End Class
