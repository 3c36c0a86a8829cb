' Builds the grouped purchase-invoice printouts and the tab-dependent toolbar actions of this
' listing form. Each print method refuses to run with nothing checked. Otherwise it runs one
' parameterised query per checked list item over the shared CONSULTA_SQL() subquery and appends
' the REGISTRO_CUIT and REGISTRO rows into a single DataSet table. That table is bound to both a
' detailed and a summary Crystal report, which get the same four parameters and are shown together
' in frmReportesViewerConResumen. The selected index of tc decides which list the select and
' deselect buttons touch and which export routine the Excel button runs.
Option Explicit On
Option Strict On

Imports System.Windows.Forms.ListView
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Fenix_Datos_GT.mDB
Imports Fenix_Generador_Listados.mGeneradorListados

Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints invoices grouped by IVA condition. The value compared in SQL is the text of each
    ''' checked item's second column (SubItems(1)), so that column must hold the CONDICION_IVA value
    ''' exactly as the query returns it. With three items checked, three queries run and their rows
    ''' are appended to ds.REGISTROS_FACTURAS in checked order.
    ''' </summary>
    Private Sub Imprimir_por_condicion_iva()

        ' With no checked group there is nothing to query, so the user is told, and neither the
        ' cursor nor any report is touched.
        If Me.lvCondicion_iva.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Cursor = Cursors.WaitCursor
        ' Any failure from here on is caught below and shown as a message, including SQL errors
        ' and CDate on an unparsable date box. Execution then continues to the cursor reset.
        Try

        Dim r As New crListados_movimientos_compras_facturas_por_condicion_iva_detallado
        Dim r_resumen As New crListados_movimientos_compras_facturas_por_condicion_iva_resumido

        Dim ds As New DataSetListados_movimientos_compras_facturas_registros

        ' One connection is opened for the whole loop and shared by every adapter. Fill leaves an
        ' already-open connection open, so the Using block closes it once, after all groups are
        ' read.
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)

            cn.Open()

            For Each i As ListViewItem In Me.lvCondicion_iva.CheckedItems

                ' The filter sits outside the subquery aliased COMPRAS_FACTURAS, so CONSULTA_SQL()
                ' must expose CONDICION_IVA. SQL_WHERE is concatenated as raw SQL after AND and
                ' must be a complete boolean expression.
                Dim SQL As String = "SELECT REGISTRO_CUIT, REGISTRO" _
                    & " FROM (" & CONSULTA_SQL() & ") AS COMPRAS_FACTURAS" _
                    & " WHERE COMPRAS_FACTURAS.CONDICION_IVA = @CONDICION_IVA" _
                    & " AND " & SQL_WHERE

                Using da As New SqlDataAdapter(SQL, cn)
                    ' A new adapter per item gives each pass its own parameter, and the item's
                    ' value is bound rather than concatenated into the SQL text.
                    da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", CStr(i.SubItems(1).Text))
                    da.Fill(ds.REGISTROS_FACTURAS)
                End Using

            Next

        End Using

            ' The report's first data source connection is pointed at the configured server and
            ' database before the in-memory table becomes its REGISTROS_FACTURAS source.
            r.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            r.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            r.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
            r.VerifyDatabase()

            ' These dates are not used in the queries built above; they reach the reports only as
            ' parameters.
            r.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
            r.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
            r.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
            r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' The summary report gets the identical connection, the same in-memory table and the
            ' same parameters, so both views describe the same set of rows.
            r_resumen.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            r_resumen.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            r_resumen.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
            r_resumen.VerifyDatabase()

            r_resumen.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
            r_resumen.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
            r_resumen.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
            r_resumen.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' crv1 holds the detailed report and crv2 the summary. frmReportesViewerConResumen is
            ' used through its default instance, and ShowDialog blocks until the viewer is closed.
            frmReportesViewerConResumen.crv1.ReportSource = r
            frmReportesViewerConResumen.crv2.ReportSource = r_resumen

            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()
            ' Disposing the default instance makes the next reference to
            ' frmReportesViewerConResumen create a fresh form.
            frmReportesViewerConResumen.Dispose()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Warehouse variant of the IVA print. Its query has no SQL_WHERE clause, and it passes no
    ''' shared open connection to the adapters.
    ''' </summary>
    Private Sub Imprimir_por_almacen()

        If Me.lvPorAlmacen.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Cursor = Cursors.WaitCursor
        Try

        Dim r As New crListados_movimientos_compras_facturas_por_almacen_detallado
        Dim r_resumen As New crListados_movimientos_compras_facturas_por_almacen_resumido

        Dim ds As New DataSetListados_movimientos_compras_facturas_registros

        For Each i As ListViewItem In Me.lvPorAlmacen.CheckedItems

            Dim SQL As String = "SELECT REGISTRO_CUIT, REGISTRO" _
                & " FROM (" & CONSULTA_SQL() & ") AS T" _
                & " WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN"

            ' Given a connection string, the adapter creates its own connection, opens it for the
            ' Fill and closes it afterwards, so each checked warehouse costs one connection round.
            Using da As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", CStr(i.SubItems(1).Text))
                da.Fill(ds.REGISTROS_FACTURAS)
            End Using

        Next

        r.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        r.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        r.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
        r.VerifyDatabase()

        r.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
        r.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
        r.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
        r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        r_resumen.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        r_resumen.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        r_resumen.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
        r_resumen.VerifyDatabase()

        r_resumen.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
        r_resumen.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
        r_resumen.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
        r_resumen.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewerConResumen.crv1.ReportSource = r
        frmReportesViewerConResumen.crv2.ReportSource = r_resumen

        frmReportesViewerConResumen.Text = Me.Text
        frmReportesViewerConResumen.ShowDialog()
        frmReportesViewerConResumen.Dispose()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sale-condition variant of the IVA print. It uses the same shared connection and SQL_WHERE,
    ''' and filters on CONDICION_VENTA taken from each checked item's second column.
    ''' </summary>
    Private Sub Imprimir_por_condicion_venta()

        If Me.lvCondicion_venta.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Cursor = Cursors.WaitCursor
        Try

        Dim r As New crListados_movimientos_compras_facturas_por_condicion_venta_detallado
        Dim r_resumen As New crListados_movimientos_compras_facturas_por_condicion_venta_resumido

        Dim ds As New DataSetListados_movimientos_compras_facturas_registros

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)

            cn.Open()

            For Each i As ListViewItem In Me.lvCondicion_venta.CheckedItems

                Dim SQL As String = "SELECT REGISTRO_CUIT, REGISTRO" _
                    & " FROM (" & CONSULTA_SQL() & ") AS COMPRAS_FACTURAS" _
                    & " WHERE COMPRAS_FACTURAS.CONDICION_VENTA = @CONDICION_VENTA" _
                    & " AND " & SQL_WHERE

                Using da As New SqlDataAdapter(SQL, cn)
                    da.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", CStr(i.SubItems(1).Text))
                    da.Fill(ds.REGISTROS_FACTURAS)
                End Using

            Next

        End Using

            r.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            r.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            r.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
            r.VerifyDatabase()

            r.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
            r.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
            r.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
            r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            r_resumen.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            r_resumen.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            r_resumen.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
            r_resumen.VerifyDatabase()

            r_resumen.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
            r_resumen.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
            r_resumen.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
            r_resumen.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewerConResumen.crv1.ReportSource = r
            frmReportesViewerConResumen.crv2.ReportSource = r_resumen

            frmReportesViewerConResumen.Text = Me.Text
            ' The viewer is not disposed here, so the next print reuses the same default instance
            ' and overwrites both ReportSource properties.
            frmReportesViewerConResumen.ShowDialog()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Month variant. Each checked item's second column must hold a year/month key in exactly the
    ''' format built by the WHERE clause below.
    ''' </summary>
    Private Sub Imprimir_por_mes()

        If Me.lvPorMes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el/los meses.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Cursor = Cursors.WaitCursor
        Try

        Dim r As New crListados_movimientos_compras_facturas_por_mes_detallado
        Dim r_resumen As New crListados_movimientos_compras_facturas_por_mes_resumido

        Dim ds As New DataSetListados_movimientos_compras_facturas_registros

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            For Each i As ListViewItem In Me.lvPorMes.CheckedItems

                ' The key is built on the server from FECHA_CONTABLE. LTRIM(STR(YEAR)) gives the
                ' year without the padding STR adds, and RIGHT('00' + month, 2) zero-pads the
                ' month. So a March date yields the year, a slash and then 03, and December yields
                ' 12. A list key without the leading zero would match nothing.
                Dim SQL As String = "SELECT REGISTRO_CUIT, REGISTRO" _
                    & " FROM (" & CONSULTA_SQL() & ") AS COMPRAS_FACTURAS" _
                    & " WHERE LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) = @MES" _
                    & " AND " & SQL_WHERE

                Using da As New SqlDataAdapter(SQL, cn)
                    da.SelectCommand.Parameters.AddWithValue("@MES", CStr(i.SubItems(1).Text))
                    da.Fill(ds.REGISTROS_FACTURAS)
                End Using

            Next
        End Using

        r.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        r.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        r.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
        r.VerifyDatabase()

        r.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
        r.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
        r.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
        r.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        r_resumen.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        r_resumen.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        r_resumen.Database.Tables("REGISTROS_FACTURAS").SetDataSource(ds.REGISTROS_FACTURAS)
        r_resumen.VerifyDatabase()

        r_resumen.SetParameterValue("FECHA_DESDE", CDate(txtFecha_contable_desde.Text))
        r_resumen.SetParameterValue("FECHA_HASTA", CDate(txtFecha_contable_hasta.Text))
        r_resumen.SetParameterValue("TITULO", Me.TituloToolStripStatusLabel.Text)
        r_resumen.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewerConResumen.crv1.ReportSource = r
        frmReportesViewerConResumen.crv2.ReportSource = r_resumen

        frmReportesViewerConResumen.Text = Me.Text
        frmReportesViewerConResumen.ShowDialog()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the lists when the end date loses focus, but only if lvActualizados is False and
    ''' both date boxes parse. f only receives the parse results and is discarded. If either date is
    ''' invalid, the lists are left as they are.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha_contable_hasta.LostFocus

        Dim f As Date

        If Not Me.lvActualizados Then
            If Date.TryParse(txtFecha_contable_desde.Text, f) Then
                If Date.TryParse(txtFecha_contable_hasta.Text, f) Then

                    CargarListViews()

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the end-date handler, so leaving either box runs the same checks before calling
    ''' CargarListViews.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha_contable_desde.LostFocus

        Dim f As Date

        If Not Me.lvActualizados Then
            If Date.TryParse(txtFecha_contable_desde.Text, f) Then
                If Date.TryParse(txtFecha_contable_hasta.Text, f) Then

                    CargarListViews()

                End If
            End If
        End If

    End Sub
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SeleccionarTodoToolStripButton.Click

        ' Tab order is 1 suppliers, 2 IVA condition, 3 sale condition, 4 month, 5 warehouse; the export button
        ' uses the same indexes.
        Dim pagina As Integer = Me.tc.SelectedIndex

        ' Index 0 has no case, so the button does nothing on that tab.
        Select Case pagina

            Case 1

                For Each i As ListViewItem In Me.lvProveedores.Items
                    i.Checked = True
                Next

            Case 2

                For Each i As ListViewItem In Me.lvCondicion_iva.Items
                    i.Checked = True
                Next

            Case 3

                For Each i As ListViewItem In Me.lvCondicion_venta.Items
                    i.Checked = True
                Next

            Case 4

                For Each i As ListViewItem In Me.lvPorMes.Items
                    i.Checked = True
                Next

            Case 5

                For Each i As ListViewItem In Me.lvPorAlmacen.Items
                    i.Checked = True
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Counterpart of the select-all handler: it unchecks every item in the current tab's list,
    ''' with the same indexes and the same lack of a case for tab 0.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Dim pagina As Integer = Me.tc.SelectedIndex

        Select Case pagina

            Case 1

                For Each i As ListViewItem In Me.lvProveedores.Items
                    i.Checked = False
                Next

            Case 2

                For Each i As ListViewItem In Me.lvCondicion_iva.Items
                    i.Checked = False
                Next

            Case 3

                For Each i As ListViewItem In Me.lvCondicion_venta.Items
                    i.Checked = False
                Next

            Case 4

                For Each i As ListViewItem In Me.lvPorMes.Items
                    i.Checked = False
                Next

            Case 5

                For Each i As ListViewItem In Me.lvPorAlmacen.Items
                    i.Checked = False
                Next

        End Select
    End Sub

    ''' <summary>
    ''' Both dates are validated before anything else, and focus goes to the first box that IsDate
    ''' rejects, so the export routines only run with two parsable dates.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExcelToolStripButton.Click
        If Not IsDate(Me.txtFecha_contable_desde.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha_contable_desde.Focus()
            Return
        End If

        If Not IsDate(Me.txtFecha_contable_hasta.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha_contable_hasta.Focus()
            Return
        End If

        ' Exports run only when VerificarConexionHARDKey returns True; otherwise the click ends
        ' with no message from this code.
        If mHARDKeyGT.VerificarConexionHARDKey() Then

            ' Unlike the select and deselect buttons, index 0 is handled here, by the ungrouped
            ' export.
            Select Case Me.tc.SelectedIndex

                Case 0
                    ExportarNoAgrupado()

                Case 1
                    Exportar_por_proveedor()

                Case 2
                    Exportar_por_condicion_iva()

                Case 3
                    Exportar_por_condicion_venta()

                Case 4
                    Exportar_por_mes()

                Case 5
                    Exportar_por_almacen()

            End Select

        End If
    End Sub
End Class
