' Builds and shows a detailed and a summary Crystal report of sales invoice rows, limited to the
' items checked in one of four list views: business unit, establishment, month or seller. Each
' Imprimir method first requires at least one checked item. It then runs the shared CONSULTA_SQL
' query once per checked item on a single open connection, wrapped in an outer WHERE filter, and
' appends every result set into one typed data table. Both reports receive that same table, the
' same connection settings and the same four parameters, and both are shown together in one modal
' viewer. The date boxes' LostFocus handlers call PoblarListView once both dates parse, and the
' toolbar button checks every item in the list of the selected tab.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports GALBERIX.clsMenuPrincipal_gtk
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

#Region "DECLARACIONES"

#End Region

#Region "IMPRIMIR"

    ''' <summary>
    ''' Prints by business unit, using the second column of each checked row in lvUnidadNegocios as
    ''' the unit number. The rows of all checked units end up in one table, so the reports cover the
    ''' union of the selection.
    ''' </summary>
    Private Sub ImprimirPorUnidadNegocio()
        ' Returns before the wait cursor is set, so nothing needs to be restored on this path.
        If lvUnidadNegocios.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The cursor is reset only after the Try block. Because the Catch takes every Exception,
        ' it is reset after a failed query or report setup as well.
        Me.Cursor = Cursors.WaitCursor

        Dim oReporte As cListados_movimientos_ventas_facturas_por_unidad_negocio
        Dim oReporteResumido As cListados_movimientos_ventas_facturas_por_unidad_negocio_resumido


        ' Both reports are created before Try, so the Finally block can dispose them without
        ' checking for Nothing.
        oReporte = New cListados_movimientos_ventas_facturas_por_unidad_negocio()
        oReporteResumido = New cListados_movimientos_ventas_facturas_por_unidad_negocio_resumido()

        Dim _DataSetListados_movimientos_ventas_facturas_registros_facturas As New DataSetListados_movimientos_ventas_facturas_registros_facturas

        Try
        ' One connection serves every checked item and is closed at End Using, before the reports
        ' are configured. The reports read the filled table, not this connection. A failure to
        ' open lands in the Catch below.
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            For Each lvw As ListViewItem In lvUnidadNegocios.CheckedItems
                ' CONSULTA_SQL() is rebuilt on every pass and used as a derived table. Its output
                ' must expose NUMERO_UNIDAD_NEGOCIO even though only REGISTRO_CUIT, NUMERO_LOCAL
                ' and REGISTRO are selected.
                Dim SQL As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO"
                Using D_A As New SqlDataAdapter(SQL, cnn)
                    ' The value goes in as the item's text through AddWithValue, so it is sent as
                    ' a string and SQL Server converts it for the comparison.
                    D_A.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", lvw.SubItems(1).Text)
                    ' Fill adds rows to the existing table rather than replacing them, which is
                    ' what accumulates the results of all checked items.
                    D_A.Fill(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next
        End Using

            ' Points the report's first data source at the server and logs on, then binds the
            ' in-memory table by the name REGISTROS_VENTAS_FACTURAS. That name must match a table
            ' in the report, or Item throws and the Catch shows the message. VerifyDatabase then
            ' checks the report against the bound data.
            oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oReporte.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
            oReporte.VerifyDatabase()

            ' Date.Parse throws a FormatException on unparseable text. The Catch then shows the
            ' message and no viewer opens. The dates only reach the report as parameters; the rows
            ' come from the query.
            oReporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oReporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


            ' The summary report is bound to the very same table instance, so the detailed and the
            ' summary view always show the same rows.
            oReporteResumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oReporteResumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oReporteResumido.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
            oReporteResumido.VerifyDatabase()

            oReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oReporteResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' crv1 gets the detailed report and crv2 the summary, through the viewer form's
            ' default instance. ShowDialog blocks until the viewer closes, so the Finally block
            ' disposes both reports only after the user is done with them.
            frmReportesViewerConResumen.crv1.ReportSource = oReporte
            frmReportesViewerConResumen.crv2.ReportSource = oReporteResumido
            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on error, releasing both report documents each time this method
            ' runs.
            oReporte.Dispose()
            oReporteResumido.Dispose()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the business unit print, but it filters on NUMERO_ESTABLECIMIENTO taken from
    ''' the second column of each checked row in lvEstablecimiento.
    ''' </summary>
    Private Sub ImprimirPorEstablecimiento()
        If lvEstablecimiento.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim oReporte As cListados_movimientos_ventas_facturas_por_establecimiento
        Dim oReporteResumido As cListados_movimientos_ventas_facturas_por_establecimiento_resumido


        oReporte = New cListados_movimientos_ventas_facturas_por_establecimiento()
        oReporteResumido = New cListados_movimientos_ventas_facturas_por_establecimiento_resumido()

        Dim _DataSetListados_movimientos_ventas_facturas_registros_facturas As New DataSetListados_movimientos_ventas_facturas_registros_facturas

        Try
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            For Each lvw As ListViewItem In lvEstablecimiento.CheckedItems
                ' The derived query must expose NUMERO_ESTABLECIMIENTO for this outer filter.
                Dim SQL As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO"
                Using D_A As New SqlDataAdapter(SQL, cnn)
                    ' The establishment number is sent as the item's text, so SQL Server performs
                    ' the conversion.
                    D_A.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", lvw.SubItems(1).Text)
                    D_A.Fill(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next
        End Using

            oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oReporte.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
            oReporte.VerifyDatabase()

            oReporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oReporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


            oReporteResumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oReporteResumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oReporteResumido.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
            oReporteResumido.VerifyDatabase()

            oReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oReporteResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewerConResumen.crv1.ReportSource = oReporte
            frmReportesViewerConResumen.crv2.ReportSource = oReporteResumido
            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oReporte.Dispose()
            oReporteResumido.Dispose()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow again, but each checked row of lvPorMes selects one calendar month.
    ''' </summary>
    Private Sub ImprimirPorMes()
        If lvPorMes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione el/los meses.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim oReporte As cListados_movimientos_ventas_facturas_por_mes_detallado
        Dim oReporteResumido As cListados_movimientos_ventas_facturas_por_mes_resumido


        oReporte = New cListados_movimientos_ventas_facturas_por_mes_detallado()
        oReporteResumido = New cListados_movimientos_ventas_facturas_por_mes_resumido()

        Dim _DataSetListados_movimientos_ventas_facturas_registros_facturas As New DataSetListados_movimientos_ventas_facturas_registros_facturas

        Try
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            For Each lvw As ListViewItem In lvPorMes.CheckedItems
                ' Builds a "yyyy/MM" key from FECHA. For 2024-03-15, STR(2024) is left-padded and
                ' LTRIM gives "2024". Month 3 becomes "3", then "003" after the prefix, and
                ' RIGHT(...,2) leaves "03", giving "2024/03". The second column of the list item
                ' must hold exactly that form for the row to match.
                Dim SQL As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @MES"
                Using D_A As New SqlDataAdapter(SQL, cnn)
                    D_A.SelectCommand.Parameters.AddWithValue("@MES", lvw.SubItems(1).Text)
                    D_A.Fill(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next
        End Using

        ' Still inside the Try despite the indentation, so binding or parameter errors here are
        ' also caught and shown.
        oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReporte.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oReporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        oReporteResumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporteResumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReporteResumido.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
        oReporteResumido.VerifyDatabase()

        oReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oReporteResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Detailed report in crv1 and summary in crv2, as in the other print methods.
        frmReportesViewerConResumen.crv1.ReportSource = oReporte
        frmReportesViewerConResumen.crv2.ReportSource = oReporteResumido
        frmReportesViewerConResumen.Text = Me.Text
        frmReportesViewerConResumen.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oReporte.Dispose()
            oReporteResumido.Dispose()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow, filtering on the seller number from the second column of each checked row in
    ''' lvVendedores.
    ''' </summary>
    Private Sub ImprimirPorVendedor()
        If lvVendedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim oReporte As cListados_movimientos_ventas_facturas_por_vendedor_detallado
        Dim oReporteResumido As cListados_movimientos_ventas_facturas_por_vendedor_resumido


        oReporte = New cListados_movimientos_ventas_facturas_por_vendedor_detallado()
        oReporteResumido = New cListados_movimientos_ventas_facturas_por_vendedor_resumido()

        Dim _DataSetListados_movimientos_ventas_facturas_registros_facturas As New DataSetListados_movimientos_ventas_facturas_registros_facturas

        Try
        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()
            For Each lvw As ListViewItem In lvVendedores.CheckedItems
                ' ISNULL maps invoices with no seller to 0, so they are included only when a
                ' checked item carries the number 0.
                Dim SQL As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE ISNULL(NUMERO_VENDEDOR, 0) = @NUMERO_VENDEDOR"
                Using D_A As New SqlDataAdapter(SQL, cnn)
                    D_A.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", lvw.SubItems(1).Text)
                    D_A.Fill(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next
        End Using

            oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oReporte.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
            oReporte.VerifyDatabase()

            oReporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oReporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


            oReporteResumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            oReporteResumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
            oReporteResumido.Database.Tables.Item("REGISTROS_VENTAS_FACTURAS").SetDataSource(_DataSetListados_movimientos_ventas_facturas_registros_facturas.REGISTROS_VENTAS_FACTURAS)
            oReporteResumido.VerifyDatabase()

            oReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            oReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            oReporteResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewerConResumen.crv1.ReportSource = oReporte
            frmReportesViewerConResumen.crv2.ReportSource = oReporteResumido
            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            oReporte.Dispose()
            oReporteResumido.Dispose()
        End Try

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "EVENTOS"
    ''' <summary>
    ''' Skipped while lvActualizados is True. Otherwise the points-of-sale list is cleared first and
    ''' refilled only when both dates parse, so it stays empty if either date is invalid.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_desde.LostFocus
        If Not lvActualizados Then
            lvPuntos_de_venta.Items.Clear()

            Dim fecha As Date
            ' fecha serves only as the TryParse output. The second call overwrites it, and only
            ' the two Boolean results decide whether PoblarListView runs.
            If Date.TryParse(txtFecha_desde.Text, fecha) Then
                If Date.TryParse(txtFecha_hasta.Text, fecha) Then
                    PoblarListView()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same check as the start-date handler, but the points-of-sale list is not cleared here before
    ''' PoblarListView runs.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        Dim fecha As Date
        If Not lvActualizados Then
            If Date.TryParse(txtFecha_desde.Text, fecha) Then
                If Date.TryParse(txtFecha_hasta.Text, fecha) Then
                    PoblarListView()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks every item of the list view that belongs to the selected tab. The match is on the tab
    ''' page's Name string, so renaming a tab page in the designer makes its case stop matching. A
    ''' tab that matches no case leaves every list unchanged.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        ' Items is indexed by SelectedIndex, which is -1 when no tab is selected, and that would
        ' make this lookup throw.
        Select Case tc.TabPages.Item(tc.SelectedIndex).Name
            Case "TabPageCliente"
                For Each lvi As ListViewItem In lvClientes.Items
                    lvi.Checked = True
                Next
            Case "TabPagePuntoVenta"
                For Each lvi As ListViewItem In lvPuntos_de_venta.Items
                    lvi.Checked = True
                Next
            Case "TabPageCondicionIVA"
                For Each lvi As ListViewItem In lvCondicion_iva.Items
                    lvi.Checked = True
                Next
            Case "TabPageCondicionVenta"
                For Each lvi As ListViewItem In lvCondicion_venta.Items
                    lvi.Checked = True
                Next
            Case "TabPageMes"
                For Each lvi As ListViewItem In lvPorMes.Items
                    lvi.Checked = True
                Next
            Case "TabPageVendedor"
                For Each lvi As ListViewItem In lvVendedores.Items
                    lvi.Checked = True
                Next
            Case "TabPageUnidadNegocio"
                For Each lvi As ListViewItem In lvUnidadNegocios.Items
                    lvi.Checked = True
                Next
        End Select

    End Sub
#End Region
End Class
