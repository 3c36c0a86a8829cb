' Four private routines build the sales-by-item listing and show it in a two-pane report viewer.
' Each loads rows from the query text returned by SQL_VISTA into the VENTAS_FACTURAS_ITEMS table
' of a typed dataset. It then binds that one table to a detailed and a summary Crystal report,
' fills their parameters from the form's date boxes, the filter status label and the company
' record, and opens frmReportesViewerConResumen modally. ImprimirNoAgrupado runs the query once
' without a filter. The other three run it once per checked entry of a list view and pile the
' results into the same table before any report is built. Both reports are closed and disposed
' only after the viewer dialog returns.
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form


#Region "IMPRIMIR"

    ''' <summary>
    ''' Ungrouped listing: one query over the whole SQL_VISTA result, with no WHERE clause, so every
    ''' row that query returns reaches both reports.
    ''' </summary>
    Private Sub ImprimirNoAgrupado()

        ' A new typed dataset on each call, so rows from an earlier print never carry over into
        ' this one.
        Dim oDataSet As New DataSetListados_movimientos_ventas_por_item_registros
        ' The wait cursor covers only the database load; it is reset before the reports are built
        ' and shown.
        Me.Cursor = Cursors.WaitCursor


        ' SQL_VISTA supplies the inner query and the outer SELECT wraps it as a derived table
        ' named VENTAS_FACTURAS_ITEMS, matching the dataset table and the report table name used
        ' below.
        Dim sSQL As String = "SELECT * " &
                             "FROM (" & SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS"

        ' The Using block disposes the adapter even if Fill throws; Fill opens and closes the
        ' connection by itself, so no explicit Open is needed.
        Using adapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' If the query returns nothing, the table stays empty and both reports are still built
            ' and shown with no detail rows.
            adapter.Fill(oDataSet.VENTAS_FACTURAS_ITEMS)
        End Using


        Me.Cursor = Cursors.Default

        Dim oReporte_detallado As New crListados_movimientos_ventas_por_item_no_agrupado_detallado
        Dim oReporte_resumido As New crListados_movimientos_ventas_por_item_no_agrupado_resumido

        '-------------------------------------------------------------------------------------
        '--- REPORTE DETALLADO
        '-------------------------------------------------------------------------------------
        oReporte_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                            mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        ' Connection and logon are set before the data source is replaced so the report's own
        ' connection definition is consistent when VerifyDatabase runs.
        oReporte_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' Pushes the already-loaded DataTable into the report, so the report prints these rows
        ' instead of querying the server itself.
        oReporte_detallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        ' Checks the report's table definition against the bound data; it comes after
        ' SetDataSource and before the parameters are assigned.
        oReporte_detallado.VerifyDatabase()
        ' Date.Parse reads the text box with the current culture and throws a FormatException if
        ' the text is not a valid date; by this point the data has already been loaded.
        oReporte_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        ' The title is whatever text the filter status label shows at print time, so the report
        ' heading follows the filter description rather than being rebuilt here.
        oReporte_detallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        ' Company name and address are looked up by mDB.REGISTRO_CUIT through oTABLA_CUITS, one
        ' call per parameter and per report.
        oReporte_detallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' Only the detailed report receives the DECIMALES_CANTIDAD and DECIMALES_PRECIO settings;
        ' the summary report below is given neither.
        oReporte_detallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oReporte_detallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporte_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        '-------------------------------------------------------------------------------------
        '--- REPORTE RESUMIDO
        '-------------------------------------------------------------------------------------
        oReporte_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                            mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' The summary report binds to the very same DataTable instance as the detailed one, so
        ' both print identical rows.
        oReporte_resumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_resumido.VerifyDatabase()
        oReporte_resumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_resumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_resumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        'FORMAR EL VISOR
        With frmReportesViewerConResumen
            ' crv1 shows the detailed report and crv2 the summary; the viewer needs both sources
            ' assigned before ShowDialog.
            .crv1.ReportSource = oReporte_detallado
            .crv2.ReportSource = oReporte_resumido
            .Text = Me.Text
            ' ShowDialog blocks here until the user closes the viewer, so the reports below stay
            ' open for as long as they are on screen.
            .ShowDialog()
            ' Disposing the default form instance means the next access to
            ' frmReportesViewerConResumen creates a fresh form with no leftover report sources.
            .Dispose()
        End With

        ' Reports are closed and disposed only after the viewer is gone, because the viewer reads
        ' them while it is open.
        oReporte_detallado.Close()
        oReporte_detallado.Dispose()
        oReporte_resumido.Close()
        oReporte_resumido.Dispose()

        ' The cursor is set back to default a second time at the very end of the routine.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Family listing: one query per family checked in lvFamilia, every result appended to a single
    ''' table, then printed with the per-family report pair.
    ''' </summary>
    Private Sub ImprimirPorFamilia()

        Me.Cursor = Cursors.WaitCursor
        ' One dataset is shared by all iterations of the loop below, so each family's rows
        ' accumulate instead of replacing the previous ones.
        Dim oDataSet As New DataSetListados_movimientos_ventas_por_item_registros

        ' With no family checked the loop does not run, the table stays empty and the reports
        ' still open with no rows. Checking families A and B runs two queries, and the table ends
        ' with A's rows followed by B's.
        For Each oItem As ListViewItem In lvFamilia.CheckedItems


            ' The derived-table alias lets the WHERE clause filter on the view's CODIGO_FAMILIA
            ' column; SQL_VISTA is called again on every iteration.
            Dim sSQL As String = "SELECT * " &
                                  "FROM (" & SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS " &
                                  "WHERE CODIGO_FAMILIA = @CODIGO"

            ' A new adapter, and so a new connection, is created for each checked family.
            Using adapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The code is the text of SubItems(1), the list view's second column, not the
                ' item's own text; an item without that subitem throws. The value is passed as a
                ' parameter, never concatenated into the SQL, and is sent as a string.
                adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", oItem.SubItems(1).Text)
                adapter.Fill(oDataSet.VENTAS_FACTURAS_ITEMS)
            End Using

        Next

        Me.Cursor = Cursors.Default


        ' Report classes specific to the family grouping; the rest of the setup is the same as in
        ' the ungrouped routine.
        Dim oReporte_detallado As New crListados_movimientos_ventas_por_item_por_familia_detallado
        Dim oReporte_resumido As New crListados_movimientos_ventas_por_item_por_familia_resumido


        '-------------------------------------------------------------------------------------
        '--- REPORTE DETALLADO
        '-------------------------------------------------------------------------------------
        oReporte_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                       mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' Both reports bind to the table holding the combined rows of every checked family.
        oReporte_detallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_detallado.VerifyDatabase()
        oReporte_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_detallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_detallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oReporte_detallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporte_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        '-------------------------------------------------------------------------------------
        '--- REPORTE RESUMIDO
        '-------------------------------------------------------------------------------------
        oReporte_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                       mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporte_resumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_resumido.VerifyDatabase()
        oReporte_resumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_resumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_resumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Same two-pane viewer as the other routines: detailed report on the first pane, summary
        ' on the second, window title copied from this form.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oReporte_detallado
            .crv2.ReportSource = oReporte_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        oReporte_detallado.Close()
        oReporte_detallado.Dispose()
        oReporte_resumido.Close()
        oReporte_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' VAT-type listing: same flow as the family version, but each checked entry of
    ''' lvTipoPorcentajeIVA filters on TIPO_PORCENTAJE_IVA.
    ''' </summary>
    Private Sub ImprimirPorTipoPorcentajeIVA()

        Me.Cursor = Cursors.WaitCursor
        Dim oDataSet As New DataSetListados_movimientos_ventas_por_item_registros

        ' No checked VAT type leaves the table empty; each checked type adds its matching rows to
        ' the same table.
        For Each oItem As ListViewItem In lvTipoPorcentajeIVA.CheckedItems

            ' The filter column is TIPO_PORCENTAJE_IVA, taken from the derived table built around
            ' SQL_VISTA.
            Dim sSQL As String = "SELECT * " &
                                  "FROM (" & SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS " &
                                  "WHERE TIPO_PORCENTAJE_IVA = @CODIGO"

            Using adapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' As in the family routine, the code comes from the second column of the checked
                ' item and is passed as a string parameter.
                adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", oItem.SubItems(1).Text)
                adapter.Fill(oDataSet.VENTAS_FACTURAS_ITEMS)
            End Using

        Next

        Me.Cursor = Cursors.Default

        ' The detailed and summary report classes for this grouping.
        Dim oReporte_detallado As New crListados_movimientos_ventas_por_item_por_tipo_porcentaje_iva
        Dim oReporte_resumido As New crListados_movimientos_ventas_por_item_por_tipo_porcentaje_iva_resumido

        '-------------------------------------------------------------------------------------
        '--- REPORTE DETALLADO
        '-------------------------------------------------------------------------------------
        oReporte_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                        mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' Detailed and summary reports both receive the accumulated table, the same way as in the
        ' other groupings.
        oReporte_detallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_detallado.VerifyDatabase()
        oReporte_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_detallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_detallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oReporte_detallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporte_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        '-------------------------------------------------------------------------------------
        '--- REPORTE RESUMIDO
        '-------------------------------------------------------------------------------------
        oReporte_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                        mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporte_resumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_resumido.VerifyDatabase()
        oReporte_resumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_resumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_resumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        'FORMAR EL VISOR
        With frmReportesViewerConResumen
            ' After ShowDialog returns, the viewer is disposed and then both reports are closed
            ' and released.
            .crv1.ReportSource = oReporte_detallado
            .crv2.ReportSource = oReporte_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        oReporte_detallado.Close()
        oReporte_detallado.Dispose()
        oReporte_resumido.Close()
        oReporte_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Voucher-type listing: one query per checked entry of lvTipoComprobante, filtered on
    ''' TIPO_COMPROBANTE, results combined before printing.
    ''' </summary>
    Private Sub ImprimirPorTipoComprobante()

        Me.Cursor = Cursors.WaitCursor
        Dim oDataSet As New DataSetListados_movimientos_ventas_por_item_registros

        ' An empty selection prints an empty listing; several checked types produce one table with
        ' each type's rows appended in checking order.
        For Each oItem As ListViewItem In lvTipoComprobante.CheckedItems

            ' TIPO_COMPROBANTE is the filter column here; the rest of the query is identical to
            ' the other grouped routines.
            Dim sSQL As String = "SELECT * " &
                                  "FROM (" & SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS " &
                                  "WHERE TIPO_COMPROBANTE = @CODIGO"

            Using adapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The code is read from SubItems(1) of the checked item and bound as the @CODIGO
                ' parameter.
                adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", oItem.SubItems(1).Text)
                adapter.Fill(oDataSet.VENTAS_FACTURAS_ITEMS)
            End Using

        Next

        Me.Cursor = Cursors.Default

        ' The report pair for the voucher-type grouping; only the detailed one receives the
        ' decimal-place parameters.
        Dim oReporte_detallado As New crListados_movimientos_ventas_por_item_por_tipo_comprobante
        Dim oReporte_resumido As New crListados_movimientos_ventas_por_item_por_tipo_comprobante_resumido


        '-------------------------------------------------------------------------------------
        '--- REPORTE DETALLADO
        '-------------------------------------------------------------------------------------
        oReporte_detallado.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                           mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_detallado.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporte_detallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_detallado.VerifyDatabase()
        oReporte_detallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_detallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_detallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_detallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_detallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oReporte_detallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporte_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        '-------------------------------------------------------------------------------------
        '--- REPORTE RESUMIDO
        '-------------------------------------------------------------------------------------
        oReporte_resumido.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL,
                                                                           mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporte_resumido.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' The summary report shares the detailed report's DataTable, so both show the same
        ' combined voucher-type rows.
        oReporte_resumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(oDataSet.VENTAS_FACTURAS_ITEMS)
        oReporte_resumido.VerifyDatabase()
        oReporte_resumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporte_resumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporte_resumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporte_resumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporte_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        'FORMAR EL VISOR
        With frmReportesViewerConResumen
            ' Same two-pane arrangement as the other routines, with the window title copied from
            ' this form.
            .crv1.ReportSource = oReporte_detallado
            .crv2.ReportSource = oReporte_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        ' Cleanup runs only after the modal viewer has closed and been disposed.
        oReporte_detallado.Close()
        oReporte_detallado.Dispose()
        oReporte_resumido.Close()
        oReporte_resumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub


#End Region

End Class
