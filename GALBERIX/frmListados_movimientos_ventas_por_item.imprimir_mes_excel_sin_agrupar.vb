' Prints the month tab's sales as a detailed and a summarized Crystal report, routes the Excel
' toolbar button to the export for the selected tab, and exports the ungrouped listing to an XLSX
' workbook. Every query wraps SQL_VISTA() as a derived table and filters it. ImprimirPorMes
' gathers rows for all checked months into one typed table and binds it to both reports.
' ExcelSinAgrupar writes one sheet per item code, with columns, formats, totals and alignment
' taken from the rows of dtEncabezadoXLSX. The button handler checks both date boxes before any
' export runs.
Imports Fenix_Datos_GT.MODULO_MASTER
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

#Region "POR_MES"
    ''' <summary>
    ''' Gathers the rows, fills the shared parameters of both reports and shows them together in one
    ''' viewer dialog.
    ''' </summary>
    Private Sub ImprimirPorMes()
        Me.Cursor = Cursors.WaitCursor

        ' A single dataset is shared by every loop pass, so rows for all checked months end up in
        ' the same table.
        Dim ods As DataSetListados_movimientos_ventas_por_item_registros = New DataSetListados_movimientos_ventas_por_item_registros

        ' The second subitem of each checked row holds the period text in the same "year/two-digit
        ' month" form that the WHERE clause builds.
        For Each it As ListViewItem In lvPorMes.CheckedItems
            ' STR pads with spaces, so LTRIM is needed, and RIGHT('00' + month, 2) zero-pads the
            ' month. For month 3 this gives RIGHT('003', 2) = '03', joined to the year with '/'.
            Dim SQL As String = "SELECT * FROM 
                             (" & SQL_VISTA() & ") AS SQL 
                             WHERE 
                             LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @PERIODO"

            ' The adapter opens and closes its own connection inside Fill.
            Using odp As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                odp.SelectCommand.Parameters.AddWithValue("@PERIODO", it.SubItems(1).Text)
                ' Fill adds rows to the rows already in the table, so each period adds to the ones
                ' before it. With no checked items the table stays empty and the reports are still
                ' built.
                odp.Fill(ods.VENTAS_FACTURAS_ITEMS)
            End Using
        Next

        ' The cursor is reset once the data is loaded, before the reports are built and the modal
        ' viewer opens.
        Me.Cursor = Cursors.Default

        Dim reporte_detallado As New crListados_movimientos_ventas_por_item_por_mes_detallado
        Dim reporte_resumido As New crListados_movimientos_ventas_por_item_por_mes_resumido

        ' Sets the server, database and logon on the report's first data source connection.
        reporte_detallado.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        reporte_detallado.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)


        ' Binds the report table to the in-memory rows fetched above, so the report prints exactly
        ' those rows.
        reporte_detallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(ods.VENTAS_FACTURAS_ITEMS)
        reporte_detallado.VerifyDatabase()


        ' Date.Parse throws if either box holds text that is not a date. Unlike the Excel path,
        ' this method does not validate the boxes first.
        reporte_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        reporte_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        reporte_detallado.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)


        ' Company name and address come from the record selected by REGISTRO_CUIT.
        reporte_detallado.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        reporte_detallado.SetParameterValue("DIRECCION_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        reporte_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The summarized report gets the same connection, data table and parameters, so both
        ' viewer panes show the same rows.
        reporte_resumido.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
        reporte_resumido.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)


        reporte_resumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(ods.VENTAS_FACTURAS_ITEMS)
        reporte_resumido.VerifyDatabase()


        reporte_resumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        reporte_resumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        reporte_resumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)


        reporte_resumido.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        reporte_resumido.SetParameterValue("DIRECCION_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        reporte_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' My.Forms returns the default instance. Disposing it after the dialog closes makes the
        ' next access create a fresh form.
        Dim ofrm As frmReportesViewerConResumen = My.Forms.frmReportesViewerConResumen

        ofrm.crv1.ReportSource = reporte_detallado
        ofrm.crv2.ReportSource = reporte_resumido
        ofrm.Text = Me.Text
        ofrm.ShowDialog()
        ofrm.Dispose()

        ' The reports are closed and disposed only after the modal viewer has returned and no
        ' longer shows them.
        reporte_detallado.Close()
        reporte_detallado.Dispose()
        reporte_resumido.Close()
        reporte_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

    ''' <summary>
    ''' Validates both dates, then calls the Excel export for the tab currently selected.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim fecha_Desde As Date

        ' A date that does not parse shows an error, moves focus to that box and cancels the
        ' export.
        If Not Date.TryParse(txtFecha_desde.Text, fecha_Desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If


        Dim fecha_Hasta As Date

        If Not Date.TryParse(txtFecha_hasta.Text, fecha_Hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If


        ' Matches on the selected tab page's Name. Every grouped tab needs at least one selected
        ' item in its list, or it shows an error and exits. The ungrouped tab needs no selection.
        Select Case tc.TabPages.Item(tc.SelectedIndex).Name
            Case TabPageNoAgrupado.Name : ExcelSinAgrupar()
            Case TabPageFamilia.Name
                If lvFamilia.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR CLIENTE", "", Nothing) : Exit Sub
                End If
                ExcelPorFamilia()
            Case TabPagePorCliente.Name
                If lvClientes.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR CLIENTE", "", Nothing) : Exit Sub
                End If
                ExcelPorCliente()
            Case TabPageUnidadNegocio.Name
                If lvUnidadNegocios.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR UNIDAD DE NEGOCIO", "", Nothing) : Exit Sub
                End If
                ExcelPorUnidadNegocio()
            Case TabPagePuntoVenta.Name
                If lvPuntos_de_venta.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR UNIDAD DE NEGOCIO", "", Nothing) : Exit Sub
                End If
                ExcelPorPuntoVenta()
            Case TabPageMes.Name
                If lvPorMes.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR UNIDAD DE NEGOCIO", "", Nothing) : Exit Sub
                End If
                ExcelPorMes()
            Case TabPageAlmacen.Name
                If lvAlmacenes.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR UNIDAD DE NEGOCIO", "", Nothing) : Exit Sub
                End If
                ExcelPorAlmacen()
            Case TabPageEstablecimiento.Name
                If lvEstablecimientos.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR UNIDAD DE NEGOCIO", "", Nothing) : Exit Sub
                End If
                ExcelPorEstablecimiento()
            Case TabPageTipoPorcentajeIVA.Name
                If lvTipoPorcentajeIVA.SelectedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un grupo", "LISTADOS > MOVIMIENTOS > POR ITEM > POR UNIDAD DE NEGOCIO", "", Nothing) : Exit Sub
                End If
                ExcelPorIVA()

        End Select
    End Sub

#Region "EXCEL SIN AGRUPAR"
    ''' <summary>
    ''' Asks for a target file, builds a workbook with one sheet per item code, saves it and opens
    ''' the file when saving succeeds.
    ''' </summary>
    Private Sub ExcelSinAgrupar()
        Dim descargo_correctamente As Boolean = True

        Dim titulo As String = ""
        titulo = "VENTAS POR ITEMS DE VENTA"

        ' The dialog suggests the listing title as the file name, in the user's documents folder.
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = titulo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

        ' Any result other than Cancel goes ahead, and the chosen path replaces the title as the
        ' save target.
        If SaveDlg.ShowDialog <> System.Windows.Forms.DialogResult.Cancel Then
            titulo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim tabla As New DataTable

            ' Returns one row per distinct code, description and unit, ordered by code. Each row
            ' becomes one worksheet.
            Using odp As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION_ITEM_VENTA ARTICULO, UNIDAD_MEDIDA FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA ORDER BY CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
                odp.Fill(tabla)
            End Using


            Dim objApp As Microsoft.Office.Interop.Excel.Application
            Dim objBoo As Microsoft.Office.Interop.Excel.Workbook
            Dim objHoja As Microsoft.Office.Interop.Excel.Worksheet

            ' Crea una nueva instancia de excel y un libro de trabajo
            objApp = New Microsoft.Office.Interop.Excel.Application

            ' The Finally block closes the workbook and quits Excel whether building the sheets
            ' succeeds or throws. If it throws, the exception still propagates after cleanup, so
            ' the file is not opened and the status text stays as it is.
            Try
            objBoo = objApp.Workbooks.Add
            ' With alerts off, SaveAs replaces an existing file without asking.
            objApp.DisplayAlerts = False

            For i = 0 To tabla.Rows.Count - 1
                With tabla.Rows(i)
                    ' The default sheets of the new workbook are reused first. Item i goes on
                    ' sheet i + 1, which is 1-based.
                    If objBoo.Worksheets.Count >= i + 1 Then
                        objHoja = objBoo.Worksheets(i + 1)
                    Else
                        ' Adds the new sheet after sheet i, the last one so far, so sheets stay in
                        ' code order. With one default sheet, item 1 is added after sheet 1 and
                        ' becomes sheet 2.
                        objHoja = objBoo.Worksheets.Add(, objBoo.Worksheets(i))
                    End If

                    With objHoja
                        ' Sheets are named by their 1-based position, not by the item code.
                        .name = (i + 1).ToString
                        ' Rows 1 to 3 hold company name, street/locality/province, and CUIT.
                        .Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        .Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
                        ' The leading apostrophe makes Excel keep the CUIT as text.
                        .Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)

                        .Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                        .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                        .Cells(6, 1) = "CODIGO: " & tabla.Rows(i).Item("CODIGO").ToString & " - " & tabla.Rows(i).Item("ARTICULO").ToString
                        ' Row 7 shows the date range, but a non-blank filter title replaces it.
                        .Cells(7, 1) = "DESDE: " + txtFecha_desde.Text + " - HASTA: " + txtFecha_hasta.Text
                        If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                            .Cells(7, 1) = TituloFiltroToolStripStatusLabel.Text
                        End If

                        ' Row 9 holds column headers. Data starts at row 10, and the total row
                        ' comes right after the last data row.
                        Dim fila_cabecera As Integer = 9

                        ' Each dtEncabezadoXLSX row defines one sheet column, in order: leyenda is
                        ' the header text.
                        For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            .Cells(fila_cabecera, c + 1) = dtEncabezadoXLSX.Rows(c)!leyenda
                        Next

                        With .Range(.Cells(fila_cabecera, 1), .Cells(fila_cabecera, dtEncabezadoXLSX.Rows.Count))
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

                        Dim tabla_items As New DataTable
                        ' Runs a second query for each code to get that item's detail rows.
                        Using odp As New SqlClient.SqlDataAdapter("SELECT * FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS WHERE CODIGO = @CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
                            odp.SelectCommand.Parameters.AddWithValue("@CODIGO", tabla.Rows(i).Item("CODIGO").ToString)
                            odp.Fill(tabla_items)
                        End Using

                        For f = 0 To tabla_items.Rows.Count - 1
                            For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                                ' The campo value of each column definition names the source
                                ' column in tabla_items.
                                .Cells(fila_cabecera + 1 + f, c + 1) = tabla_items.Rows(f).Item(dtEncabezadoXLSX.Rows(c)!campo.ToString)
                            Next
                        Next

                        For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            If CBool(dtEncabezadoXLSX.Rows(c)!totaliza) Then
                                ' The total cell sits one row below the data and uses a relative
                                ' formula over the n rows above it. With 4 rows, the total goes in
                                ' row 14 and sums rows 10 to 13.
                                .Range(.Cells(fila_cabecera + tabla_items.Rows.Count + 1, c + 1), .Cells(fila_cabecera + tabla_items.Rows.Count + 1, c + 1)).FormulaR1C1 = "=SUM(R[-" & tabla_items.Rows.Count & "]C:R[-1]C)"
                                .Range(.Cells(fila_cabecera + tabla_items.Rows.Count + 1, c + 1), .Cells(fila_cabecera + tabla_items.Rows.Count + 1, c + 1)).NumberFormat = dtEncabezadoXLSX.Rows(c)!formato.ToString
                            End If
                        Next

                        For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            If dtEncabezadoXLSX.Rows(c)!formato.ToString <> "" Then
                                ' Columns with a format string get it on the data rows only. The
                                ' total cell got its format just above.
                                .Range(.Cells(fila_cabecera + 1, c + 1), .Cells(fila_cabecera + tabla_items.Rows.Count, c + 1)).NumberFormat = dtEncabezadoXLSX.Rows(c)!formato.ToString
                            End If
                        Next

                        For c = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            If dtEncabezadoXLSX.Rows(c)!alineado.ToString = "DERECHA" Then
                                ' Right alignment covers the header and data rows, but not the
                                ' total row.
                                .Range(.Cells(fila_cabecera, c + 1), .Cells(fila_cabecera + tabla_items.Rows.Count, c + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                            End If

                        Next


                        ' Draws a line under the last data row, which separates the data from the
                        ' totals.
                        With .Range(.Cells(fila_cabecera + tabla_items.Rows.Count, 1), .Cells(fila_cabecera + tabla_items.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                        End With

                        ' Autofits all columns over the block from the header to the total row.
                        .Range(.Cells(fila_cabecera, 1), .Cells(fila_cabecera + tabla_items.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                    End With


                End With
            Next
            Me.Cursor = Cursors.Default

            Try
                ' A failed save shows Excel's message and clears the flag, so the file is not
                ' opened afterward.
                objBoo.SaveAs(titulo)
                descargo_correctamente = True
            Catch ex As Exception
                descargo_correctamente = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
                If objBoo IsNot Nothing Then objBoo.Close()
                objApp.Quit()
                objApp = Nothing
                Me.Cursor = Cursors.Default
            End Try

            If descargo_correctamente Then
                ' Opens the saved file with the program the system has linked to that file type.
                Process.Start(titulo)
            End If

            ' Clears the "Procesando..." status text set when the export started.
            ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub
#End Region

End Class
