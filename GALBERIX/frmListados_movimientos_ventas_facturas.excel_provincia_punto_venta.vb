' Exports the sales invoice listing to Excel and clears list selections on the form. The export
' button checks both date boxes and the hardware key, then picks an exporter by the Name of the
' selected tab. Each exporter shown here follows the same steps. It asks for a file name and
' starts an Excel instance. For each checked list item it writes one worksheet, filled by a
' parameterised query over CONSULTA_SQL and laid out by oExportarExcel.Exportar. It then saves,
' closes Excel and opens the file. All exporters share SaveDlg, the status label, the form cursor
' and the two date boxes.
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unchecks every item in the list shown on the current tab; tabs with no case here, such as
    ''' the no-grouping, province and establishment tabs, are left unchanged.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click

        ' Tabs are matched by their designer Name string, so renaming a tab page silently turns
        ' this handler into a no-op for it.
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageCliente"

                For Each li As ListViewItem In lvClientes.Items
                    li.Checked = False
                Next

            Case "TabPagePuntoVenta"

                For Each li As ListViewItem In lvPuntos_de_venta.Items
                    li.Checked = False
                Next
            Case "TabPageCondicionIVA"

                For Each li As ListViewItem In lvCondicion_iva.Items
                    li.Checked = False
                Next
            Case "TabPageCondicionVenta"

                For Each li As ListViewItem In lvCondicion_venta.Items
                    li.Checked = False
                Next
            Case "TabPageMes"

                For Each li As ListViewItem In lvPorMes.Items
                    li.Checked = False
                Next
            Case "TabPageVendedor"

                For Each li As ListViewItem In lvVendedores.Items
                    li.Checked = False
                Next
            Case "TabPageUnidadNegocio"

                For Each li As ListViewItem In lvUnidadNegocios.Items
                    li.Checked = False
                Next
        End Select

    End Sub

    Private Sub ExcelToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExcelToolStripButton.Click

        ' Both dates must parse before anything else runs; the first invalid box gets focus and
        ' the export stops.
        If IsDate(Me.txtFecha_desde.Text) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Me.txtFecha_desde.Focus()
            Exit Sub
        End If

        If IsDate(Me.txtFecha_hasta.Text) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Me.txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' A False result ends the export here without any message from this method.
        If VerificarConexionHARDKey() = False Then
            Exit Sub
        End If

        ' Same tab-name dispatch as the deselect handler; a tab with no case here exports nothing.
        Select Case Me.tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                Excel_no_agrupado()

            Case "TabPageCliente"

                Excel_por_cliente()

            Case "TabPagePuntoVenta"

                Excel_por_punto_venta()

            Case "TabPageCondicionIVA"

                Excel_por_condicion_iva()

            Case "TabPageCondicionVenta"

                Excel_por_condicion_venta()

            Case "TabPageProvincia"

                Excel_por_provincia()

            Case "TabPageMes"

                Excel_por_mes()

            Case "TabPageVendedor"

                Excel_por_vendedor()

            Case "TabPageUnidadNegocio"

                Excel_por_unidad_negocio()

            Case "TabPageEstablecimiento"
                Excel_por_establecimiento()

        End Select


    End Sub

    ''' <summary>
    ''' Writes one worksheet per checked province, each holding the rows of CONSULTA_SQL whose
    ''' CODIGO_PROVINCIA matches that item.
    ''' </summary>
    Private Sub Excel_por_provincia()

        ' At least one checked item is required; with none, no dialog or Excel instance is
        ' created.
        If lvPorProvincia.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione la condición de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim exportar_OK As Boolean = True

        Dim nombreArchivoAGuardar As String = ""

        nombreArchivoAGuardar = "FACTURACION POR PROVINCIA"

        ' DefaultExt makes the dialog append .XLSX when the user types a bare name.
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = nombreArchivoAGuardar
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Any dialog result other than Cancel proceeds with the export.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            nombreArchivoAGuardar = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim objExcel As New Microsoft.Office.Interop.Excel.Application

            Dim objBooK As Microsoft.Office.Interop.Excel.Workbook = objExcel.Workbooks.Add
            ' With alerts off, Excel uses its default answer for prompts during the run, so SaveAs
            ' replaces an existing file without asking.
            objExcel.DisplayAlerts = False

            Try
            For i = 0 To lvPorProvincia.CheckedItems.Count - 1

                Dim li As ListViewItem = lvPorProvincia.CheckedItems(i)

                Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet

                ' A new workbook already holds Excel's default sheets, which are reused before
                ' more are added. Example with one default sheet and three items: i=0 uses sheet
                ' 1, i=1 adds after Worksheets(1), i=2 adds after Worksheets(2). Default sheets
                ' beyond the checked count stay empty in the saved file.
                If objBooK.Worksheets.Count >= i + 1 Then
                    objSheet = objBooK.Worksheets(i + 1)
                Else
                    objSheet = objBooK.Worksheets.Add(, objBooK.Worksheets(i))
                End If

                ' Sheet names are the 1-based position among checked items, so they never collide
                ' within the workbook.
                objSheet.Name = (i + 1).ToString

                Dim tabla As New DataTable
                ' A new connection is used per item; Fill opens and closes it itself.
                Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    ' CONSULTA_SQL is wrapped as a derived table, so its select list must expose
                    ' CODIGO_PROVINCIA, FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2 for this
                    ' outer filter and sort.
                    Dim consulta_sql As String = "SELECT * " &
                                                 "FROM (" & Me.CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " &
                                                 "WHERE CODIGO_PROVINCIA = @CODIGO_PROVINCIA " &
                                                 "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using da As New SqlClient.SqlDataAdapter(consulta_sql, cnn)
                        ' SubItems(1) holds the province code used as the filter; AddWithValue
                        ' passes it as a string, leaving any type conversion to SQL Server.
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", li.SubItems(1).Text)
                        da.Fill(tabla)
                    End Using
                End Using

                ' SubItems(2) supplies the province shown in the sheet heading, and the date range
                ' is printed exactly as typed.
                oExportarExcel.Exportar(objSheet,
                                        "LISTADOS DE FACTURACION POR PROVINCIA",
                                        "PROVINCIA: " + li.SubItems(2).Text,
                                        "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text,
                                        tabla, False)
            Next
            Catch
                ' Any failure while building sheets restores the cursor and status label, closes
                ' the workbook and quits Excel, then rethrows to the caller.
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                objBooK.Close()
                objExcel.Quit()
                objExcel = Nothing
                Throw
            End Try

            ' The cursor is reset before SaveAs so a save error message appears with a normal
            ' cursor.
            Me.Cursor = Cursors.Default

            Try
                ' A failed save is reported here and clears exportar_OK, so the file is not opened
                ' afterwards.
                objBooK.SaveAs(nombreArchivoAGuardar)
                exportar_OK = True

            Catch ex As Exception
                exportar_OK = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            ' Excel is closed whether or not the save succeeded.
            objBooK.Close()
            objExcel.Quit()
            objExcel = Nothing

            If exportar_OK = True Then
                ' Opens the saved file with the application associated with its extension.
                Process.Start(nombreArchivoAGuardar)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the province export, filtering CONSULTA_SQL by NUMERO1 for each checked point
    ''' of sale.
    ''' </summary>
    Private Sub Excel_por_punto_venta()

        ' At least one checked point of sale is required before the save dialog is shown.
        If lvPuntos_de_venta.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los puntos de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim exportar_OK As Boolean = True

        Dim nombreArchivoAGuardar As String = ""

        nombreArchivoAGuardar = "FACTURACION POR PUNTO DE VENTA"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = nombreArchivoAGuardar
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            nombreArchivoAGuardar = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim objExcel As New Microsoft.Office.Interop.Excel.Application

            Dim objBooK As Microsoft.Office.Interop.Excel.Workbook = objExcel.Workbooks.Add
            objExcel.DisplayAlerts = False

            Try
            For i = 0 To lvPuntos_de_venta.CheckedItems.Count - 1

                Dim li As ListViewItem = lvPuntos_de_venta.CheckedItems(i)

                Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet

                ' Reuses default sheets first, then adds each new sheet after the previous item's
                ' sheet, as in the province export.
                If objBooK.Worksheets.Count >= i + 1 Then
                    objSheet = objBooK.Worksheets(i + 1)
                Else
                    objSheet = objBooK.Worksheets.Add(, objBooK.Worksheets(i))
                End If

                objSheet.Name = (i + 1).ToString

                Dim tabla As New DataTable
                Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    ' The derived table must expose NUMERO1 plus the sort columns.
                    Dim consulta_sql As String = "SELECT * " &
                                                 "FROM (" & Me.CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " &
                                                 "WHERE NUMERO1 = @NUMERO1 " &
                                                 "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using da As New SqlClient.SqlDataAdapter(consulta_sql, cnn)
                        ' The point-of-sale number in SubItems(1) is both the filter value and,
                        ' below, the heading text, so the heading always names the rows on that
                        ' sheet.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO1", li.SubItems(1).Text)
                        da.Fill(tabla)
                    End Using
                End Using

                oExportarExcel.Exportar(objSheet,
                                        "LISTADO DE COMPROBANTES DE VENTA POR PUNTO DE VENTA",
                                        "PUNTO DE VENTA: " + li.SubItems(1).Text,
                                        "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text,
                                        tabla, False)
            Next
            Catch
                ' Cleanup on a failure during sheet building mirrors the province export before
                ' rethrowing.
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                objBooK.Close()
                objExcel.Quit()
                objExcel = Nothing
                Throw
            End Try

            Me.Cursor = Cursors.Default

            Try
                ' exportar_OK is cleared when SaveAs fails, which skips opening the file.
                objBooK.SaveAs(nombreArchivoAGuardar)
                exportar_OK = True

            Catch ex As Exception
                exportar_OK = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            ' The workbook and Excel are closed after the save attempt in every case.
            objBooK.Close()
            objExcel.Quit()
            objExcel = Nothing

            If exportar_OK = True Then
                Process.Start(nombreArchivoAGuardar)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Same flow again, one sheet per checked establishment, filtered on NUMERO_ESTABLECIMIENTO.
    ''' </summary>
    Private Sub Excel_por_establecimiento()

        ' Nothing is exported unless at least one establishment is checked.
        If lvEstablecimiento.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los puntos de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim exportar_OK As Boolean = True

        Dim nombreArchivoAGuardar As String = ""

        nombreArchivoAGuardar = "FACTURACION POR ESTABLECIMIENTO"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"

        SaveDlg.FileName = nombreArchivoAGuardar
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            nombreArchivoAGuardar = SaveDlg.FileName

            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim objExcel As New Microsoft.Office.Interop.Excel.Application

            Dim objBooK As Microsoft.Office.Interop.Excel.Workbook = objExcel.Workbooks.Add
            objExcel.DisplayAlerts = False

            Try
            For i = 0 To lvEstablecimiento.CheckedItems.Count - 1

                Dim li As ListViewItem = lvEstablecimiento.CheckedItems(i)

                Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet

                ' Sheet reuse and insertion follow the same 1-based indexing as the other
                ' exporters.
                If objBooK.Worksheets.Count >= i + 1 Then
                    objSheet = objBooK.Worksheets(i + 1)
                Else
                    objSheet = objBooK.Worksheets.Add(, objBooK.Worksheets(i))
                End If

                objSheet.Name = (i + 1).ToString

                Dim tabla As New DataTable
                Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    ' The derived table must expose NUMERO_ESTABLECIMIENTO along with FECHA,
                    ' NUMERO1, TIPO_COMPROBANTE and NUMERO2.
                    Dim consulta_sql As String = "SELECT * " &
                                                 "FROM (" & Me.CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " &
                                                 "WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO " &
                                                 "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using da As New SqlClient.SqlDataAdapter(consulta_sql, cnn)
                        ' SubItems(1) holds the establishment number matched against
                        ' NUMERO_ESTABLECIMIENTO.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", li.SubItems(1).Text)
                        da.Fill(tabla)
                    End Using
                End Using

                ' The heading joins the establishment number in SubItems(1) and its text in
                ' SubItems(2) with a dash.
                oExportarExcel.Exportar(objSheet,
                                        "LISTADOS DE FACTURACION POR ESTABLECIMIENTO",
                                        "ESTABLECIMIENTO: " + li.SubItems(1).Text + " - " + li.SubItems(2).Text,
                                        "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text,
                                        tabla, False)
            Next
            Catch
                ' On failure the UI state is restored and Excel is shut down before the exception
                ' propagates.
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                objBooK.Close()
                objExcel.Quit()
                objExcel = Nothing
                Throw
            End Try

            Me.Cursor = Cursors.Default

            Try
                ' Save errors are shown to the user instead of propagating, unlike errors raised
                ' while building sheets.
                objBooK.SaveAs(nombreArchivoAGuardar)
                exportar_OK = True

            Catch ex As Exception
                exportar_OK = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)

            End Try

            objBooK.Close()
            objExcel.Quit()
            objExcel = Nothing

            ' Only a successful save opens the file.
            If exportar_OK = True Then
                Process.Start(nombreArchivoAGuardar)
            End If

            ProcesandoToolStripStatusLabel.Text = ""

        End If
    End Sub

End Class
