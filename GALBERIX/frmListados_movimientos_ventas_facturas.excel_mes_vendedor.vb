' Builds Excel workbooks from the sales-invoice query and manages the date range and filter that
' shape that query. Each export method asks for an .xlsx path and starts Excel through Office
' interop. It then fills worksheets from SQL Server (one per checked list entry, plus a summary
' sheet for the monthly export), saves, quits Excel in a Finally block and opens the saved file.
' All queries wrap the text returned by CONSULTA_SQL, which reads the two date boxes and the
' shared SQL_WHERE at call time, so both dates must parse before any export runs. The menu
' handlers set those dates or the filter and then call PoblarListView, while typing in a date box
' only clears lvActualizados.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oVENTAS_FACTURAS
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the checked months to one workbook: a summary sheet with per-month sums, followed by
    ''' one detail sheet per checked month. Nothing happens when no month is checked or when the
    ''' save dialog is cancelled.
    ''' </summary>
    Private Sub Excel_por_mes()
        If lvPorMes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el/los meses.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '-------------------------------------------------------------
        Dim bReturn As Boolean = True
        Dim sDatos_archivo As String = ""
        ' Default name suggested in the dialog; once the dialog is confirmed it is replaced by the
        ' full path the user chose.
        sDatos_archivo = "FACTURACION POR MES"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sDatos_archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Any result other than Cancel proceeds, and the chosen path is kept in sDatos_archivo for
        ' SaveAs and for opening the file afterwards.
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            '-------------------------------------------------------------
            sDatos_archivo = SaveDlg.FileName
            '-------------------------------------------------------------
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            '----------------------------------------------
            Dim appl As Microsoft.Office.Interop.Excel.Application
            appl = New Microsoft.Office.Interop.Excel.Application()
            ' The Finally below resets the cursor and quits Excel whether the export succeeds or
            ' throws. An exception from a query or an export is not caught here; it reaches the
            ' caller after Excel quits, skipping the file opening and the status clear.
            Try
            Dim wkbk As Microsoft.Office.Interop.Excel.Workbook = appl.Workbooks.Add()
            ' With Excel prompts off, neither SaveAs over an existing file nor Close on the
            ' workbook stops to ask the user.
            appl.DisplayAlerts = False
            Dim wksh As Microsoft.Office.Interop.Excel.Worksheet
            '-------------------------------------------------------------------------------
            Dim rango As Integer

            '-------------------------------------------------------------------------------
            '///////////////////////////////////////////////////////////////////////////////
            '///////////////////////////////////////////////////////////////////////////////
            Dim oExportarExcel_RESUMEN = New ClassExportarHojaExcel
            ' Each first argument repeats a column alias from sSELECT_Resumen, but the
            ' registration order differs from the SELECT list (NO GRAVADO comes before IVA here,
            ' after it in the query). Renaming an alias therefore means changing both places.
            oExportarExcel_RESUMEN.AgregarCampo("MES", "MES", "IZQUIERDA", False, "")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_GRAVADO", "GRAVADO", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_EXENTO", "EXENTO", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_NO_GRAVADO", "NO GRAVADO", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_IVA", "IVA", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_PERCEPCION_IVA", "PERCEPCION IVA", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_PERCEPCION_IIBB", "PERCEPCION IIBB", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_PERCEPCION_MUNICIPAL", "PERCEPCION MUNICIPAL", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_IMPUESTOS_INTERNOS", "IMPUESTOS INTERNOS", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_IMPUESTO_ICLYGN", "IMPUESTO ITC", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_IMPUESTO_TH", "IMPUESTO DIOXIDO CARBONO", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_TASA_FORESTAL", "TASA FORESTAL", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_PERCEPCION_IVA_NO_CATEGORIZADO", "PERCEPCION IVA NO CATEGORIZADO", "DERECHA", True, "###,###,##0.00")
            oExportarExcel_RESUMEN.AgregarCampo("MONTO_TOTAL", "TOTAL", "DERECHA", True, "###,###,##0.00")
            '///////////////////////////////////////////////////////////////////////////////
            Dim sSELECT_Resumen As String
            ' Runs the full filtered invoice query as a subquery and adds up every amount per MES,
            ' giving one row per month in ascending MES order. The summary covers every month in
            ' the date range and filter, not only the checked ones.
            sSELECT_Resumen = "SELECT MES, " & _
                               "SUM(MONTO_GRAVADO) AS MONTO_GRAVADO, " & _
                               "SUM(MONTO_EXENTO) AS MONTO_EXENTO, " & _
                               "SUM(MONTO_IVA) AS MONTO_IVA, " & _
                               "SUM(MONTO_NO_GRAVADO) AS MONTO_NO_GRAVADO, " & _
                               "SUM(MONTO_PERCEPCION_IVA) AS MONTO_PERCEPCION_IVA, " & _
                               "SUM(MONTO_PERCEPCION_IIBB) AS MONTO_PERCEPCION_IIBB, " & _
                               "SUM(MONTO_PERCEPCION_MUNICIPAL) AS MONTO_PERCEPCION_MUNICIPAL, " & _
                               "SUM(MONTO_IMPUESTOS_INTERNOS) AS MONTO_IMPUESTOS_INTERNOS, " & _
                               "SUM(MONTO_IMPUESTO_ICLYGN) AS MONTO_IMPUESTO_ICLYGN, " & _
                               "SUM(MONTO_IMPUESTO_TH) AS MONTO_IMPUESTO_TH, " & _
                               "SUM(MONTO_PERCEPCION_IVA_NO_CATEGORIZADO) AS MONTO_PERCEPCION_IVA_NO_CATEGORIZADO, " & _
                               "SUM(MONTO_TASA_FORESTAL) AS MONTO_TASA_FORESTAL, " & _
                               "SUM(MONTO_TOTAL) AS MONTO_TOTAL " & _
                               "FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " & _
                               "GROUP BY MES " & _
                               "ORDER BY MES"
            '-------------------------------------------------------------------------------
            'Hoja--------------------------------------------------------------------------
            rango = 1
            ' Sheet 1 of a new workbook always exists, so it is reused as the summary sheet.
            wksh = wkbk.Worksheets(rango)
            wksh.Name = "RESUMIDO"
            Dim dtResumen As New DataTable()
            ' The adapter opens and closes its own connection from the connection string during
            ' Fill.
            Using oDataAdapter As New SqlClient.SqlDataAdapter(sSELECT_Resumen, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oDataAdapter.Fill(dtResumen)
            End Using
            oExportarExcel_RESUMEN.Exportar(wksh, "LISTADOS DE FACTURACION POR CONDICION POR MES", "RESUMEN", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, dtResumen, False)
            Dim Z As Integer
            '-----------------------------------
            For Z = 0 To lvPorMes.CheckedItems.Count - 1
                ' Detail sheets are written with the form's oExportarExcel, not the local summary
                ' exporter, so their columns follow that shared object rather than the list
                ' registered above.
                With lvPorMes.CheckedItems.Item(Z)
                    '-----------------------------------------------------------------------------------
                    If wkbk.Worksheets.Count >= Z + 2 Then
                        wksh = wkbk.Worksheets(Z + 2)
                    Else
                        wksh = wkbk.Worksheets.Add(, wkbk.Worksheets(Z + 1))
                    End If
                    ' Sheets are named by position ("1", "2", ...) in check order; the month text
                    ' is passed to Exportar instead.
                    wksh.Name = (Z + 1).ToString
                    '-----------------------------------------------------------------------------------
                    Dim dtMES As New DataTable()
                    Dim sSELECT As String
                    ' Builds a "YYYY/MM" key from each row's FECHA: STR pads the number, LTRIM
                    ' strips the padding, and RIGHT('00' + month, 2) zero-pads, so month 3 becomes
                    ' "03". Only rows whose key equals SubItems(1) of the checked item are kept,
                    ' so that column must use the same format.
                    sSELECT = "SELECT * " & _
                                   "FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " & _
                                   "WHERE LTRIM(STR(YEAR(FECHA))) + '/' + " & _
                                           "RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @MES " & _
                                   "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                    Using oDataAdapter As New SqlClient.SqlDataAdapter(sSELECT, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' The month text goes in as a parameter rather than being concatenated
                        ' into the statement.
                        oDataAdapter.SelectCommand.Parameters.AddWithValue("@MES", .SubItems(1).Text)
                        oDataAdapter.Fill(dtMES)
                    End Using

                    '-------------------------------------------------------------------------------
                    'Hoja--------------------------------------------------------------------------
                    oExportarExcel.Exportar(wksh, _
                                            "LISTADOS DE FACTURACION POR CONDICION POR MES", _
                                           "MES: " & .SubItems(1).Text, _
                                           "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _
                                           dtMES, False)
                End With
            Next
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            Me.Cursor = Cursors.Default
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            Try
                ' Only a SaveAs failure is caught here: the message is shown and bReturn = False
                ' keeps the file from being opened below.
                wkbk.SaveAs(sDatos_archivo)
                bReturn = True
            Catch ex As Exception
                bReturn = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The workbook is closed whether or not the save worked; with alerts off, an unsaved
            ' workbook closes without a prompt.
            wkbk.Close()
            Finally
                Me.Cursor = Cursors.Default
                ' Quitting inside Finally ends the Excel instance started above even when an
                ' exception leaves the Try.
                appl.Quit()
            End Try
            appl = Nothing
            '-------------------------------------------------------------
            If bReturn Then
                ' Opens the saved file with the program associated with .xlsx files.
                Process.Start(sDatos_archivo)
            End If
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Writes every row of the filtered invoice query to the first sheet of a new workbook and
    ''' needs no selection in the list views. The save, quit and open steps follow the same pattern
    ''' as Excel_por_mes.
    ''' </summary>
    Private Sub Excel_no_agrupado()
        '-------------------------------------------------------------
        Dim bReturn As Boolean = True
        Dim sDatos_archivo As String = ""
        sDatos_archivo = "FACTURACION NO AGRUPADO"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sDatos_archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            '-------------------------------------------------------------
            sDatos_archivo = SaveDlg.FileName
            '-------------------------------------------------------------
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            '----------------------------------------------
            Dim appl As Microsoft.Office.Interop.Excel.Application
            appl = New Microsoft.Office.Interop.Excel.Application()
            Try
            Dim wkbk As Microsoft.Office.Interop.Excel.Workbook = appl.Workbooks.Add()
            appl.DisplayAlerts = False
            Dim wksh As Microsoft.Office.Interop.Excel.Worksheet
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            'Hoja--------------------------------------------------------------------------
            wksh = wkbk.Sheets(1)
            Dim dtVENTAS As New DataTable()
            ' Here the connection is created explicitly and handed to the adapter, which opens it
            ' for Fill and closes it again; the outer Using disposes it.
            Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim sSELECT As String
                ' Same ORDER BY as the detail sheets of the other two exports, so all listings
                ' share one row order.
                sSELECT = "SELECT * FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                Using oDataAdapter As New SqlClient.SqlDataAdapter(sSELECT, oConexion)
                    oDataAdapter.Fill(dtVENTAS)
                End Using
            End Using
            oExportarExcel.Exportar(wksh, "LISTADO DE COMPROBANTES DE VENTA", "", "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, dtVENTAS, False)
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            Me.Cursor = Cursors.Default
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            Try
                wkbk.SaveAs(sDatos_archivo)
                bReturn = True
            Catch ex As Exception
                bReturn = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            wkbk.Close()
            Finally
                Me.Cursor = Cursors.Default
                appl.Quit()
            End Try
            appl = Nothing
            '-------------------------------------------------------------
            If bReturn Then
                Process.Start(sDatos_archivo)
            End If
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Exports one sheet per checked entry in lvVendedores. There is no summary sheet, so detail
    ''' sheets start at position 1.
    ''' </summary>
    Private Sub Excel_por_vendedor()
        If lvVendedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione la condición de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '-------------------------------------------------------------
        Dim bReturn As Boolean = True
        Dim sDatos_archivo As String = ""
        sDatos_archivo = "FACTURACION POR VENDEDOR"
        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = sDatos_archivo
        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        If SaveDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            '-------------------------------------------------------------
            sDatos_archivo = SaveDlg.FileName
            '-------------------------------------------------------------
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor
            '----------------------------------------------
            Dim appl As Microsoft.Office.Interop.Excel.Application
            appl = New Microsoft.Office.Interop.Excel.Application()
            Try
            Dim wkbk As Microsoft.Office.Interop.Excel.Workbook = appl.Workbooks.Add()
            appl.DisplayAlerts = False
            Dim wksh As Microsoft.Office.Interop.Excel.Worksheet
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            '-------------------------------------------------------------------------------
            'Hoja--------------------------------------------------------------------------
            With lvVendedores
                Dim Z As Integer
                '-----------------------------------
                For Z = 0 To .CheckedItems.Count - 1
                    With .CheckedItems.Item(Z)
                        '-----------------------------------------------------------------------------------
                        If wkbk.Worksheets.Count >= Z + 1 Then
                            wksh = wkbk.Worksheets(Z + 1)
                        Else
                            wksh = wkbk.Worksheets.Add(, wkbk.Worksheets(Z))
                        End If
                        wksh.Name = (Z + 1).ToString
                        '-----------------------------------------------------------------------------------
                        Dim dtMES As New DataTable()
                        Dim sSELECT As String
                        sSELECT = "SELECT * " & _
                                       "FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL " & _
                                       "WHERE ISNULL(NUMERO_VENDEDOR, 0) = @NUMERO_VENDEDOR " & _
                                       "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                        Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            Using oDataAdapter As New SqlClient.SqlDataAdapter(sSELECT, oConexion)
                                ' The vendor number is passed as a string parameter taken from the
                                ' second column of the checked item; the third column only appears
                                ' in the sheet heading.
                                oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", .SubItems(1).Text)
                                oDataAdapter.Fill(dtMES)
                            End Using
                        End Using
                        '-------------------------------------------------------------------------------
                        'Hoja--------------------------------------------------------------------------
                        oExportarExcel.Exportar(wksh, _
                                               "LISTADO DE COMPROBANTES DE VENTA POR VENDEDOR", _
                                               "VENDEDOR: " & .SubItems(1).Text & " - " & .SubItems(2).Text, _
                                               "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text, _
                                               dtMES, False)
                    End With
                Next
            End With
            '-------------------------------------------------------------------------------
            Me.Cursor = Cursors.Default
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            '-------------------------------------------------------------
            Try
                wkbk.SaveAs(sDatos_archivo)
                bReturn = True
            Catch ex As Exception
                bReturn = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            wkbk.Close()
            Finally
                Me.Cursor = Cursors.Default
                appl.Quit()
            End Try
            appl = Nothing
            '-------------------------------------------------------------
            If bReturn Then
                Process.Start(sDatos_archivo)
            End If
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Switching tabs rebuilds the list views through PoblarListView.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        PoblarListView()
    End Sub
    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the search dialog and, unless it is cancelled, copies its dates and SQL_WHERE into
    ''' this form and refreshes the lists. For any filter other than the null one, it also asks for
    ''' a title to show in the status bar. The search dialog is disposed either way.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_ventas_factura1
            .ShowDialog()
            If Not .CANCELADO Then
                ' "  /  /" is the mask text with no digits entered, so an empty date in the dialog
                ' leaves this form's date unchanged.
                If Not .txtFecha_desde.Text = "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text
                If Not .txtFecha_hasta.Text = "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text
                ' SQL_WHERE is appended as the last condition of CONSULTA_SQL, so it must be a
                ' complete SQL predicate.
                SQL_WHERE = .SQL_WHERE
                '-----------------------------------
                PoblarListView()
                '-----------------------------------
                If .SQL_WHERE <> CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()
                        If Not .cancelado Then
                            TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloFiltroToolStripStatusLabel.Text = ""
                        End If
                        .Dispose()
                    End With
                Else
                    TituloFiltroToolStripStatusLabel.Text = ""
                End If

            End If
            .Dispose()
        End With
    End Sub
    Private Sub txtFecha_hasta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.TextChanged
        ' Only clears lvActualizados; unlike the menu date filters, nothing is reloaded here.
        lvActualizados = False
    End Sub
    Private Sub txtFecha_desde_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_desde.TextChanged
        lvActualizados = False
    End Sub
    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        ' Both ends are set to today; CONSULTA_SQL compares dates without time, so the whole day
        ' is included.
        txtFecha_desde.Text = Format(Date.Today, "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(Date.Today, "dd/MM/yyyy")

        PoblarListView()
    End Sub
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        ' DayOfWeek counts Sunday as 0, so the range runs from Sunday to Saturday. DateSerial
        ' rolls days below 1 back into the previous month: on a Wednesday the 2nd, Day − 3 = −1
        ' gives the second-to-last day of the previous month, which is that preceding Sunday.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "dd/MM/yyyy")

        PoblarListView()
    End Sub
    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "dd/MM/yyyy")
        ' Day 0 of the next month is the last day of this month; in December, day 0 of month 13
        ' rolls back to the 31st.
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "dd/MM/yyyy")

        PoblarListView()

    End Sub
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")

        PoblarListView()

    End Sub
    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the base invoice SELECT from get_SQL with a WHERE clause appended, and every export
    ''' wraps it as SUBCONSULTA_SQL. It reads the date boxes and SQL_WHERE on each call, so each
    ''' query uses the values current at that moment.
    ''' </summary>
    Private Function CONSULTA_SQL() As String
        ' Each flag becomes "1 = 1" or "0 = 1". With PUBLIC_FLAG_COMPROBANTES_1001 set, the ticket
        ' condition is true for every row and tickets are included; unset, only rows whose type
        ' differs from TIPO_COMPROBANTE_TICKET pass. TIPO_INTERNO works the same way with
        ' PUBLIC_FLAG_TIPO_INTERNO_2. Dates are cast to DATE and written as yyyyMMdd, so both
        ' bounds are inclusive whole days. Date.Parse uses the current culture and throws if a box
        ' holds no valid date.
        Return (get_SQL(TiposConversionMonetariaENUM.DEFECTO) & _
                  " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & _
                   "(VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & TIPO_COMPROBANTE_TICKET & " OR " & _
                    IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND " & _
                   "(VENTAS_FACTURAS.TIPO_INTERNO <> " & TIPO_INTERNO_2_NOTAS_DE_CREDITO_OFICIALES & " OR " & _
                    IIf(PUBLIC_FLAG_TIPO_INTERNO_2, 1, 0).ToString & " = 1) AND " & _
                   "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND " & _
                   "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & _
                  SQL_WHERE)
    End Function
    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.ValueChanged

    End Sub
    Private Sub txtFecha_desde_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtFecha_desde.MaskInputRejected

    End Sub
End Class
