' Exports an Excel workbook for the establishment selected in lvEstablecimientos, with one
' worksheet per sale item sold there. The user picks a file path first. A grouped query over
' SQL_VISTA() then lists the items, and a second query per item fetches that item's rows.
' dtEncabezadoXLSX drives the columns: it supplies each heading (leyenda), source field (campo),
' whether to total (totaliza), number format (formato) and alignment (alineado). The Finally block
' closes the workbook and quits Excel, and the saved file is opened only when SaveAs succeeded.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

#Region "EXCEL ESTABLECIMIENTO"
    Private Sub ExcelPorEstablecimiento()

        ' The selected item is read throughout: SubItems(1) is the establishment number used in
        ' both queries, and SubItems(2) is its name shown in the header.
        If lvEstablecimientos.SelectedItems.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccion una grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM", "", Nothing)
            lvEstablecimientos.Focus()
            Exit Sub
        End If


        ' Stays True unless SaveAs throws, and decides whether the file is opened at the end.
        Dim blnPudoCrearExcel As Boolean
        blnPudoCrearExcel = True
        Dim xlML_Exportar As String = ""

        xlML_Exportar = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = xlML_Exportar
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Cancelling the dialog skips the whole export and leaves the status label untouched.
        If SaveDlg.ShowDialog <> DialogResult.Cancel Then

            xlML_Exportar = SaveDlg.FileName


            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            ' Excel is created before the Try so that the Finally block can always quit it.
            Dim xlApp As New Excel.Application
            Dim xlWB As Excel.Workbook = Nothing
            Try
            xlWB = xlApp.Workbooks.Add
            ' Suppresses Excel prompts, such as the confirmation when SaveAs replaces an existing
            ' file.
            xlApp.DisplayAlerts = False

            Dim xlWS As Excel.Worksheet

            Dim DTI As New DataTable
            Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                cnn.Open()
                ' GROUP BY yields one row per distinct code, description and unit combination,
                ' ordered by code. Each row becomes one sheet, so a code that appears with two
                ' descriptions produces two sheets.
                Dim SQLITEMS As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" & _
                                          SQL_VISTA() & ") AS SQL_REGISTROS" & _
                                          " WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" & _
                                          " GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA" & _
                                          " ORDER BY CODIGO"
                Using dta As New SqlClient.SqlDataAdapter(SQLITEMS, cnn)
                    dta.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", lvEstablecimientos.SelectedItems(0).SubItems(1).Text)
                    dta.Fill(DTI)
                End Using
            End Using

            ' With no items the loop does not run, and the workbook is saved with only the sheets
            ' Excel creates by default.
            For iI = 0 To DTI.Rows.Count - 1
                With DTI.Rows(iI)

                    ' Sheets that already exist in the new workbook are reused. Beyond those, a
                    ' sheet is added after the previous one, since Worksheets is 1-based; for
                    ' example, with three default sheets, iI = 3 adds a sheet after sheet 3.
                    If xlWB.Worksheets.Count >= iI + 1 Then
                        xlWS = xlWB.Worksheets(iI + 1)
                    Else
                        xlWS = xlWB.Worksheets.Add(, xlWB.Worksheets(iI))
                    End If

                    ' Sheets are named 1, 2, 3… in item order.
                    xlWS.Name = (iI + 1).ToString

                    xlWS.Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                    xlWS.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                    ' The leading apostrophe makes Excel store the CUIT as text instead of
                    ' converting it.
                    xlWS.Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                    xlWS.Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                    xlWS.Range(xlWS.Cells(5, 1), xlWS.Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    xlWS.Cells(6, 1) = "Nº DE ESTABLECIMIENTO: " & lvEstablecimientos.SelectedItems(0).SubItems(1).Text & " - " & lvEstablecimientos.SelectedItems(0).SubItems(2).Text
                    xlWS.Cells(7, 1) = "CODIGO: " & .Item("CODIGO").ToString & " - " & .Item("DESCRIPCION_ITEM_VENTA").ToString
                    xlWS.Cells(8, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text

                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        xlWS.Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
                    End If

                    ' Row 10 holds the headings, data starts at row 11, and totals go right below
                    ' the data; with 4 data rows these are rows 11–14 and the totals are in row
                    ' 15.
                    Dim iXlsFilaTotales As Integer = 10
                    ' Column order follows the row order of dtEncabezadoXLSX, with entry iE
                    ' written to column iE + 1.
                    For iE = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        xlWS.Cells(iXlsFilaTotales, iE + 1) = dtEncabezadoXLSX.Rows(iE).Item("leyenda")
                    Next iE
                    With xlWS.Range(xlWS.Cells(iXlsFilaTotales, 1), xlWS.Cells(iXlsFilaTotales, dtEncabezadoXLSX.Rows.Count))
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

                    ' The adapter opens and closes the connection itself during Fill, because cnn
                    ' is not opened here.
                    Dim DT As New DataTable
                    Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                        Dim SQLITEMS As String = "SELECT * FROM (" & _
                                                  SQL_VISTA() & ") AS SQL_REGISTROS" & _
                                                  " WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" & _
                                                  " AND CODIGO = @CODIGO"
                        Using dta As New SqlClient.SqlDataAdapter(SQLITEMS, cnn)
                            dta.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", lvEstablecimientos.SelectedItems(0).SubItems(1).Text)
                            dta.SelectCommand.Parameters.AddWithValue("@CODIGO", .Item("CODIGO").ToString)
                            dta.Fill(DT)
                        End Using
                    End Using

                    For iX = 0 To DT.Rows.Count - 1
                        For iE = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            ' The "campo" value names the DT column whose value fills this cell.
                            xlWS.Cells(iXlsFilaTotales + 1 + iX, iE + 1) = DT.Rows(iX).Item(dtEncabezadoXLSX.Rows(iE).Item("campo").ToString)
                        Next iE
                    Next iX

                    For iE = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' totaliza is read as a Boolean; only these columns get a SUM in the
                        ' totals row.
                        If dtEncabezadoXLSX.Rows(iE).Item("totaliza") Then
                            ' Relative R1C1 reference: with 4 data rows this is
                            ' "=SUM(R[-4]C:R[-1]C)", which sums the four cells directly above the
                            ' total.
                            xlWS.Range(xlWS.Cells(iXlsFilaTotales + DT.Rows.Count + 1, iE + 1), xlWS.Cells(iXlsFilaTotales + DT.Rows.Count + 1, iE + 1)).FormulaR1C1 = "=SUM(R[-" & DT.Rows.Count & "]C:R[-1]C)"
                            xlWS.Range(xlWS.Cells(iXlsFilaTotales + DT.Rows.Count + 1, iE + 1), xlWS.Cells(iXlsFilaTotales + DT.Rows.Count + 1, iE + 1)).NumberFormat = dtEncabezadoXLSX.Rows(iE).Item("formato").ToString
                        End If
                    Next iE

                    For iE = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(iE).Item("formato").ToString <> "" Then
                            ' This formats only the data rows; a total's format was set separately
                            ' above.
                            xlWS.Range(xlWS.Cells(iXlsFilaTotales + 1, iE + 1), xlWS.Cells(iXlsFilaTotales + DT.Rows.Count, iE + 1)).NumberFormat = dtEncabezadoXLSX.Rows(iE).Item("formato").ToString
                        End If
                    Next iE
                    For iE = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        If dtEncabezadoXLSX.Rows(iE).Item("alineado").ToString = "DERECHA" Then
                            ' Right alignment covers the heading and the data rows, but not the
                            ' totals row.
                            xlWS.Range(xlWS.Cells(iXlsFilaTotales, iE + 1), xlWS.Cells(iXlsFilaTotales + DT.Rows.Count, iE + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        End If
                    Next iE

                    ' A bottom border under the last data row separates it from the totals.
                    With xlWS.Range(xlWS.Cells(iXlsFilaTotales + DT.Rows.Count, 1), xlWS.Cells(iXlsFilaTotales + DT.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    ' Autofit spans the heading through the totals row, so the header lines above
                    ' do not widen the columns.
                    xlWS.Range(xlWS.Cells(iXlsFilaTotales, 1), xlWS.Cells(iXlsFilaTotales + DT.Rows.Count + 1, xlWS.Columns.Count)).Columns.AutoFit()

                End With
            Next iI


            Me.Cursor = Cursors.Default
            Try
                ' Saves to the path chosen in the dialog; on failure the message is shown and the
                ' flag stays False.
                xlWB.SaveAs(xlML_Exportar)
                blnPudoCrearExcel = True
            Catch ex As Exception
                blnPudoCrearExcel = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            Finally
            Me.Cursor = Cursors.Default
            If xlWB IsNot Nothing Then xlWB.Close()
            xlApp.Quit()
            xlApp = Nothing
            End Try

            If blnPudoCrearExcel Then
                ' Opens the saved workbook with the application associated with .XLSX files.
                System.Diagnostics.Process.Start(xlML_Exportar)
            End If
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

#End Region

End Class
