' Exports the sales of the point of sale selected in lvPuntos_de_venta to an Excel workbook, with
' one worksheet for each distinct item code. A first query over SQL_VISTA groups the rows by code
' to decide the sheets. A second query per code then fetches that code's detail rows. Columns,
' headings, totals, number formats and alignment all come from dtEncabezadoXLSX through its
' "campo", "leyenda", "totaliza", "formato" and "alineado" fields. The workbook is saved to the
' path picked in SaveDlg, Excel is closed in Finally, and the file is opened only when the save
' succeeded.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    Private Sub ExcelPorPuntoVenta()
        Dim GrabaOk As Boolean

        Dim xls As Microsoft.Office.Interop.Excel.Application
        Dim Libro As Microsoft.Office.Interop.Excel.Workbook
        Dim Hoja As Microsoft.Office.Interop.Excel.Worksheet


        ' The point-of-sale number used by both queries and the sheet title is read from
        ' SubItems(1) of the first selected item, so a selection is required.
        If lvPuntos_de_venta.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccion una grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM", "", Nothing)
            lvPuntos_de_venta.Focus()
            Exit Sub
        End If

        GrabaOk = True

        Dim DialogResult As DialogResult
        Dim nom_arch As String = ""


        nom_arch = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nom_arch
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        DialogResult = SaveDlg.ShowDialog
        ' Cancelling returns before Excel is launched, so there is nothing to release.
        If DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        nom_arch = SaveDlg.FileName

        ProcesandoToolStripStatusLabel.Text = "Procesando..."
        Me.Cursor = Cursors.WaitCursor

        'LANZO EXCEL
        xls = New Microsoft.Office.Interop.Excel.Application
        ' The Finally block closes the workbook and quits Excel even if a query or a cell write
        ' throws partway through the loop.
        Try

        'AGREGO UN LIBRO
        Libro = xls.Workbooks.Add
        ' With alerts off, SaveAs overwrites an existing file and Close discards unsaved changes
        ' without prompting.
        xls.DisplayAlerts = False

        Dim dt_grupos As New DataTable
        Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConn.Open()

            Dim ls_sql As String
            ' Each grouped row is one distinct code/description/unit for this point of sale,
            ' ordered by code, and becomes one worksheet.
            ls_sql = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS " & _
                " WHERE NUMERO1 = @NUMERO1" & _
                " GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA ORDER BY CODIGO"
            Using oAdapt As New SqlDataAdapter(ls_sql, oConn)
                oAdapt.SelectCommand.Parameters.AddWithValue("@NUMERO1", lvPuntos_de_venta.SelectedItems(0).SubItems(1).Text)
                oAdapt.Fill(dt_grupos)
            End Using

        End Using

        For ii As Integer = 0 To dt_grupos.Rows.Count - 1

            Dim oRow_grupos As DataRow = dt_grupos.Rows(ii)

            ' Sheets that already exist in the new workbook are reused by their 1-based index, and
            ' only then are new ones added. For example, with 3 sheets and ii = 3, Add(,
            ' Worksheets(3)) places the fourth sheet after the third.
            If Libro.Worksheets.Count >= (ii + 1) Then
                Hoja = Libro.Worksheets(ii + 1)
            Else
                Hoja = Libro.Worksheets.Add(, Libro.Worksheets(ii))
            End If
            With Hoja
                ' Sheets are named by position ("1", "2", ...), not by item code; the code is
                ' written in row 7.
                .Name = (ii + 1).ToString
            End With

            'Lineas encabezado
            Hoja.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            Hoja.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
            ' The leading apostrophe makes Excel store the CUIT as text instead of converting it.
            Hoja.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
            Hoja.Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
            Hoja.Range(Hoja.Cells(5, 1), Hoja.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

            Hoja.Cells(6, 1) = "PUNTO DE VENTA: " & lvPuntos_de_venta.SelectedItems(0).SubItems(1).Text
            Hoja.Cells(7, 1) = "CODIGO: " & oRow_grupos("CODIGO").ToString & " - " & oRow_grupos("DESCRIPCION_ITEM_VENTA").ToString
            Hoja.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

            If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                Hoja.Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
            End If

            ' Row 10 holds the column headings, data starts at row 11, and the total row is xx +
            ' row count + 1.
            Dim xx As Integer = 10

            'Encabezado del detalle XLSX
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                Hoja.Cells(xx, i + 1) = dtEncabezadoXLSX.Rows(i).Item("leyenda")
            Next

            With Hoja.Range(Hoja.Cells(xx, 1), Hoja.Cells(xx, dtEncabezadoXLSX.Rows.Count))
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                Dim borde_Top As Microsoft.Office.Interop.Excel.Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
                borde_Top.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                borde_Top.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                Dim borde_Bottom As Microsoft.Office.Interop.Excel.Border = .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                borde_Bottom.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                borde_Bottom.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
            End With

            'GRILLA
            Dim dtRegistros As New DataTable

            Using oConn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                Dim ls_sql As String

                ls_sql = "SELECT * FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS " & _
                    " WHERE NUMERO1 = @NUMERO1 AND CODIGO = @CODIGO"


                Using oAdapt As New SqlDataAdapter(ls_sql, oConn)
                    oAdapt.SelectCommand.Parameters.AddWithValue("@NUMERO1", lvPuntos_de_venta.SelectedItems(0).SubItems(1).Text)
                    oAdapt.SelectCommand.Parameters.AddWithValue("@CODIGO", oRow_grupos("CODIGO").ToString)
                    oAdapt.Fill(dtRegistros)
                End Using

            End Using

            'Listo todo

            For i As Integer = 0 To dtRegistros.Rows.Count - 1
                For j As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Column j takes the dtRegistros field named by header row j's "campo", so
                    ' header order defines column order.
                    Hoja.Cells(xx + 1 + i, j + 1) = dtRegistros.Rows(i).Item(dtEncabezadoXLSX.Rows(j).Item("campo").ToString)
                Next
            Next

            'Para totalizar Columnas
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If CType(dtEncabezadoXLSX.Rows(i).Item("totaliza"), Boolean) Then
                    ' With 4 data rows (rows 11–14), the total goes in row 15 as R[-4]C:R[-1]C,
                    ' summing rows 11–14 of the same column. It uses the column's own "formato".
                    Hoja.Range(Hoja.Cells(xx + dtRegistros.Rows.Count + 1, i + 1), Hoja.Cells(xx + dtRegistros.Rows.Count + 1, i + 1)).FormulaR1C1 = "=SUM(R[-" & dtRegistros.Rows.Count & "]C:R[-1]C)"
                    Hoja.Range(Hoja.Cells(xx + dtRegistros.Rows.Count + 1, i + 1), Hoja.Cells(xx + dtRegistros.Rows.Count + 1, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next

            ' Le aplico el formato de Fecha, Numeros o lo que sea
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("formato").ToString <> "" Then
                    ' Formatting covers only the data rows, leaving the header row and total row
                    ' as they are.
                    Hoja.Range(Hoja.Cells(xx + 1, i + 1), Hoja.Cells(xx + dtRegistros.Rows.Count, i + 1)).NumberFormat = dtEncabezadoXLSX.Rows(i).Item("formato").ToString
                End If
            Next

            ' Le aplico al formato Columna Alineado Derecha
            For i As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                If dtEncabezadoXLSX.Rows(i).Item("alineado").ToString = "DERECHA" Then
                    ' Right alignment spans the header row through the last data row, but not the
                    ' total row.
                    Hoja.Range(Hoja.Cells(xx, i + 1), Hoja.Cells(xx + dtRegistros.Rows.Count, i + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                End If
            Next

            Dim borde As Microsoft.Office.Interop.Excel.Border
            ' The bottom border under the last data row separates the detail from the totals. With
            ' no rows, it falls under the header row instead.
            borde = Hoja.Range(Hoja.Cells(xx + dtRegistros.Rows.Count, 1), Hoja.Cells(xx + dtRegistros.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            borde.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            borde.ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic

            'autoajusto el ancho de las columnas
            Hoja.Range(Hoja.Cells(xx, 1), Hoja.Cells(xx + dtRegistros.Rows.Count + 1, Hoja.Columns.Count)).Columns.AutoFit()
        Next

        Me.Cursor = Cursors.Default

        Try
            ' A failed save shows the error and clears GrabaOk, so the file is not opened. The
            ' outer Finally still closes Excel.
            Libro.SaveAs(nom_arch)

            GrabaOk = True

        Catch ex As Exception
            GrabaOk = False
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        Finally
        ' Libro is closed before Quit so the Excel process does not keep the workbook open.
        If Libro IsNot Nothing Then Libro.Close()
        xls.Quit()
        xls = Nothing
        End Try

        If GrabaOk Then
            ' Opens the saved file with whatever application the system associates with .XLSX.
            Process.Start(nom_arch)
        End If

        ProcesandoToolStripStatusLabel.Text = ""

    End Sub

End Class
