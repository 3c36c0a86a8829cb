' Exports sales invoice listings to an Excel workbook, with one worksheet for each item checked in
' a list view: business unit, VAT condition, customer or sale condition. Every export follows the
' same path. It checks that something is selected, asks for a file name and starts Excel through
' COM interop. Then, for each checked item, it runs the form's base query as a filtered subquery
' and passes the resulting table to oExportarExcel.Exportar with a title, a subtitle and the date
' range typed in the form. The methods share the form's SaveDlg, status label and cursor, and each
' one resets the cursor and status label whether it finishes or fails. The workbook is saved, and
' it is opened with the associated program only when SaveAs succeeds.
#Region "Imports"

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GALBERIX.ClassReportes
Imports Gma.QrCodeNet.Encoding
Imports System.Drawing.Imaging
Imports Fenix_Datos_GT

#End Region

Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Eventos Formulario"
#Region "Excel_por_unidad_negocio"
    ' Hoja por Unidad de negocio

    Private Sub Excel_por_unidad_negocio()

        ' Nothing is exported unless at least one business unit is checked. The method returns
        ' after the error message, before the save dialog opens, so no Excel instance is started.
        If lvUnidadNegocios.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los puntos de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' irO decides at the end whether the saved file is opened; it becomes False only when
        ' SaveAs throws.
        Dim irO As Boolean = True
        Dim vNombre_Archivo As String = ""

        vNombre_Archivo = "FACTURACION POR UNIDAD DE NEGOCIO"
        ' The dialog is shared with the other export methods, so its filter, extension, suggested
        ' name and starting folder are reset on every call. DefaultExt adds .XLSX when the user
        ' types a name without an extension.
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = vNombre_Archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        ' Any result other than Cancel continues the export; cancelling leaves the form untouched.
        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            vNombre_Archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            ' A new, hidden Excel instance is started for each export and a fresh workbook is
            ' added. The workbook holds as many blank sheets as Excel's own default setting, and
            ' the loop below reuses those before adding more.
            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            ' Suppresses Excel's own prompts, so SaveAs over a file already confirmed in SaveDlg,
            ' and the closes below, do not wait for an answer.
            oExcel.DisplayAlerts = False

            ' Any failure while building the sheets, whether in the query or the export, goes to
            ' the Catch below, which discards the workbook and rethrows to the caller.
            Try
            For x As Integer = 0 To lvUnidadNegocios.CheckedItems.Count - 1
                Dim vItem As ListViewItem = lvUnidadNegocios.CheckedItems(x)

                ' Excel worksheet indexes start at 1, so item x goes to sheet x + 1. Existing
                ' sheets are reused first. For example, if the workbook starts with one sheet and
                ' three units are checked, x = 0 uses sheet 1, while x = 1 and x = 2 each add a
                ' sheet.
                If oBooks.Worksheets.Count >= x + 1 Then
                    oSheet = oBooks.Worksheets(x + 1)
                Else
                    ' The new sheet goes after sheet x, the one just filled, so the sheets stay in
                    ' the same order as the checked items.
                    oSheet = oBooks.Worksheets.Add(, oBooks.Worksheets(x))
                End If

                ' Sheets are named by their 1-based position, so names never clash within one
                ' export; the unit number and name go in the sheet's subtitle instead. Any default
                ' sheets beyond the number of checked items keep their Excel names.
                oSheet.Name = (x + 1).ToString

                Dim data As New DataTable
                Dim sql As String

                ' A connection is created for each checked item and disposed as soon as its rows
                ' are read; Fill opens and closes it by itself.
                Using oSqlConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' CONSULTA_SQL supplies the base query, wrapped as a derived table so the
                    ' filter and ordering can be added without changing it. Rows come sorted by
                    ' date, then NUMERO1, voucher type and NUMERO2.
                    sql = "SELECT * FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " &
                          "WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO " &
                          "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using vAdapter As New SqlClient.SqlDataAdapter(sql, oSqlConn)
                        ' The second column of the list item holds the unit number. It is passed
                        ' as a text parameter, not concatenated into the SQL.
                        vAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", vItem.SubItems(1).Text)
                        vAdapter.Fill(data)
                    End Using
                End Using

                ' Writes the filtered rows into the sheet with a fixed title and a subtitle built
                ' from the unit number and name (the item's second and third columns). It also
                ' writes the date range exactly as typed in txtFecha_desde and txtFecha_hasta.
                oExportarExcel.Exportar(oSheet, _
                                        "LISTADO DE COMPROBANTES DE VENTA POR UNIDAD DE NEGOCIO", _
                                        "UNIDAD DE NEGOCIO: " & _
                                        vItem.SubItems(1).Text & " - " & vItem.SubItems(2).Text, _
                                        "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _
                                        data, _
                                        False)
            Next
            Catch
                ' Restores the cursor and status label before rethrowing, because the normal reset
                ' further down is skipped.
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                ' Closes without saving and quits Excel, so a failed export leaves no half-written
                ' workbook open. The bare Throw keeps the original exception and its stack.
                oBooks.Close(False)
                oExcel.Quit()
                Throw
            End Try


            ' The cursor returns to normal before saving, so any SaveAs error message appears with
            ' the default cursor.
            Me.Cursor = Cursors.Default
            Try
                ' The path comes from SaveDlg as chosen or typed. A failure here, such as a file
                ' locked by another program, is reported and only stops the file from being
                ' opened; the workbook is still closed.
                oBooks.SaveAs(vNombre_Archivo)
                irO = True
            Catch ex As Exception
                irO = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Excel is closed and quit whether or not the save worked; with DisplayAlerts False,
            ' Close does not prompt about an unsaved workbook.
            oBooks.Close()
            oExcel.Quit()
            oExcel = Nothing

            ' Opens the saved file through the shell, so it appears in whatever program is
            ' associated with .XLSX files.
            If irO = True Then
                Process.Start(vNombre_Archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub


#End Region

#Region "Excel_por_condicion_iva"

    ''' <summary>
    ''' Same flow as the business-unit export, but filtered on CONDICION_IVA, with one sheet for
    ''' each checked VAT condition.
    ''' </summary>
    Private Sub Excel_por_condicion_iva()

        ' Returns before any dialog or Excel instance is created when no VAT condition is checked.
        If lvCondicion_iva.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione la condición de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim irO As Boolean = True
        Dim vNombre_Archivo As String = ""

        vNombre_Archivo = "FACTURACION POR CONDICION IVA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = vNombre_Archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            vNombre_Archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            oExcel.DisplayAlerts = False

            Try
            For x As Integer = 0 To lvCondicion_iva.CheckedItems.Count - 1
                Dim vItem As ListViewItem = lvCondicion_iva.CheckedItems(x)

                If oBooks.Worksheets.Count >= x + 1 Then
                    oSheet = oBooks.Worksheets(x + 1)
                Else
                    ' As in the other exports, a sheet is added after the previous one only once
                    ' the workbook's default sheets are used up.
                    oSheet = oBooks.Worksheets.Add(, oBooks.Worksheets(x))
                End If

                oSheet.Name = (x + 1).ToString

                Dim data As New DataTable
                Dim sql As String

                Using oSqlConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sql = "SELECT * FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " &
                          "WHERE CONDICION_IVA = @CONDICION_IVA " &
                          "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using vAdapter As New SqlClient.SqlDataAdapter(sql, oSqlConn)
                        ' SubItems(1) is the value compared against CONDICION_IVA in the query's
                        ' rows.
                        vAdapter.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", vItem.SubItems(1).Text)
                        vAdapter.Fill(data)
                    End Using
                End Using

                ' Unlike the unit and customer sheets, this subtitle shows only the item's third
                ' column (SubItems(2)), not the code used as the filter.
                oExportarExcel.Exportar(oSheet, _
                                        "LISTADOS DE FACTURACION POR CONDICION DE IVA", _
                                        "CONDICION: " & vItem.SubItems(2).Text, _
                                        "DESDE: " & txtFecha_desde.Text & " - " & _
                                        "HASTA: " & txtFecha_hasta.Text, _
                                        data, _
                                        False)
            Next
            Catch
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                ' Discards the unsaved workbook and ends Excel before the exception reaches the
                ' caller.
                oBooks.Close(False)
                oExcel.Quit()
                Throw
            End Try


            Me.Cursor = Cursors.Default
            Try
                oBooks.SaveAs(vNombre_Archivo)
                irO = True
            Catch ex As Exception
                irO = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            oBooks.Close()
            oExcel.Quit()
            oExcel = Nothing

            If irO = True Then
                Process.Start(vNombre_Archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub

#End Region

#Region "Excel_por_cliente"

    ''' <summary>
    ''' Customer version of the export: one sheet for each checked customer, filtered on
    ''' NUMERO_CLIENTE.
    ''' </summary>
    Private Sub Excel_por_cliente()

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim irO As Boolean = True
        Dim vNombre_Archivo As String = ""

        vNombre_Archivo = "FACTURACION POR CLIENTE"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = vNombre_Archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            vNombre_Archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            oExcel.DisplayAlerts = False

            Try
            ' CheckedItems are read in list order, so sheet 1 holds the first checked customer
            ' shown in lvClientes.
            For x As Integer = 0 To lvClientes.CheckedItems.Count - 1
                Dim vItem As ListViewItem = lvClientes.CheckedItems(x)

                If oBooks.Worksheets.Count >= x + 1 Then
                    oSheet = oBooks.Worksheets(x + 1)
                Else
                    oSheet = oBooks.Worksheets.Add(, oBooks.Worksheets(x))
                End If

                oSheet.Name = (x + 1).ToString

                Dim data As New DataTable
                Dim sql As String

                Using oSqlConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sql = "SELECT * FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " &
                          "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE " &
                          "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using vAdapter As New SqlClient.SqlDataAdapter(sql, oSqlConn)
                        ' The customer number from the item's second column is the filter value.
                        vAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", vItem.SubItems(1).Text)
                        vAdapter.Fill(data)
                    End Using
                End Using

                ' The subtitle repeats the customer number and the third column's text, so each
                ' numbered sheet can be traced back to its customer.
                oExportarExcel.Exportar(oSheet, _
                                        "LISTADOS DE COMPROBANTES DE VENTAS POR CLIENTE", _
                                        "CLIENTE: " & vItem.SubItems(1).Text & _
                                        " - " & vItem.SubItems(2).Text, _
                                        "DESDE: " & txtFecha_desde.Text & _
                                        " - HASTA: " & txtFecha_hasta.Text, _
                                        data, _
                                        False)
            Next
            Catch
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                oBooks.Close(False)
                oExcel.Quit()
                Throw
            End Try


            Me.Cursor = Cursors.Default
            Try
                ' A failed save shows Excel's message and leaves irO False, so the file is not
                ' opened.
                oBooks.SaveAs(vNombre_Archivo)
                irO = True
            Catch ex As Exception
                irO = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            oBooks.Close()
            oExcel.Quit()
            oExcel = Nothing

            If irO = True Then
                Process.Start(vNombre_Archivo)
            End If

            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub

#End Region

#Region "Excel_por_condicion_venta"

    ''' <summary>
    ''' Sale-condition version of the export: filtered on CONDICION_VENTA, with one sheet for each
    ''' checked condition.
    ''' </summary>
    Private Sub Excel_por_condicion_venta()

        If lvCondicion_venta.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione la condición de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim irO As Boolean = True
        Dim vNombre_Archivo As String = ""

        vNombre_Archivo = "FACTURACION POR CONDICION DE VENTA"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = vNombre_Archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        If SaveDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then

            vNombre_Archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

            oExcel.DisplayAlerts = False

            Try
            For x As Integer = 0 To lvCondicion_venta.CheckedItems.Count - 1
                Dim vItem As ListViewItem = lvCondicion_venta.CheckedItems(x)

                If oBooks.Worksheets.Count >= x + 1 Then
                    oSheet = oBooks.Worksheets(x + 1)
                Else
                    oSheet = oBooks.Worksheets.Add(, oBooks.Worksheets(x))
                End If

                oSheet.Name = (x + 1).ToString

                Dim data As New DataTable
                Dim sql As String

                Using oSqlConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Wraps the base query the same way as the other exports; only the alias of
                    ' the derived table differs, which does not change the rows returned.
                    sql = "SELECT * FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SLQ " &
                          "WHERE CONDICION_VENTA = @CONDICION_VENTA " &
                          "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using vAdapter As New SqlClient.SqlDataAdapter(sql, oSqlConn)
                        vAdapter.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", vItem.SubItems(1).Text)
                        vAdapter.Fill(data)
                    End Using
                End Using

                ' As with VAT conditions, only the third column's text appears in the subtitle.
                oExportarExcel.Exportar(oSheet, _
                                        "LISTADOS DE FACTURACION POR CONDICION DE VENTA", _
                                        "CONDICION VENTA: " & _
                                        vItem.SubItems(2).Text, _
                                        "DESDE: " & txtFecha_desde.Text & _
                                        " - HASTA: " & txtFecha_hasta.Text, _
                                        data, _
                                        False)
            Next
            Catch
                Me.Cursor = Cursors.Default
                ProcesandoToolStripStatusLabel.Text = ""
                oBooks.Close(False)
                oExcel.Quit()
                Throw
            End Try


            Me.Cursor = Cursors.Default
            Try
                oBooks.SaveAs(vNombre_Archivo)
                irO = True
            Catch ex As Exception
                irO = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            oBooks.Close()
            oExcel.Quit()
            oExcel = Nothing

            If irO = True Then
                ' Reached only when irO is True, that is, after SaveAs succeeded.
                Process.Start(vNombre_Archivo)
            End If

            ' Clears the status label on the normal path; the Catch above clears it on failure.
            ProcesandoToolStripStatusLabel.Text = ""
        End If

    End Sub

#End Region

#End Region

#Region "Controles graficos"
#End Region

End Class
