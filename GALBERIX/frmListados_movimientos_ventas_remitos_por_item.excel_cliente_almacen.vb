' Exports sales-by-item delivery-note data to an Excel workbook through Office interop, with one
' worksheet for each checked client or each checked warehouse. Each export asks for a target path
' with SaveDlg. For every checked list row it writes a company header, runs SUBCONSULTA_SQL inside
' a filtered outer query, and copies the resulting DataTable to the sheet from row 9 on. It then
' saves the workbook, quits Excel and opens the saved file. Both export routines share the form's
' save dialog, status label, date boxes and filter-title label.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form

#Region "EXCEL"

    ''' <summary>
    ''' Reads each checked lvClientes row this way: subitem 1 is the client number and code, subitem
    ''' 2 is the text shown beside it, and subitem 3 is the destinatario type. With nothing checked,
    ''' the loop is skipped and a workbook holding only Excel's default blank sheets is still saved
    ''' and opened.
    ''' </summary>
    Private Sub ExcelPorCliente()

        ' Starts True and turns False only when SaveAs fails. Any other exception inside the outer
        ' Try leaves the method after Finally, so Process.Start is not reached.
        Dim bRespuesta As Boolean = True

        Dim NOMBRE_LISTADO As String = ""


        '3) GENERA EL LISTADO EN EXCEL
        NOMBRE_LISTADO = "VENTAS POR ITEMS DE VENTA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt() = "XLSX"
        SaveDlg.FileName = NOMBRE_LISTADO
        ' The dialog opens in the user's Personal (Documents) folder, and the listing title is the
        ' default file name.
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)


        ' Any result other than Cancel, including OK, proceeds with the export.
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            NOMBRE_LISTADO = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim excelApp As New Excel.Application
            ' Initialised to Nothing so the Finally block can tell whether Workbooks.Add ever
            ' succeeded.
            Dim excelWorkBook As Excel.Workbook = Nothing
            Dim excelWorkSheet As Excel.Worksheet

            Try
            excelWorkBook = excelApp.Workbooks.Add()

            ' With alerts off, SaveAs overwrites an existing file and Close discards changes, both
            ' without prompting the user.
            excelApp.DisplayAlerts = False

            For index As Integer = 0 To lvClientes.CheckedItems.Count - 1


                ' A new workbook already holds some sheets, so these are reused first. Once they
                ' run out, a sheet is added after the last one. Example: with three default
                ' sheets, index 3 adds a sheet after Worksheets(3), which becomes sheet 4.
                If excelWorkBook.Worksheets.Count >= index + 1 Then
                    excelWorkSheet = excelWorkBook.Worksheets(index + 1)
                Else
                    excelWorkSheet = excelWorkBook.Worksheets.Add(, excelWorkBook.Worksheets(index), ,)
                End If


                'DATOS REGISTRO
                With excelWorkSheet
                    ' Sheets are named by 1-based position ("1", "2", …) rather than by client.
                    .Name = (index + 1).ToString

                    ' Rows 1 to 3 carry the company's name, address and CUIT, all looked up from
                    ' REGISTRO_CUIT. They are the same on every sheet.
                    .Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
                    ' The leading apostrophe is Excel's text prefix and is not displayed in the
                    ' cell.
                    .Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)


                    .Cells(5, 1) = "LISTADO DE REMITOS POR ITEM DE VENTA"
                    excelWorkSheet.Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    .Cells(6, 1) = "CODIGO: " & lvClientes.CheckedItems(index).SubItems(1).Text & " - " & lvClientes.CheckedItems(index).SubItems(2).Text
                    .Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                    ' When the filter title label has text, it replaces the date range in the same
                    ' cell, row 7.
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then .Cells(7, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text

                End With

                ' The column headers go in row 9, which leaves row 8 blank; the first data record
                ' lands in row 10.
                Dim ina_fila_tabla As Integer = 9

                '**************************************************************
                '** BUSCO LA TABLA EN SQL, PARA OBTENER LOS DATOS SELECCIONADOS
                '**************************************************************

                Dim dt As New DataTable
                ' A fresh connection is made for each checked row and disposed by Using.
                ' SqlDataAdapter.Fill opens and closes it on its own.
                Using cnSQL As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The shared subquery becomes a derived table, VISTA, so the client filter
                    ' applies to its output columns. The filter values travel as parameters, not
                    ' as concatenated text.
                    Dim consulta As String = "SELECT * FROM (" & SUBCONSULTA_SQL() & ") AS VISTA " _
                    & "WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO" & _
                    " AND NUMERO_CLIENTE = @NUMERO_CLIENTE"

                    Using da As New SqlDataAdapter(consulta, cnSQL)
                        da.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", lvClientes.CheckedItems(index).SubItems(3).Text)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", lvClientes.CheckedItems(index).SubItems(1).Text)
                        da.Fill(dt)
                    End Using

                End Using

                'ENCABEZADOS
                For Col As Integer = 0 To dt.Columns.Count - 1
                    excelWorkSheet.Cells(ina_fila_tabla, Col + 1) = dt.Columns(Col).ColumnName
                Next

                ' Top and bottom borders frame the header row across exactly as many columns as
                ' the query returned.
                With excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla, 1), excelWorkSheet.Cells(ina_fila_tabla, dt.Columns.Count))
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

                ' Each cell is written by a separate interop call, so the time grows with rows
                ' times columns. Record Fila goes to row 10 + Fila.
                For Fila As Integer = 0 To dt.Rows.Count - 1
                    For Col As Integer = 0 To dt.Columns.Count - 1
                        excelWorkSheet.Cells(ina_fila_tabla + 1 + Fila, Col + 1) = dt.Rows(Fila).Item(dt.Columns(Col).ColumnName)
                    Next
                Next

                'CELDAS CON FORMATO A PUNTO MIL Y PUNTO DECIMAL
                For Col As Integer = 0 To dt.Columns.Count - 1
                    ' The thousands-and-decimals format is applied only to Decimal columns, over
                    ' the data rows. Example: 25 records cover rows 10 to 34.
                    If dt.Columns(Col).DataType Is GetType(Decimal) Then excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla + 1, Col + 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, Col + 1)).NumberFormat = "#,###,###,##0.00"
                Next

                For Col As Integer = 0 To dt.Columns.Count - 1
                    ' Right alignment starts at the header row (9) so that headers of Decimal
                    ' columns line up with their numbers.
                    If dt.Columns(Col).DataType Is GetType(Decimal) Then excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla, Col + 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, Col + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next

                ' A bottom border marks the end of the table: row 9 + Rows.Count, which is the
                ' header row itself when no records came back.
                With excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, dt.Columns.Count))
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' AutoFit starts at the table header, so the long title texts in rows 1 to 7 do
                ' not widen column A.
                excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla, 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count + 1, excelWorkSheet.Columns.Count)).Columns.AutoFit()

            Next


            ' The cursor is restored before SaveAs because SaveAs may show an error box.
            Me.Cursor = Cursors.Default

            'GUARDA EL ARCHIVO DE EXCEL
            Try
                ' A save failure is reported here and blocks only the opening of the file; the
                ' workbook is still closed in Finally.
                excelWorkBook.SaveAs(NOMBRE_LISTADO)
                bRespuesta = True
            Catch ex As Exception
                bRespuesta = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


            Finally
                ' Runs on success or on any exception, so Excel is asked to quit even when a query
                ' or a cell write fails.
                Me.Cursor = Cursors.Default
                If excelWorkBook IsNot Nothing Then excelWorkBook.Close()
                excelApp.Quit()
                excelApp = Nothing
            End Try

            ' Process.Start opens the saved file with the application associated with its
            ' extension.
            If bRespuesta Then Process.Start(NOMBRE_LISTADO)
            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Builds the same layout as ExcelPorCliente, one sheet per checked lvAlmacen row. Subitem 1 is
    ''' the warehouse number used as the only filter, and subitem 2 is shown beside it.
    ''' </summary>
    Private Sub ExcelPorAlmacen()

        Dim bRespuesta As Boolean = True

        Dim NOMBRE_LISTADO As String = ""


        '3) GENERA EL LISTADO EN EXCEL
        NOMBRE_LISTADO = "VENTAS POR ITEMS DE VENTA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt() = "XLSX"
        SaveDlg.FileName = NOMBRE_LISTADO
        SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)


        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            NOMBRE_LISTADO = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim excelApp As New Excel.Application
            Dim excelWorkBook As Excel.Workbook
            Dim excelWorkSheet As Excel.Worksheet

            ' The workbook is created before the Try, so if Workbooks.Add throws, this method's
            ' Finally block is never entered.
            excelWorkBook = excelApp.Workbooks.Add()

            Try
            excelApp.DisplayAlerts = False

            For index As Integer = 0 To lvAlmacen.CheckedItems.Count - 1


                If excelWorkBook.Worksheets.Count >= index + 1 Then
                    excelWorkSheet = excelWorkBook.Worksheets(index + 1)
                Else
                    ' As in ExcelPorCliente, a new sheet is added after the current last sheet
                    ' once the default sheets are used up.
                    excelWorkSheet = excelWorkBook.Worksheets.Add(, excelWorkBook.Worksheets(index), ,)
                End If


                'DATOS REGISTRO
                With excelWorkSheet
                    .Name = (index + 1).ToString

                    .Cells(1, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = Fenix_Datos_GT.oTABLA_CUITS.SELECT_CALLE(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_LOCALIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) & " - " & Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(Fenix_Datos_GT.oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
                    .Cells(3, 1) = "'CUIT: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT)


                    .Cells(5, 1) = "LISTADO DE REMITOS POR ITEM DE VENTA"
                    excelWorkSheet.Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle
                    ' Row 6 names the warehouse instead of a client; the rest of the header
                    ' matches the client export.
                    .Cells(6, 1) = "ALMACEN: " & lvAlmacen.CheckedItems(index).SubItems(1).Text & " - " & lvAlmacen.CheckedItems(index).SubItems(2).Text
                    .Cells(7, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                    If TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then .Cells(7, 1) = "TITULO: " & TituloFiltroToolStripStatusLabel.Text

                End With

                Dim ina_fila_tabla As Integer = 9

                '**************************************************************
                '** BUSCO LA TABLA EN SQL, PARA OBTENER LOS DATOS SELECCIONADOS
                '**************************************************************

                Dim dt As New DataTable
                Using cnSQL As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Filters the shared subquery by warehouse only, with no destinatario type
                    ' condition.
                    Dim consulta As String = "SELECT * FROM (" & SUBCONSULTA_SQL() & ") AS VISTA " _
                    & "WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN"

                    Using da As New SqlDataAdapter(consulta, cnSQL)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", lvAlmacen.CheckedItems(index).SubItems(1).Text)
                        da.Fill(dt)
                    End Using

                End Using

                'ENCABEZADOS
                For Col As Integer = 0 To dt.Columns.Count - 1
                    excelWorkSheet.Cells(ina_fila_tabla, Col + 1) = dt.Columns(Col).ColumnName
                Next

                With excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla, 1), excelWorkSheet.Cells(ina_fila_tabla, dt.Columns.Count))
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

                For Fila As Integer = 0 To dt.Rows.Count - 1
                    For Col As Integer = 0 To dt.Columns.Count - 1
                        ' Writes the data cell by cell from row 10, the same way as the client
                        ' export.
                        excelWorkSheet.Cells(ina_fila_tabla + 1 + Fila, Col + 1) = dt.Rows(Fila).Item(dt.Columns(Col).ColumnName)
                    Next
                Next

                'CELDAS CON FORMATO A PUNTO MIL Y PUNTO DECIMAL
                For Col As Integer = 0 To dt.Columns.Count - 1
                    If dt.Columns(Col).DataType Is GetType(Decimal) Then excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla + 1, Col + 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, Col + 1)).NumberFormat = "#,###,###,##0.00"
                Next

                For Col As Integer = 0 To dt.Columns.Count - 1
                    If dt.Columns(Col).DataType Is GetType(Decimal) Then excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla, Col + 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, Col + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next

                With excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count, dt.Columns.Count))
                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                ' The column widths fit the table only, leaving the header rows out.
                excelWorkSheet.Range(excelWorkSheet.Cells(ina_fila_tabla, 1), excelWorkSheet.Cells(ina_fila_tabla + dt.Rows.Count + 1, excelWorkSheet.Columns.Count)).Columns.AutoFit()

            Next


            Me.Cursor = Cursors.Default

            'GUARDA EL ARCHIVO DE EXCEL
            Try
                excelWorkBook.SaveAs(NOMBRE_LISTADO)
                bRespuesta = True
            Catch ex As Exception
                bRespuesta = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


            Finally
                Me.Cursor = Cursors.Default
                ' No Nothing check is needed because the workbook was created before the Try.
                excelWorkBook.Close()
                excelApp.Quit()
                excelApp = Nothing
            End Try

            If bRespuesta Then Process.Start(NOMBRE_LISTADO)
            ProcesandoToolStripStatusLabel.Text = ""

        End If

    End Sub

#End Region

#Region "CONTROLES"

    ''' <summary>
    ''' The toolbar exit button reuses the command button's handler, so both exits close the form
    ''' the same way.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The lists are rebuilt through PoblarListView on a tab change only when both date boxes hold
    ''' text that IsDate accepts. Otherwise the lists keep their current contents.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        If IsDate(txtFecha_desde.Text) AndAlso IsDate(txtFecha_hasta.Text) Then PoblarListView()
    End Sub

#End Region

End Class
