' Builds the printed versions of the remittance-by-item listing, one routine per grouping:
' recipient type, establishment, warehouse and client. Each routine runs one grouped query per
' checked ListView entry, adds the rows to the REGISTROS_VENTAS_REMITOS table of a single typed
' dataset, and binds that table to a detailed report and a summary report. Both reports receive
' the date range and title from the form, then open together in frmReportesViewerConResumen and
' are closed and disposed afterwards. The Excel button sends work to a different routine depending
' on which tab is selected.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints by recipient type, with one query for each checked row of lvTiposDestinatario.
    ''' </summary>
    Private Sub ImpresoraTiposDestinatario()

        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        ' Each checked item adds its own rows to the same table, so the report covers the union of
        ' all checked types. With nothing checked, the table stays empty and the reports still
        ' open.
        For Each LVITEM As ListViewItem In lvTiposDestinatario.CheckedItems
            ' SUBCONSULTA_SQL() is called again on every pass and wrapped as a derived table. The
            ' outer GROUP BY collapses it to one row per REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO and
            ' CODIGO combination.
            Dim sql As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " & _
                                "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " & _
                                "WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO" & _
                                " GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"
            Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The filter value is the text of the item's second column (SubItems(1)), sent as
                ' a parameter instead of being joined into the SQL text.
                da.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", LVITEM.SubItems(1).Text)
                da.Fill(ds.REGISTROS_VENTAS_REMITOS)
            End Using
        Next

        'REPORTE 
        Dim rpt As New crListados_movimientos_remitos_por_item_tipos_destinatario
        'REPORTE RESUMIDO
        Dim rptr As New crListados_movimientos_remitos_por_item_tipos_destinatario_resumido
        ' The Finally block releases both report objects even if binding, parameter parsing or the
        ' viewer throws.
        Try

        'REPORTE 
        rpt.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        ' The connection and logon are set before the table is bound, so the report's own data
        ' source points at the configured server and database.
        rpt.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        ' The detailed and summary reports bind the same in-memory table, so both show exactly the
        ' rows collected above.
        rpt.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        ' VerifyDatabase checks the bound table against the report's table definition, so a column
        ' mismatch fails here rather than in the viewer.
        rpt.VerifyDatabase()

        ' Date.Parse uses the current culture and throws if either date box holds text that is not
        ' a date. The exception is raised inside the Try, so the reports are still disposed.
        rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        rpt.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rpt.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)

        'REPORTE RESUMIDO
        rptr.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rptr.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rptr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rptr.VerifyDatabase()

        ' The summary report receives every parameter except DECIMALES_PRECIO.
        rptr.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rptr.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rptr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rptr.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rptr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Uses the form's default instance: detailed report in crv1, summary in crv2, with the
        ' window title copied from this form.
        With frmReportesViewerConResumen
            .crv1.ReportSource = rpt
            .crv2.ReportSource = rptr
            .Text = Me.Text
            .ShowDialog()
            ' Disposing after the modal dialog closes means the next access to the default
            ' instance creates a new viewer form.
            .Dispose()
        End With
        Finally
            ' Close runs before Dispose on each report, once the viewer has been disposed or an
            ' exception has left the Try.
            rpt.Close()
            rpt.Dispose()
            rptr.Close()
            rptr.Dispose()
        End Try


        ' This line runs only when no exception escapes the Try block above.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same flow as the recipient-type print, but it filters on NUMERO_ESTABLECIMIENTO from
    ''' lvEstablecimiento and reuses the recipient-type report classes.
    ''' </summary>
    Private Sub ImpresoraEstablecimiento()

        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        For Each LVITEM As ListViewItem In lvEstablecimiento.CheckedItems
            Dim sql As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " & _
                                "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " & _
                                "WHERE NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" & _
                                " GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"
            Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The establishment number is taken from the second column of the checked item.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", LVITEM.SubItems(1).Text)
                da.Fill(ds.REGISTROS_VENTAS_REMITOS)
            End Using
        Next

        'REPORTE 
        Dim rpt As New crListados_movimientos_remitos_por_item_tipos_destinatario
        'REPORTE RESUMIDO
        Dim rptr As New crListados_movimientos_remitos_por_item_tipos_destinatario_resumido
        Try

        'REPORTE 
        rpt.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rpt.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rpt.VerifyDatabase()

        rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        rpt.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rpt.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)

        'REPORTE RESUMIDO
        rptr.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rptr.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rptr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rptr.VerifyDatabase()

        rptr.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rptr.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rptr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rptr.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rptr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rpt
            .crv2.ReportSource = rptr
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        Finally
            rpt.Close()
            rpt.Dispose()
            rptr.Close()
            rptr.Dispose()
        End Try


        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same flow, filtered on NUMERO_ALMACEN from lvAlmacen, using the warehouse-specific detailed
    ''' and summary reports.
    ''' </summary>
    Private Sub ImpresoraAlmacen()
        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        ' Each checked warehouse triggers a separate query, and its rows are added to the same
        ' table as the others.
        For Each LVITEM As ListViewItem In lvAlmacen.CheckedItems
            Dim sql As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " & _
                                "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " & _
                                "WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN" & _
                                " GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"
            Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", LVITEM.SubItems(1).Text)
                da.Fill(ds.REGISTROS_VENTAS_REMITOS)
            End Using
        Next

        'REPORTE 
        Dim rpt As New crListados_movimientos_remitos_por_item_almacen_detallado
        'REPORTE RESUMIDO
        Dim rptr As New crListados_movimientos_remitos_por_item_almacen_resumido
        ' Released in Finally just like the other print routines. The warehouse reports get the
        ' same parameter set, and the summary again omits DECIMALES_PRECIO.
        Try

        'REPORTE 
        rpt.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rpt.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rpt.VerifyDatabase()

        rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        rpt.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rpt.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)

        'REPORTE RESUMIDO
        rptr.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rptr.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rptr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rptr.VerifyDatabase()

        rptr.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rptr.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rptr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rptr.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rptr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rpt
            .crv2.ReportSource = rptr
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        Finally
            rpt.Close()
            rpt.Dispose()
            rptr.Close()
            rptr.Dispose()
        End Try


        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Prints by client. Each checked client row is matched on both the recipient type and the
    ''' client number, so the same number under two recipient types selects different rows.
    ''' </summary>
    Private Sub ImpresoraPorCliente()

        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        ' Loops by index over CheckedItems so that two columns of the same checked item can be
        ' read in one pass.
        For x = 0 To lvClientes.CheckedItems.Count - 1
            ' ISNULL maps a missing NUMERO_CLIENTE to 0. For example, a checked row with number
            ' "0" and type T picks up every row of type T that has no client number.
            Dim sql As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " & _
                                "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " & _
                                "WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO" & _
                                " AND ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE" & _
                                " GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"


            Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The recipient type comes from the fourth column (SubItems(3)) of the checked
                ' client row.
                da.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", lvClientes.CheckedItems(x).SubItems(3).Text)
                ' CInt turns the second column into an integer to match the ISNULL expression.
                ' Text that is not numeric throws here, before any report object is created.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", CInt(lvClientes.CheckedItems(x).SubItems(1).Text))
                da.Fill(ds.REGISTROS_VENTAS_REMITOS)
            End Using
        Next

        'REPORTE 
        Dim rpt As New crListados_movimientos_remitos_por_item_cliente_detallado
        'REPORTE RESUMIDO
        Dim rptr As New crListados_movimientos_remitos_por_item_cliente_resumido
        ' The client reports are configured and shown exactly like the other groupings, then
        ' released in Finally.
        Try

        'REPORTE 
        rpt.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rpt.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rpt.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rpt.VerifyDatabase()

        rpt.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rpt.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rpt.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        rpt.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rpt.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)

        'REPORTE RESUMIDO
        rptr.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rptr.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        rptr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        rptr.VerifyDatabase()

        rptr.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        rptr.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        rptr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        rptr.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rptr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rpt
            .crv2.ReportSource = rptr
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        Finally
            rpt.Close()
            rpt.Dispose()
            rptr.Close()
            rptr.Dispose()
        End Try


        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends the Excel export to the routine for the active tab, identified by the tab page's Name
    ''' rather than its caption.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        ' Renaming a tab page in the designer without updating these strings sends the click to
        ' Case Else.
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                ExcelNoAgrupado()
            Case "TabPageCliente"
                ExcelPorCliente()
            Case "TabPageFamilia"
                ExcelFamlia()
            Case "TabPageAlmacen"
                ExcelPorAlmacen()
            ' Any tab not listed here exports nothing.
            Case Else
                Exit Sub
        End Select

    End Sub

End Class
