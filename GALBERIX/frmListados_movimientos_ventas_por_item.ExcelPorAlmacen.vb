' Exports the sales movements of the warehouse selected in lvAlmacenes to a new Excel workbook,
' with one worksheet per item code. A first query over SQL_VISTA() lists the distinct codes for
' that warehouse. Each code then gets its own query, and its rows go onto a sheet under a company
' header and a column layout read from dtEncabezadoXLSX (columns leyenda, campo, totaliza,
' formato, alineado). The workbook is saved to the path picked in SaveDlg, Excel is always closed,
' and the file is opened only after a successful save.
Imports System.Data.SqlClient
Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    Private Sub ExcelPorAlmacen()

        ' The warehouse number and name are read from SubItems(1) and SubItems(2) of the first
        ' selected item, so nothing can run without a selection.
        If lvAlmacenes.SelectedItems.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(
                "Seleccion una grupo.",
                "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM",
                "",
                Nothing
                )
            lvAlmacenes.Focus()
            Exit Sub
        End If

        Dim blnExport As Boolean = True

        Dim nameFile As String = ""
        nameFile = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = nameFile
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

        ' Any dialog result other than Cancel counts as confirmation, and the chosen path replaces
        ' the default file name.
        If SaveDlg.ShowDialog() <> DialogResult.Cancel Then

            nameFile = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim xlsApp As New Microsoft.Office.Interop.Excel.Application
            Dim wbk As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim wks As Microsoft.Office.Interop.Excel.Worksheet

            Dim x As Integer
            Dim y As Integer

            ' This Try has no Catch, so a failure while building the sheets still reaches Finally
            ' and quits Excel, but it then leaves the method without opening the file or clearing
            ' the status label.
            Try
            wbk = xlsApp.Workbooks.Add

            ' Turning alerts off stops Excel from showing prompts, such as an overwrite
            ' confirmation, during SaveAs.
            xlsApp.DisplayAlerts = False

            Dim dtAlmacenes As New DataTable
            Using cnn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)

                cnn.Open()

                ' Grouping yields one row per distinct code, description and unit, ordered by
                ' code, and each such row becomes one worksheet.
                Dim sSQL As String = "" & _
                    "SELECT CODIGO, " & _
                    "DESCRIPCION_ITEM_VENTA, " & _
                    "UNIDAD_MEDIDA " & _
                    "FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN " & _
                    "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA " & _
                    "ORDER BY CODIGO"

                Using da As New SqlDataAdapter(sSQL, cnn)
                    ' CInt throws if SubItems(1) does not hold an integer, and that exception
                    ' escapes through the outer Finally.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", CInt(lvAlmacenes.SelectedItems(0).SubItems(1).Text))
                    da.Fill(dtAlmacenes)
                End Using

            End Using

            Dim i As Integer = 0
            ' i is the zero-based sheet counter, while Excel's worksheet indexes start at 1.
            For Each oDR_ALMACEN As DataRow In dtAlmacenes.Rows

                ' The sheets that a new workbook already contains are reused first. After that,
                ' each new sheet is added after sheet i, the one filled on the previous pass,
                ' which keeps the sheets in code order.
                If wbk.Worksheets.Count >= (i + 1) Then
                    wks = wbk.Worksheets(i + 1)
                Else
                    wks = wbk.Worksheets.Add(, wbk.Worksheets(i))
                End If

                With wks
                    ' Sheets are named "1", "2", … in the order of the codes.
                    .Name = (i + 1).ToString

                    .Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & _
                        Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
                    ' The leading apostrophe makes Excel store the cell as literal text.
                    .Cells(3, 1) = "'" & "CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    .Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = "Nº DE ALMACEN: " & lvAlmacenes.SelectedItems(0).SubItems(1).Text & " - " & lvAlmacenes.SelectedItems(0).SubItems(2).Text
                    .Cells(7, 1) = "CODIGO: " & oDR_ALMACEN("CODIGO").ToString & " - " & oDR_ALMACEN("DESCRIPCION_ITEM_VENTA").ToString

                    .Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then .Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text

                    ' Row 10 holds the column headings, one per row of dtEncabezadoXLSX, in that
                    ' table's order.
                    y = 10
                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        .Cells(y, x + 1) = dtEncabezadoXLSX.Rows(x).Item("leyenda")
                    Next

                    With .Range(.Cells(y, 1), .Cells(y, dtEncabezadoXLSX.Rows.Count))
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

                    Dim dtMovimientos As New DataTable
                    ' Fill opens and closes the connection itself, which is why there is no
                    ' explicit Open here.
                    Using cnn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
                        Dim sSQL As String = "" & _
                            "SELECT * " & _
                            "FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN " & _
                            "AND CODIGO = @CODIGO"
                        Using da As New SqlDataAdapter(sSQL, cnn)
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", CInt(lvAlmacenes.SelectedItems(0).SubItems(1).Text))
                            da.SelectCommand.Parameters.AddWithValue("@CODIGO", oDR_ALMACEN("CODIGO").ToString)
                            da.Fill(dtMovimientos)
                        End Using
                    End Using
                    For xx = 0 To dtMovimientos.Rows.Count - 1
                        For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' The value for each column comes from the movement field named in the
                            ' layout's campo column. With y = 10, movement 0 lands on row 11.
                            .Cells(y + 1 + xx, x + 1) = dtMovimientos.Rows(xx).Item(dtEncabezadoXLSX.Rows(x).Item("campo").ToString)
                        Next
                    Next

                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(x).Item("totaliza") Then
                            ' The total goes on the row just below the data and sums upward with a
                            ' relative formula. For example, with 3 movements and y = 10 the total
                            ' sits on row 14 and =SUM(R[-3]C:R[-1]C) covers rows 11 to 13.
                            .Range(.Cells(y + dtMovimientos.Rows.Count + 1, x + 1), .Cells(y + dtMovimientos.Rows.Count + 1, x + 1)).FormulaR1C1 = "=SUM(R[-" & dtMovimientos.Rows.Count & "]C:R[-1]C)"
                            .Range(.Cells(y + dtMovimientos.Rows.Count + 1, x + 1), .Cells(y + dtMovimientos.Rows.Count + 1, x + 1)).NumberFormat = dtEncabezadoXLSX.Rows(x).Item("formato").ToString
                        End If
                    Next

                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(x).Item("formato").ToString <> "" Then
                            ' The number format is applied only to the data rows. Total cells get
                            ' their own format above.
                            .Range(.Cells(y + 1, x + 1), .Cells(y + dtMovimientos.Rows.Count, x + 1)).NumberFormat = dtEncabezadoXLSX.Rows(x).Item("formato").ToString
                        End If
                    Next

                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(x).Item("alineado").ToString = "DERECHA" Then
                            ' Right alignment also covers the heading row y, so each heading lines
                            ' up with its figures.
                            .Range(.Cells(y, x + 1), .Cells(y + dtMovimientos.Rows.Count, x + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                        End If
                    Next

                    ' The bottom border goes under the last data row. When there are no movements,
                    ' this is the heading row itself.
                    With .Range(.Cells(y + dtMovimientos.Rows.Count, 1), .Cells(y + dtMovimientos.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' AutoFit spans every worksheet column but only the heading, data and total
                    ' rows, so the company header lines do not widen column 1.
                    .Range(.Cells(y, 1), .Cells(y + dtMovimientos.Rows.Count + 1, wks.Columns.Count)).Columns.AutoFit()

                End With

                i += 1

            Next

            Me.Cursor = Cursors.Default
            Try
                ' SaveAs writes to the path chosen in the dialog. If it fails, the error message
                ' is shown and blnExport stays False, so the file is not opened.
                wbk.SaveAs(nameFile)
                blnExport = True
            Catch ex As Exception
                blnExport = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
            ' Excel is closed and quit whether or not the save succeeded, or when building the
            ' sheets fails. The file is opened only after a successful save.
            Me.Cursor = Cursors.Default
            ' wbk stays Nothing if Workbooks.Add failed, and the check keeps Close from being
            ' called on it.
            If wbk IsNot Nothing Then wbk.Close()
            xlsApp.Quit()
            xlsApp = Nothing
            End Try
            If blnExport Then
                ' Process.Start hands the saved path to the shell, which opens it with the program
                ' associated with .xlsx files.
                System.Diagnostics.Process.Start(nameFile)
            End If
            ProcesandoToolStripStatusLabel.Text = ""

        End If


    End Sub

End Class
