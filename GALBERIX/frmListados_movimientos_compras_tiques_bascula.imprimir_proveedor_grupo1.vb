' Builds and shows the weighbridge-ticket purchase listings for whichever tab of the form is
' selected. The print button checks the print permission and validates both date boxes, then calls
' a detailed and a summary report builder for that tab and shows the two reports together in one
' dialog. The builders shown here each run the ticket query once per checked list item. They add
' the rows to a single DataTable, bind it to a report, and fill in header parameters from the date
' boxes, the current company record and the status-bar title. Because the builders re-parse the
' date boxes without checking them, they rely on the handler's validation running first.
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for every listing on this form. A tab whose name matches no Case falls through
    ''' the Select and nothing is shown.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        ' The permission check comes before any parsing or querying, so an unauthorised user gets
        ' no report work done at all.
        If Not oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA AGRUPADOS") Then
            Exit Sub
        End If

        ' Both dates are validated here so that the DateTime.Parse calls inside the report
        ' builders cannot throw when reached from this handler.
        Dim fecha_desde As Date
        If Not DateTime.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim fecha_hasta As Date
        If Not DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' Chooses the report pair by the selected tab's Name, not its index, so reordering the
        ' tabs does not change which builders run.
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case TabPageProveedor.Name
                ' The detailed report goes to the first viewer and the summary to the second. Both
                ' builders query the database separately with the same filters, so each checked
                ' item is read twice.
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorProveedorDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorProveedorResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                ' The dialog is a default form instance. Disposing it after the modal call returns
                ' means the next print gets a freshly created viewer rather than one still holding
                ' the previous report sources.
                frmReportesViewerConResumen.Dispose()
            Case TabPageGrupo1.Name
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorGrupo1Detallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorGrupo1Resumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            Case TabPageMateriaPrima.Name
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorMateriaPrimaDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorMateriaPrimaResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            Case TabPageCuadrillero.Name
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorCuadrilleroDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorCuadrilleroResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            Case TabPageChacra.Name
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorChacraDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorChacraResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            Case TabPageMes.Name
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorMesDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorMesResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            Case TabPageBascula.Name
                frmReportesViewerConResumen.crv1.ReportSource = CrearReportePorBasculaDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReportePorBasculaResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            ' The ungrouped listing has only one report, so it uses the single-viewer form instead
            ' of the two-viewer one.
            Case TabPageNoAgrupado.Name
                frmReportesViewer.crv.ReportSource = CrearReporteNoAgrupado()
                frmReportesViewer.Text = Me.Text
                frmReportesViewer.ShowDialog()
                frmReportesViewer.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Detailed listing for the checked providers. Its query, bindings and parameters are identical
    ''' to the summary builder below; only the report class differs.
    ''' </summary>
    Private Function CrearReportePorProveedorDetallado() As cListados_movimientos_compras_tiques_por_productor_detallado
        Dim oReporte As New cListados_movimientos_compras_tiques_por_productor_detallado

        ' Points the report's first data-source connection at the configured server and database
        ' and logs it on. The rows themselves come from the DataTable bound further down.
        oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        ' A fresh typed DataSet per call keeps rows from a previous build out of this report.
        Dim ds As New DataSetListados_movimientos_compras_tiques_bascula

        ' With no providers checked the loop does not run, the table stays empty and the report is
        ' produced with no detail rows.
        For Each oT As ListViewItem In lvProveedores.CheckedItems
            ' The company id and the producer type 1 are concatenated into the SQL text, while the
            ' provider number goes in as a parameter. For example, with providers 12 and 40
            ' checked, this runs twice with @NUMERO_PROVEEDOR set to "12" and then "40".
            Dim sQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT.ToString & _
                                " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(1) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using da As New SqlClient.SqlDataAdapter(sQL, CADENA_CONEXION_SQLSERVER())
                ' Sub-item 1 of each checked row holds the provider number. AddWithValue passes it
                ' as the text shown in the list.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", oT.SubItems.Item(1).Text)
                ' Fill appends to the same table on every pass, so rows for all checked providers
                ' end up in one table that the report groups.
                da.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next

        ' Binding is done after the loop so the report sees the complete set of rows.
        ' VerifyDatabase then checks the report's table definition against what was bound.
        oReporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        oReporte.VerifyDatabase()

        ' The report header shows the company id and the date range. The dates are parsed again
        ' from the text boxes, which the click handler has already validated.
        oReporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        ' Name, address and tax id are looked up by the current company id on every build. Each
        ' lookup is a separate call on the company table object.
        oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        ' The title comes from the status-bar label that describes the active filter, so the
        ' printed heading matches what is on screen.
        oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oReporte
    End Function

    ''' <summary>
    ''' Summary counterpart of the provider listing. It uses the same per-provider query and
    ''' parameters, differing only in the report class it fills.
    ''' </summary>
    Private Function CrearReportePorProveedorResumido() As cListados_movimientos_compras_tiques_por_productor_resumido
        Dim oReporte As New cListados_movimientos_compras_tiques_por_productor_resumido

        oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        Dim ds As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oT As ListViewItem In lvProveedores.CheckedItems
            Dim sQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT.ToString & _
                                " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(1) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using da As New SqlClient.SqlDataAdapter(sQL, CADENA_CONEXION_SQLSERVER())
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", oT.SubItems.Item(1).Text)
                da.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next

        oReporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oReporte
    End Function

    ''' <summary>
    ''' Detailed listing for the checked first-level groups. Like its summary twin below, it filters
    ''' by group name instead of provider number and sets no TITULO parameter.
    ''' </summary>
    Private Function CrearReportePorGrupo1Detallado() As cListados_movimientos_compras_tiques_por_grupo1_proveedor_detallado
        Dim oReporte As New cListados_movimientos_compras_tiques_por_grupo1_proveedor_detallado

        oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        Dim ds As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oT As ListViewItem In lvGrupo1.CheckedItems
            ' Sub-item 1 here holds the group name. Each checked group issues one query with the
            ' company and producer-type 1 conditions, and its rows are appended to the shared
            ' table.
            Dim sQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT.ToString & _
                                " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(1) & " AND TIQUES_BASCULA.NOMBRE_GRUPO1 = @NOMBRE_GRUPO1"

            Using da As New SqlClient.SqlDataAdapter(sQL, CADENA_CONEXION_SQLSERVER())
                da.SelectCommand.Parameters.AddWithValue("@NOMBRE_GRUPO1", oT.SubItems.Item(1).Text)
                da.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next

        oReporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        ' The header gets company data, dates and the product name. The filter title label is not
        ' passed to these group reports.
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oReporte
    End Function

    ''' <summary>
    ''' Summary version of the group listing. The query loop and parameter values are the same as
    ''' the detailed group builder.
    ''' </summary>
    Private Function CrearReportePorGrupo1Resumido() As cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido
        Dim oReporte As New cListados_movimientos_compras_tiques_por_grupo1_proveedor_resumido

        oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        Dim ds As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oT As ListViewItem In lvGrupo1.CheckedItems
            Dim sQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT.ToString & _
                                " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(1) & " AND TIQUES_BASCULA.NOMBRE_GRUPO1 = @NOMBRE_GRUPO1"

            Using da As New SqlClient.SqlDataAdapter(sQL, CADENA_CONEXION_SQLSERVER())
                da.SelectCommand.Parameters.AddWithValue("@NOMBRE_GRUPO1", oT.SubItems.Item(1).Text)
                da.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next

        oReporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oReporte
    End Function

    ''' <summary>
    ''' Detailed listing for the checked raw materials. It follows the same connect, fill, bind and
    ''' parameter sequence as the provider builders.
    ''' </summary>
    Private Function CrearReportePorMateriaPrimaDetallado() As cListados_movimientos_compras_tiques_por_materia_prima_detallado
        Dim oReporte As New cListados_movimientos_compras_tiques_por_materia_prima_detallado

        oReporte.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporte.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

        Dim ds As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oT As ListViewItem In lvMateriaPrima.CheckedItems
            ' The only condition in this query is the raw-material code; the company id appears in
            ' this builder only as a report parameter.
            Dim sQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA WHERE " & _
                                "TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA"

            Using da As New SqlClient.SqlDataAdapter(sQL, CADENA_CONEXION_SQLSERVER())
                ' Sub-item 1 of each checked row supplies the raw-material code, passed as the
                ' list text.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", oT.SubItems.Item(1).Text)
                da.Fill(ds.IMPRIMIR_REGISTROS)
            End Using
        Next

        oReporte.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(ds.IMPRIMIR_REGISTROS)
        oReporte.VerifyDatabase()

        oReporte.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))

        ' This builder passes the status-bar filter title, as the provider builders do.
        oReporte.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oReporte
    End Function

End Class
