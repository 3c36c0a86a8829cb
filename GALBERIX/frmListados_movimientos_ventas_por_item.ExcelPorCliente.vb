' Exports the sales of the client selected in lvClientes to an Excel workbook, with one worksheet
' per sale item. A first query on SQL_VISTA() lists the client's distinct items, and a second
' query per item fetches that item's detail rows. The header table dtEncabezadoXLSX drives each
' sheet's column titles, source fields, totals, number formats and alignment. Excel runs through
' COM interop; if building fails it is closed and the error is rethrown, and a saved workbook is
' opened afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Excel = Microsoft.Office.Interop.Excel


Imports Fenix_Datos_GT.mDB
Imports Fenix_Encripta_Lib
Imports Fenix_Generador_Listados.oGenerar_Listados_Tipos

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    Private Sub ExcelPorCliente()
        Dim valida As Boolean = True

        ' Every later lookup reads SelectedItems(0).SubItems(1) as the client number, so the
        ' export stops here unless exactly one row is available.
        If lvClientes.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccion una grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM", "", Me)
            lvClientes.Focus()
            Exit Sub
        End If

        Dim RutaArchivo As String = ""

        RutaArchivo = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = "" & RutaArchivo & ""

        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel goes ahead, and SaveDlg.FileName then holds the full chosen
        ' path.
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            RutaArchivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' Excel and the workbook are created before the Try so the Catch can close and quit
            ' them if anything fails while the sheets are built.
            Dim app As New Microsoft.Office.Interop.Excel.Application
            ' Creo el libro
            Dim libro As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add()
            Try

            Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

            ' With alerts off, Excel shows no prompts, so SaveAs overwrites an existing file
            ' without asking.
            app.DisplayAlerts = False

            Dim dt As New DataTable
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                cn.Open()

                ' GROUP BY gives one row per item for this client, ordered by CODIGO, and each row
                ' becomes one worksheet in that order.
                Dim SqlSt As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA ORDER BY CODIGO"

                Using da As New SqlClient.SqlDataAdapter(SqlSt, cn)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", lvClientes.SelectedItems(0).SubItems(1).Text)
                    da.Fill(dt)
                End Using

            End Using

            ' Sheets the new workbook already has are reused in order and further ones are
            ' appended after the previous sheet. For example, with one default sheet, item 0 uses
            ' Worksheets(1) and item 1 adds a sheet after Worksheets(1). Default sheets beyond the
            ' item count are left unchanged.
            For hoja_cod As Integer = 0 To dt.Rows.Count - 1
                Dim dr As DataRow = dt.Rows(hoja_cod)

                If libro.Worksheets.Count >= (hoja_cod + 1) Then
                    hoja = libro.Worksheets(hoja_cod + 1)
                Else
                    hoja = libro.Worksheets.Add(After:=libro.Worksheets(hoja_cod))
                End If

                With hoja
                    ' Sheets are named by their 1-based position ("1", "2", ...), not by item
                    ' code.
                    .Name = (hoja_cod + 1).ToString

                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                    ' The leading apostrophe makes Excel store the cell as literal text.
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                    .Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = lvClientes.SelectedItems(0).SubItems(1).Text & " - " & lvClientes.SelectedItems(0).SubItems(1).Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(7, 1) = "CODIGO: " & dr("CODIGO").ToString & " - " & dr("DESCRIPCION_ITEM_VENTA").ToString

                    .Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
                    End If

                    ' Column titles always sit on row 10, so row 9 stays blank when no filter
                    ' title is shown.
                    Dim y_Counter = 10

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        .Cells(y_Counter, y + 1) = dtEncabezadoXLSX.Rows(y).Item("leyenda")
                    Next

                    With .Range(.Cells(y_Counter, 1), .Cells(y_Counter, dtEncabezadoXLSX.Rows.Count))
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

                    Dim dt_tabla As New DataTable

                    ' The adapter is given only the connection string, so it opens and closes its
                    ' own connection for each item.
                    Dim SqlSt2 As String = "SELECT * FROM (" & SQL_VISTA() & ") AS VISTA WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE AND CODIGO = @CODIGO"

                    Using da As New SqlClient.SqlDataAdapter(SqlSt2, CADENA_CONEXION_SQLSERVER)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", lvClientes.SelectedItems(0).SubItems(1).Text)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", dr("CODIGO").ToString)
                        da.Fill(dt_tabla)
                    End Using

                    For y = 0 To dt_tabla.Rows.Count - 1
                        For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' Each header row's "campo" must name a column of the SELECT * result,
                            ' or Item throws and the Catch below closes Excel.
                            .Cells(y_Counter + 1 + y, x + 1) = dt_tabla.Rows(y).Item(dtEncabezadoXLSX.Rows(x).Item("campo").ToString)
                        Next
                    Next

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If CBool(dtEncabezadoXLSX.Rows(y).Item("totaliza")) = True Then
                            ' The total goes one row below the data, and the relative R1C1 range
                            ' sums the rows above it. For example, with 3 detail rows the data
                            ' fill rows 11 to 13, and row 14 gets =SUM(R[-3]C:R[-1]C), which
                            ' covers rows 11 to 13 of the same column.
                            .Range(.Cells(y_Counter + (dt_tabla.Rows.Count + 1), y + 1), .Cells(y_Counter + (dt_tabla.Rows.Count + 1), y + 1)).FormulaR1C1 = "=SUM(R[-" & dt_tabla.Rows.Count & "]C:R[-1]C)"
                            .Range(.Cells(y_Counter + (dt_tabla.Rows.Count + 1), y + 1), .Cells(y_Counter + (dt_tabla.Rows.Count + 1), y + 1)).NumberFormat = dtEncabezadoXLSX.Rows(y).Item("formato").ToString
                        End If
                    Next

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(y).Item("formato").ToString <> "" Then
                            ' The format applies to the data rows only; total cells got their
                            ' format in the previous loop.
                            .Range(.Cells(y_Counter + 1, y + 1), .Cells(y_Counter + dt_tabla.Rows.Count, y + 1)).NumberFormat = dtEncabezadoXLSX.Rows(y).Item("formato").ToString
                        End If
                    Next

                    For y = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(y).Item("alineado").ToString = "DERECHA" Then
                            ' Right alignment runs from the title row through the last data row
                            ' and does not reach the total row.
                            .Range(.Cells(y_Counter, y + 1), .Cells(y_Counter + dt_tabla.Rows.Count, y + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        End If
                    Next

                    ' The line under the last data row separates the data from the totals.
                    With .Range(.Cells(y_Counter + dt_tabla.Rows.Count, 1), .Cells(y_Counter + dt_tabla.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' Ajusto las columnas
                    .Range(.Cells(y_Counter, 1), .Cells(y_Counter + dt_tabla.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()

                End With
            Next
            Catch
                ' Closing without saving and quitting Excel leaves no hidden Excel process behind.
                ' Throw then rethrows the original exception to the caller.
                libro.Close(False)
                app.Quit()
                app = Nothing
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                Throw
            End Try

            Me.Cursor = Cursors.Default

            ' GRABAMOS
            Try
                ' valida records whether the file was written, and only then is it opened below.
                libro.SaveAs(RutaArchivo)
                valida = True
            Catch ex As Exception
                valida = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Cerramos Libro
            libro.Close()
            ' Cerramos Excel
            app.Quit()
            app = Nothing

            If valida = True Then
                ' Starting the file path opens it with the application Windows associates with
                ' .XLSX.
                System.Diagnostics.Process.Start(RutaArchivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

End Class
