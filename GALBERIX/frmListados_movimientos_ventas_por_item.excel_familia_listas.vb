' Exports the sales of one chosen family to an Excel workbook through COM interop, with one
' worksheet per item code, and fills the filter list views on the form's tabs. ExcelPorFamilia
' reads the family from the selected row of lvFamilia (subitem 1 is the code, subitem 2 the
' description), so that list must first be filled by PoblarListViews. It then queries the distinct
' items from SQL_VISTA() and, for each item, queries its rows and writes a header block, column
' titles, data rows and totals. The columns, their source fields, totals, number formats and
' alignment all come from the rows of dtEncabezadoXLSX. PoblarListViews rebuilds only the current
' tab's list, and runs when the tab changes or either date box loses focus.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    'PARA EXPORTAR A EXCEL

    Private Sub ExcelPorFamilia()

        ' The export keys on the selected row, not on the check boxes. Only the first selected
        ' family is used, even if several rows are selected.
        If lvFamilia.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccion un grupo.", "LISTADOS > MOVIMIENTOS > LISTADO VENTAS POR ITEM")
            lvFamilia.Focus()
            Exit Sub
        End If

        Dim bRetorno As Boolean = True
        Dim sArchivo As String = ""

        ' This is only the suggested name shown in the save dialog. The path the user finally
        ' picks replaces it at the FileName read below.
        sArchivo = "VENTAS POR ITEMS DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sArchivo
        ' SpecialFolder.Personal is the user's documents folder, used as the dialog's starting
        ' folder.
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any dialog result other than Cancel proceeds with the export.
        If (SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel) Then
            sArchivo = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Cursor = Cursors.WaitCursor

            Dim excelApp As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
            Dim excelBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim excelSheet As Microsoft.Office.Interop.Excel.Worksheet
            Try

            'Codigo
            excelBook = excelApp.Workbooks.Add()
            ' With alerts off, Excel shows no prompts. A SaveAs over an existing file replaces it
            ' without asking, and closing the workbook does not ask to save.
            excelApp.DisplayAlerts = False

            Dim I, CURRENT_ROW, FILA_INICIAL_ENCABEZADOS, FILA_FINAL_ENCABEZADOS As Integer

            Dim dtItems As New DataTable
            ' The connection is opened explicitly. The adapter leaves an already open connection
            ' open, and the Using block closes it.
            Using cnn = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                cnn.Open()
                'ARMO EL SQL (GENERICO ES DECIR NO VA EL WHERE)
                Dim sql As String
                ' The GROUP BY yields one row per distinct code, description and unit, and ORDER
                ' BY CODIGO sets the sheet order. A code that appears with two descriptions or
                ' units gives two rows and therefore two sheets, both filled from the same
                ' per-code query.
                sql = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA FROM (" & SQL_VISTA() & ") AS SQL_REGISTROS" _
                    & " WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA" _
                    & " GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA" _
                    & " ORDER BY CODIGO"
                Using da = New SqlClient.SqlDataAdapter(sql, cnn)
                    ' The family code is taken as text from subitem 1 of the selected row, the
                    ' same value written to the sheet's FAMILIA line.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", lvFamilia.SelectedItems(0).SubItems(1).Text)
                    da.Fill(dtItems)
                End Using
            End Using

            For i = 0 To dtItems.Rows.Count - 1

                Dim dr As DataRow
                dr = dtItems.Rows(i)

                'Agrega la hoja
                If excelBook.Worksheets.Count >= (i + 1) Then
                    ' A new workbook already holds some sheets, so those are reused in order
                    ' before any are added.
                    excelSheet = excelBook.Worksheets(i + 1)
                Else
                    ' Worksheets(i) is the sheet just filled, because Excel's index is 1-based.
                    ' Adding after it keeps the sheets in item order. Example: with one default
                    ' sheet, item 0 uses sheet 1 and item 1 adds sheet 2 after sheet 1.
                    excelSheet = excelBook.Worksheets.Add(After:=excelBook.Worksheets(i))

                End If

                'Pongo el titulo a la hoja
                excelSheet.Name = (i + 1).ToString
                'Pongo el Encabezado
                excelSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                ' Company street, locality and province name, all looked up from the registered
                ' CUIT, are joined with " - " into one cell.
                excelSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) + " - " + _
                                         oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) + " - " + _
                                         oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                ' The leading apostrophe makes Excel keep the CUIT as literal text instead of
                ' parsing it as a number or formula.
                excelSheet.Cells(3, 1) = "'CUIT: " + oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                excelSheet.Cells(5, 1) = "LISTADO DE VENTAS POR ITEM DE VENTA"
                ' The range covers the single title cell only.
                excelSheet.Range(excelSheet.Cells(5, 1), excelSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                ' Subitems 1 and 2 of the selected family row give its code and description, in
                ' the order PoblarListViews adds them.
                excelSheet.Cells(6, 1) = "FAMILIA: " + lvFamilia.SelectedItems(0).SubItems(1).Text + " - " + lvFamilia.SelectedItems(0).SubItems(2).Text
                excelSheet.Cells(7, 1) = "CODIGO: " + dr("CODIGO").ToString + " - " + dr("DESCRIPCION_ITEM_VENTA").ToString
                ' The dates are copied exactly as typed in the text boxes.
                excelSheet.Cells(8, 1) = "DESDE: " + txtFecha_desde.Text + " - HASTA: " + txtFecha_hasta.Text

                ' Row 9 is written only when a filter title exists. Column titles stay at row 10
                ' either way, so row 9 may be left blank.
                If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                    excelSheet.Cells(9, 1) = TituloFiltroToolStripStatusLabel.Text
                End If

                'Los ENCABEZADOS siempre van 2 filas mas abajo que la EMPRESA.
                FILA_INICIAL_ENCABEZADOS = 10
                FILA_FINAL_ENCABEZADOS = FILA_INICIAL_ENCABEZADOS + 1

                'La primer linea se utiliza para los TITULOS.
                CURRENT_ROW = FILA_INICIAL_ENCABEZADOS

                ' Each row of dtEncabezadoXLSX becomes one column, so column j+1 matches row j.
                ' The table's row order is therefore the sheet's column order.
                For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    excelSheet.Cells(CURRENT_ROW, j + 1) = dtEncabezadoXLSX.Rows(j).Item("leyenda")
                Next

                ' The range spans the title row across exactly as many columns as dtEncabezadoXLSX
                ' has rows.
                With excelSheet.Range(excelSheet.Cells(CURRENT_ROW, 1), excelSheet.Cells(CURRENT_ROW, dtEncabezadoXLSX.Rows.Count))  'With 1
                    .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
                    'Borde superior.
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)  'With 2
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    'Borde inferior.
                    With .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)  'With 2
                        .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                'Grabamos los totales
                Dim dt As New DataTable
                ' The connection is never opened here. Fill opens it for the query and closes it
                ' again, since it was closed on entry.
                Using cnn = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    Dim sql As String
                    ' SELECT * returns every column of the view, so any "campo" value naming a
                    ' view column can be looked up. There is no ORDER BY, so rows appear in
                    ' whatever order the server returns them.
                    sql = "SELECT * FROM (" & SQL_VISTA() + ") AS SQL_REGISTROS " _
                        & " WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA" _
                        & " AND CODIGO = @CODIGO"
                    Using da = New SqlClient.SqlDataAdapter(sql, cnn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", lvFamilia.SelectedItems(0).SubItems(1).Text)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", dr("CODIGO").ToString())
                        da.Fill(dt)
                    End Using
                End Using

                ' Data row f goes to sheet row CURRENT_ROW+1+f. Example: with three rows and
                ' titles at row 10, the data fills rows 11 to 13.
                For f = 0 To dt.Rows.Count - 1
                    For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' "campo" must name a column returned by SQL_VISTA. If it does not, the
                        ' row lookup throws and the export stops.
                        excelSheet.Cells(CURRENT_ROW + 1 + f, j + 1) = dt.Rows(f)(dtEncabezadoXLSX.Rows(j).Item("campo").ToString())
                    Next
                Next

                For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' The total goes one row below the last data row. The R1C1 formula is relative
                    ' to that cell. Example: with three data rows, the total lands in row 14 as
                    ' =SUM(R[-3]C:R[-1]C), which sums rows 11 to 13 of the same column.
                    If CBool(dtEncabezadoXLSX.Rows(j).Item("totaliza")) = True Then
                        excelSheet.Range(excelSheet.Cells(CURRENT_ROW + dt.Rows.Count + 1, j + 1), excelSheet.Cells(CURRENT_ROW + dt.Rows.Count + 1, j + 1)).FormulaR1C1 = "=SUM(R[-" & dt.Rows.Count & "]C:R[-1]C)"
                        ' The total cell gets the same number format string as its column's data.
                        excelSheet.Range(excelSheet.Cells(CURRENT_ROW + dt.Rows.Count + 1, j + 1), excelSheet.Cells(CURRENT_ROW + dt.Rows.Count + 1, j + 1)).NumberFormat = dtEncabezadoXLSX.Rows(j).Item("formato").ToString
                    End If
                Next

                'FORMATO
                'FORMATO EN PESOS, NORMALMENTE PARA LOS TOTALES
                For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' The format covers the data rows only, CURRENT_ROW+1 through
                    ' CURRENT_ROW+count. Totals were formatted separately above. An empty
                    ' "formato" leaves the cells in Excel's default format.
                    If dtEncabezadoXLSX.Rows(j).Item("formato").ToString <> "" Then
                        excelSheet.Range(excelSheet.Cells(CURRENT_ROW + 1, j + 1), excelSheet.Cells(CURRENT_ROW + dt.Rows.Count, j + 1)).NumberFormat = dtEncabezadoXLSX.Rows(j).Item("formato").ToString
                    End If
                Next

                'ALINEACION DERECHA
                For j = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    ' Only the exact text "DERECHA" triggers right alignment. The range runs from
                    ' the title row to the last data row, so the totals row keeps its default
                    ' alignment.
                    If dtEncabezadoXLSX.Rows(j).Item("alineado").ToString = "DERECHA" Then
                        excelSheet.Range(excelSheet.Cells(CURRENT_ROW, j + 1), excelSheet.Cells(CURRENT_ROW + dt.Rows.Count, j + 1)).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                'Borde inferior.
                With excelSheet.Range(excelSheet.Cells(CURRENT_ROW + dt.Rows.Count, 1), excelSheet.Cells(CURRENT_ROW + dt.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)  'With 2
                    ' This border lies under the last data row and separates the data from the
                    ' totals row. With no data rows it falls under the title row.
                    .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
                End With

                ' AutoFit spans from the title row through the totals row, across every column of
                ' the sheet, so the header rows 1 to 9 do not affect column widths.
                excelSheet.Range(excelSheet.Cells(CURRENT_ROW, 1), excelSheet.Cells(CURRENT_ROW + dt.Rows.Count + 1, excelSheet.Columns.Count)).Columns.AutoFit()


            Next

            ' The cursor is restored before the save, so a save error dialog does not appear under
            ' the wait cursor.
            Cursor = Cursors.Default

            'Mostramos la hoja.
            Try
                ' SaveAs writes to the path chosen in the dialog. With alerts off, an existing
                ' file at that path is replaced.
                excelBook.SaveAs(sArchivo)
                bRetorno = True
            Catch ex As System.Exception
                ' A failed save clears the flag, so the file is not opened afterwards.
                bRetorno = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Finally
            ' The Finally block runs whether the sheet filling finished or threw. It closes the
            ' workbook and quits the Excel process started above. Errors other than the SaveAs one
            ' are not caught here: they propagate after this cleanup, skipping the code below, so
            ' the status label keeps "Procesando...".
            Cursor = Cursors.Default
            If excelBook IsNot Nothing Then excelBook.Close()
            excelApp.Quit()
            excelApp = Nothing
            End Try

            If bRetorno = True Then
                ' Process.Start is given the saved path, so the program associated with .xlsx
                ' files opens the workbook.
                System.Diagnostics.Process.Start(sArchivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    '-------------------------
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar button reuses the command button's handler, so both close the form the same
        ' way.
        cmdSalir_Click(sender, e)
    End Sub

    '---------------------------
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    '----------------------------------
    Private Sub PoblarListViews()

        ' Both boxes must parse as dates. Otherwise nothing is queried and every list keeps its
        ' previous contents.
        If IsDate(txtFecha_desde.Text) = True AndAlso IsDate(txtFecha_hasta.Text) = True Then

            Me.Cursor = Cursors.WaitCursor

            ' The branch is chosen by the tab page's Name, so only the visible tab's list is
            ' rebuilt on each call.
            Select Case tc.TabPages.Item(tc.SelectedIndex).Name
                Case TabPageFamilia.Name
                    lvFamilia.Items.Clear()

                    Dim dt As New DataTable
                    ' One row per family, ordered by code. Item text stays empty, code goes to
                    ' subitem 1 and description to subitem 2, which are the indices
                    ' ExcelPorFamilia reads.
                    Dim sql As String = "SELECT CODIGO_FAMILIA, DESCRIPCION_FAMILIA FROM (" & SQL_VISTA() & ") AS SUBCONSULTA_SQL GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA ORDER BY CODIGO_FAMILIA"
                    Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        ' Only this query applies the locally configured timeout. The other tabs'
                        ' queries use the adapter's default.
                        da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                        da.Fill(dt)
                    End Using

                    lvFamilia.Items.Clear()
                    For Each dr As DataRow In dt.Rows
                        With lvFamilia.Items.Add("")
                            .SubItems.Add(dr("CODIGO_FAMILIA").ToString)
                            .SubItems.Add(dr("DESCRIPCION_FAMILIA").ToString)
                            ' Every rebuilt row starts checked, so a refresh discards any boxes
                            ' the user had unchecked.
                            .Checked = True
                        End With
                    Next

                Case TabPagePorCliente.Name
                    Dim dt As New DataTable
                    ' NUMERO_CLIENTE is aliased to NUMERO, which is the name read back below.
                    ' Clients are listed by name rather than by number.
                    Using da = New SqlClient.SqlDataAdapter("SELECT NUMERO_CLIENTE AS NUMERO, NOMBRE FROM (" & SQL_VISTA() & ") AS SQL GROUP BY NUMERO_CLIENTE, NOMBRE ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER)
                        da.Fill(dt)
                        lvClientes.Items.Clear()
                        For f = 0 To dt.Rows.Count - 1
                            With lvClientes.Items.Add("")
                                .SubItems.Add(dt.Rows(f)("NUMERO").ToString)
                                .SubItems.Add(dt.Rows(f)("NOMBRE").ToString)
                                .Checked = True
                            End With
                        Next
                    End Using

                Case TabPagePuntoVenta.Name
                    Dim dtPuntos As New DataTable
                    Dim sql As String = "SELECT NUMERO1 FROM (" & SQL_VISTA() & ") AS SUBCONSULTA_SQL GROUP BY NUMERO1 ORDER BY NUMERO1"
                    Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        da.Fill(dtPuntos)
                    End Using

                    lvPuntos_de_venta.Items.Clear()
                    For Each dr As DataRow In dtPuntos.Rows
                        With lvPuntos_de_venta.Items.Add("")
                            ' Point-of-sale numbers are padded to five digits, for example 3
                            ' becomes "00003". The description lookup uses the raw value converted
                            ' to Short.
                            .SubItems.Add(Format(dr("NUMERO1"), "00000"))
                            .SubItems.Add(oTABLA_PUNTOS_VENTA.SELECT_OBSERVACIONES(CShort(dr("NUMERO1"))))
                            .Checked = True
                        End With
                    Next

                Case TabPageMes.Name
                    Dim dt As New DataTable
                    ' Conexion con la base de datos
                    Using cnn = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                        ' tomamos los datos
                        cnn.Open()
                        ' The multi-line literal embeds line breaks in the SQL text, and SQL
                        ' Server treats them as ordinary whitespace.
                        Dim sql As String = "SELECT 
                   MES  
                   FROM (" + SQL_VISTA() + ") AS VISTA 
                   GROUP BY MES ORDER BY MES" 'CONJUNTO DE REGISTRO DEL RESULTADO.
                        'DEJO UNA CONEXION PERMANENTE CON EL CONJUNTO DE REGISTRO PARA PODER MOVERME ENTRE ELLOS
                        Using da = New SqlClient.SqlDataAdapter(sql, cnn)
                            da.Fill(dt)
                        End Using
                    End Using

                    lvPorMes.Items.Clear()
                    For Each dr As DataRow In dt.Rows
                        With lvPorMes.Items.Add("")
                            .SubItems.Add(dr("MES").ToString)
                            .Checked = True
                        End With
                    Next

                Case Me.TabPageUnidadNegocio.Name

                    Dim dt As New DataTable
                    ' Rows without a business unit are excluded. There is no ORDER BY, so the list
                    ' follows the server's grouping order.
                    Dim sql As String = "SELECT NUMERO_UNIDAD_NEGOCIO, DESCRIPCION_UNIDAD_NEGOCIO " _
                    & "FROM (" & SQL_VISTA() & ") AS SQL WHERE NOT NUMERO_UNIDAD_NEGOCIO IS NULL " _
                    & "GROUP BY NUMERO_UNIDAD_NEGOCIO, DESCRIPCION_UNIDAD_NEGOCIO"

                    Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        da.Fill(dt)
                    End Using

                    lvUnidadNegocios.Items.Clear()
                    For Each dr As DataRow In dt.Rows
                        With lvUnidadNegocios.Items.Add("")
                            .SubItems.Add(dr("NUMERO_UNIDAD_NEGOCIO").ToString)
                            .SubItems.Add(dr("DESCRIPCION_UNIDAD_NEGOCIO").ToString)
                            .Checked = True
                        End With
                    Next

                Case TabPageEstablecimiento.Name

                    Dim dt As New DataTable
                    ' Same shape as the business unit query: NULL establishments are dropped and
                    ' no order is imposed.
                    Dim sql As String = "SELECT NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO " _
                    & "FROM (" & SQL_VISTA() + ") AS SQL WHERE NOT NUMERO_ESTABLECIMIENTO IS NULL " _
                    & "GROUP BY NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO"

                    Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        da.Fill(dt)
                    End Using

                    lvEstablecimientos.Items.Clear()
                    For Each dr As DataRow In dt.Rows
                        With lvEstablecimientos.Items.Add("")
                            .SubItems.Add(dr("NUMERO_ESTABLECIMIENTO").ToString)
                            .SubItems.Add(dr("DESCRIPCION_ESTABLECIMIENTO").ToString)
                            .Checked = True
                        End With
                    Next

                Case TabPageAlmacen.Name
                    Dim dtAlmacen As New DataTable
                    Dim sql As String = "SELECT NUMERO_ALMACEN, DESCRIPCION_ALMACEN FROM (" & SQL_VISTA() & ") AS SQL GROUP BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN ORDER BY NUMERO_ALMACEN"
                    Using da = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        da.Fill(dtAlmacen)
                    End Using
                    lvAlmacenes.Items.Clear()
                    For Each dr As DataRow In dtAlmacen.Rows
                        ' Warehouse number 0 is returned by the query but not shown in the list.
                        If CShort(dr("NUMERO_ALMACEN")) <> 0 Then
                            With lvAlmacenes.Items.Add("")
                                .SubItems.Add(dr("NUMERO_ALMACEN").ToString)
                                .SubItems.Add(dr("DESCRIPCION_ALMACEN").ToString)
                                .Checked = True
                            End With
                        End If
                    Next

                Case TabPageTipoPorcentajeIVA.Name
                    lvTipoPorcentajeIVA.Items.Clear()

                    Dim dtCuenta As New DataTable
                    ' One row per distinct VAT rate type and description, ordered by type.
                    Dim sql As String = "SELECT TIPO_PORCENTAJE_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA FROM (" & SQL_VISTA() & ") AS SUBCONSULTA_SQL GROUP BY TIPO_PORCENTAJE_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA ORDER BY TIPO_PORCENTAJE_IVA"
                    Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        da.Fill(dtCuenta)
                    End Using

                    lvTipoPorcentajeIVA.Items.Clear()
                    For Each dr As DataRow In dtCuenta.Rows
                        With lvTipoPorcentajeIVA.Items.Add("")
                            .SubItems.Add(dr("TIPO_PORCENTAJE_IVA").ToString)
                            .SubItems.Add(dr("DESCRIPCION_TIPO_PORCENTAJE_IVA").ToString)
                            .Checked = True
                        End With
                    Next


                Case TabPageTipoComprobante.Name
                    lvTipoComprobante.Items.Clear()

                    Dim dtCuenta As New DataTable
                    ' Voucher types are listed with their short description, ordered by type.
                    Dim sql As String = "SELECT TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE FROM (" & SQL_VISTA() & ") AS SUBCONSULTA_SQL GROUP BY TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE ORDER BY TIPO_COMPROBANTE"
                    Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                        da.Fill(dtCuenta)
                    End Using

                    lvTipoComprobante.Items.Clear()
                    For Each dr As DataRow In dtCuenta.Rows
                        With lvTipoComprobante.Items.Add("")
                            .SubItems.Add(dr("TIPO_COMPROBANTE").ToString)
                            .SubItems.Add(dr("DESCRIPCION_CORTA_TIPO_COMPROBANTE").ToString)
                            .Checked = True
                        End With
                    Next

            End Select

            ' The cursor is reset only inside the date check, matching the only place it was set
            ' to wait.
            Me.Cursor = Cursors.Default

        End If
    End Sub

    '------------------------------
    Private Sub tc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tc.SelectedIndexChanged
        ' Switching tabs reloads the newly shown tab's list from the current dates.
        PoblarListViews()
    End Sub

    '-----------------------------------------------------------------------------
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        ' Leaving the start date box reloads the current tab's list, which resets all its check
        ' marks to checked.
        PoblarListViews()
    End Sub

    '------------------------------------------------------------------------------
    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        ' Leaving the end date box does the same, so a date edit always reloads the list on
        ' screen.
        PoblarListViews()
    End Sub

End Class
