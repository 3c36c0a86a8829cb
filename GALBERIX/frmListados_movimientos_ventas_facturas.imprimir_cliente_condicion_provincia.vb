' Builds and shows sales-invoice listings filtered by the checked entries of one of four list
' views: client, VAT condition, sale condition or province. Each method queries the shared
' CONSULTA_SQL() text once per checked entry and appends all results into one in-memory
' REGISTROS_VENTAS_FACTURAS table. It then binds that table to a detailed and a summary Crystal
' report and shows both in the two viewers of frmReportesViewerConResumen as a modal dialog. The
' date range comes from txtFecha_desde and txtFecha_hasta and the title from the status-bar filter
' label, so the date boxes must hold parseable dates or only an error message appears.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the listing for the checked clients; column 1 of each checked row holds the client
    ''' number that is matched against NUMERO_CLIENTE.
    ''' </summary>
    Private Sub ImprimirPorCliente()
        ' With nothing checked the method returns before the cursor changes, so no reset is needed
        ' on this path.
        If Me.lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The wait cursor covers the queries and the report setup, and it stays while the viewer
        ' is open because ShowDialog runs inside this same call.
        Me.Cursor = Cursors.WaitCursor


        ' Both reports are created before the Try so the Finally block can close and dispose them
        ' whatever step fails.
        Dim report As New cListados_movimientos_ventas_facturas_por_cliente_detallado
        Dim report_resumido As New cListados_movimientos_ventas_facturas_por_cliente_resumido
        ' The dataset, connection and queries sit inside the Try, so a failed connection or query
        ' ends in the same error message box as a report failure.
        Try

        Dim dsReporte As New DataSetListados_movimientos_ventas_facturas_registros_facturas
        ' One connection is opened for all checked entries and is closed at End Using, before the
        ' reports are configured, because the reports then read only the filled in-memory table.
        Using SQLCnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
            SQLCnx.Open()
            For Each ITEM As ListViewItem In Me.lvClientes.CheckedItems

                Dim strSQL As String

                ' ISNULL maps a missing client number to 0, so a checked row whose code reads "0"
                ' collects both the rows with NUMERO_CLIENTE = 0 and those with no client at all.
                strSQL = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE ISNULL(NUMERO_CLIENTE, 0) = @VALOR"

                Using SQLadp As New SqlDataAdapter(strSQL, SQLCnx)
                    ' The list text is passed as a parameter rather than spliced into the SQL
                    ' string.
                    SQLadp.SelectCommand.Parameters.AddWithValue("@VALOR", ITEM.SubItems(1).Text)
                    ' Each Fill appends to the same table, so the listing holds the rows of all
                    ' checked entries, grouped in the list's order.
                    SQLadp.Fill(dsReporte.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next

        End Using

            ' Connection and logon details are set on the report's first data connection before
            ' its table is bound and verified.
            report.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            ' The detailed and summary reports are bound to the same DataTable, so both show
            ' exactly the same set of invoices.
            report.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report.VerifyDatabase()

            ' DateTime.Parse follows the current culture; text it cannot read throws into the
            ' Catch and nothing is shown.
            report.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            ' The title is the text of the status label that describes the active filter.
            report.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


            report_resumido.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report_resumido.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report_resumido.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report_resumido.VerifyDatabase()

            report_resumido.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report_resumido.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report_resumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            ' crv1 shows the detailed report and crv2 the summary; the viewer is referenced
            ' through the form's default instance, so the same form object is reused between calls
            ' until it is disposed.
            frmReportesViewerConResumen.crv1.ReportSource = report
            frmReportesViewerConResumen.crv2.ReportSource = report_resumido

            frmReportesViewerConResumen.Text = Me.Text
            ' ShowDialog blocks until the viewer closes, so the Finally block disposes the reports
            ' only after the user is done with them.
            frmReportesViewerConResumen.ShowDialog()

        Catch ex As System.Exception
            ' Any failure, from the query to the viewer, is reported by its message alone, and the
            ' method then goes on to restore the cursor.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Close and Dispose run for both reports on success and after a handled error alike.
            report.Close()
            report.Dispose()
            report_resumido.Close()
            report_resumido.Dispose()
        End Try

        ' Reached in every case that gets past the empty-selection check, since the Catch handles
        ' the exception instead of rethrowing it.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same flow as the client listing for the checked VAT conditions; column 1 holds the value
    ''' compared with CONDICION_IVA.
    ''' </summary>
    Private Sub ImprimirPorCondicionIVA()
        If Me.lvCondicion_iva.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim report As New cListados_movimientos_ventas_facturas_por_condicion_iva_detallado
        Dim report_resumido As New cListados_movimientos_ventas_facturas_por_condicion_iva_resumido
        Try

        Dim dsReporte As New DataSetListados_movimientos_ventas_facturas_registros_facturas
        Using SQLCnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
            SQLCnx.Open()
            For Each ITEM As ListViewItem In Me.lvCondicion_iva.CheckedItems

                Dim strSQL As String

                ' Only this variant orders its rows, by date, then NUMERO1, TIPO_COMPROBANTE and
                ' NUMERO2. The order holds within each checked condition, because each query's
                ' rows are appended after those of the previous one.
                strSQL = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE CONDICION_IVA = @VALOR ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                Using SQLadp As New SqlDataAdapter(strSQL, SQLCnx)
                    SQLadp.SelectCommand.Parameters.AddWithValue("@VALOR", ITEM.SubItems(1).Text)
                    SQLadp.Fill(dsReporte.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next

        End Using


            report.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report.VerifyDatabase()

            report.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            report_resumido.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report_resumido.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report_resumido.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report_resumido.VerifyDatabase()

            report_resumido.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report_resumido.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report_resumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewerConResumen.crv1.ReportSource = report
            frmReportesViewerConResumen.crv2.ReportSource = report_resumido

            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()
            ' The viewer form is disposed once its dialog closes; with the default instance, the
            ' next reference to it creates a new form.
            frmReportesViewerConResumen.Dispose()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            report.Close()
            report.Dispose()
            report_resumido.Close()
            report_resumido.Dispose()
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same flow for the checked sale conditions, with column 1 compared with CONDICION_VENTA.
    ''' </summary>
    Private Sub ImprimirPorCondicionVenta()
        If Me.lvCondicion_venta.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim report As New cListados_movimientos_ventas_facturas_por_condicion_venta_detallado
        Dim report_resumido As New cListados_movimientos_ventas_facturas_por_condicion_venta_resumido
        Try

        Dim dsReporte As New DataSetListados_movimientos_ventas_facturas_registros_facturas
        Using SQLCnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
            SQLCnx.Open()
            For Each ITEM As ListViewItem In Me.lvCondicion_venta.CheckedItems

                Dim strSQL As String

                ' Unlike the client query there is no ISNULL here, so invoices whose
                ' CONDICION_VENTA is NULL match no checked entry and never appear.
                strSQL = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE CONDICION_VENTA = @VALOR"
                Using SQLadp As New SqlDataAdapter(strSQL, SQLCnx)
                    SQLadp.SelectCommand.Parameters.AddWithValue("@VALOR", ITEM.SubItems(1).Text)
                    SQLadp.Fill(dsReporte.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next

        End Using


            report.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report.VerifyDatabase()

            report.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            report_resumido.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report_resumido.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report_resumido.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report_resumido.VerifyDatabase()

            report_resumido.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report_resumido.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report_resumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewerConResumen.crv1.ReportSource = report
            frmReportesViewerConResumen.crv2.ReportSource = report_resumido

            frmReportesViewerConResumen.Text = Me.Text
            frmReportesViewerConResumen.ShowDialog()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            report.Close()
            report.Dispose()
            report_resumido.Close()
            report_resumido.Dispose()
        End Try

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Same flow for the checked provinces, with column 1 compared with CODIGO_PROVINCIA.
    ''' </summary>
    Private Sub ImprimirPorProvincia()
        If Me.lvPorProvincia.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor


        Dim report As New cListados_movimientos_ventas_facturas_por_provincia_detallado
        Dim report_resumido As New cListados_movimientos_ventas_facturas_por_provincia_resumido
        Try

        Dim dsReporte As New DataSetListados_movimientos_ventas_facturas_registros_facturas
        Using SQLCnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
            SQLCnx.Open()
            For Each ITEM As ListViewItem In Me.lvPorProvincia.CheckedItems

                Dim strSQL As String

                ' Rows with a NULL CODIGO_PROVINCIA are left out, as no parameter value compares
                ' equal to NULL.
                strSQL = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & CONSULTA_SQL() & ") AS SUBCONSULTA_SQL WHERE CODIGO_PROVINCIA = @VALOR"

                Using SQLadp As New SqlDataAdapter(strSQL, SQLCnx)
                    SQLadp.SelectCommand.Parameters.AddWithValue("@VALOR", ITEM.SubItems(1).Text)
                    SQLadp.Fill(dsReporte.REGISTROS_VENTAS_FACTURAS)
                End Using
            Next

        End Using

            report.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report.VerifyDatabase()

            report.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


            report_resumido.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)
            report_resumido.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)
            report_resumido.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(dsReporte.REGISTROS_VENTAS_FACTURAS)
            report_resumido.VerifyDatabase()

            report_resumido.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
            report_resumido.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))
            report_resumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            report_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewerConResumen.crv1.ReportSource = report
            frmReportesViewerConResumen.crv2.ReportSource = report_resumido

            frmReportesViewerConResumen.Text = Me.Text
            ' The modal dialog keeps both reports in use until it closes; they are disposed in the
            ' Finally block right after.
            frmReportesViewerConResumen.ShowDialog()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            report.Close()
            report.Dispose()
            report_resumido.Close()
            report_resumido.Dispose()
        End Try

        ' Restores the normal cursor set on entry, whether the listing was shown or an error
        ' message was.
        Me.Cursor = Cursors.Default

    End Sub

End Class
