' Builds and shows a pair of detailed and summary sales-by-item reports, with one private routine
' per filter list on the form. Each routine runs the query text returned by SQL_VISTA once for
' every checked entry of its ListView. It wraps that text as a derived table, keeps only rows
' whose key column equals the entry's second column, and appends all results into one typed
' dataset table. That table is pushed into two Crystal Reports documents, which also receive the
' date range, filter title, company name and address, and product name as parameters. Both
' documents are shown together in the frmReportesViewerConResumen dialog, then closed and disposed
' once it returns.
Imports Fenix_Datos_GT


Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters on the NUMERO_UNIDAD_NEGOCIO column using the entries checked in lvUnidadNegocios.
    ''' The three routines below follow the same steps and differ only in the list, the key column,
    ''' the report classes and which parameters they set.
    ''' </summary>
    Private Sub ImprimirPorUnidadNegocio()

        Me.Cursor = Cursors.WaitCursor

        ' One dataset collects the rows of every checked entry, so the reports show the union of
        ' all selections. With nothing checked, the table stays empty and the reports still open,
        ' just without rows.
        Dim Registros As New DataSetListados_movimientos_ventas_por_item_registros

        For Each lviItem As ListViewItem In Me.lvUnidadNegocios.CheckedItems
            Dim SQL_SELECT As String

            ' SQL_VISTA is called again on each pass. Its text becomes a subquery aliased
            ' VENTAS_FACTURAS_ITEMS so the outer WHERE can filter on one of its columns, and the
            ' key is sent as a parameter rather than pasted into the text.
            SQL_SELECT = "SELECT * FROM (" & Me.SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS" & " " & _
                "WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO"

            Using Adaptador As New SqlClient.SqlDataAdapter(SQL_SELECT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The key is the text of the checked row's second column (SubItems(1)), so that
                ' column must hold the value the view exposes in NUMERO_UNIDAD_NEGOCIO.
                Adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO", lviItem.SubItems(1).Text)
                ' Fill appends to the same table on each iteration instead of replacing it, and
                ' the adapter opens and closes its own connection for the call.
                Adaptador.Fill(Registros.VENTAS_FACTURAS_ITEMS)
            End Using
        Next

        ' The wait cursor covers only the queries; building and viewing the reports runs with the
        ' normal cursor.
        Me.Cursor = Cursors.Default

        ' The detailed and summary documents are built from the same rows and shown side by side
        ' in the viewer.
        Dim rDetallado As New crListados_movimientos_ventas_por_item_por_unidad_negocio_detallado
        Dim rResumido As New crListados_movimientos_ventas_por_item_por_unidad_negocio_resumido

        ' The connection and logon of the document's first data source are set before its table is
        ' bound. SetDataSource then makes the report read the in-memory rows loaded above.
        rDetallado.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rDetallado.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rDetallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        ' VerifyDatabase checks the document's table definitions against the supplied data before
        ' parameters are set and the report is shown.
        rDetallado.VerifyDatabase()

        ' Date.Parse reads the text boxes with the current culture and throws on text that is not
        ' a date. That would happen here, after the queries have already run.
        rDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        ' The report title is whatever text the status-bar label currently shows.
        rDetallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        ' Company name and address are looked up by the CUIT record held in mDB, separately for
        ' each report.
        rDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' Only the detailed document receives the quantity and price decimal counts; the summary
        ' document below gets the other six parameters.
        rDetallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rDetallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        rDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        rResumido.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rResumido.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rResumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rResumido.VerifyDatabase()

        rResumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rResumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rResumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' frmReportesViewerConResumen is used through its form default instance. crv1 gets the
        ' detailed report, crv2 gets the summary, and the dialog takes this form's caption.
        With frmReportesViewerConResumen
            .crv1.ReportSource = rDetallado
            .crv2.ReportSource = rResumido
            .Text = Me.Text
            ' ShowDialog blocks until the user closes the viewer, so the report documents stay in
            ' use for as long as it is open.
            .ShowDialog()
            ' Disposing the default instance makes the next reference create a fresh viewer form.
            .Dispose()
        End With

        ' The report documents are released only after the viewer that referenced them has been
        ' disposed.
        rDetallado.Close()
        rDetallado.Dispose()
        rResumido.Close()
        rResumido.Dispose()

        ' The cursor is set to Default again, although it was already reset after the queries.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same steps as ImprimirPorUnidadNegocio, but it filters on NUMERO_ESTABLECIMIENTO with the
    ''' entries checked in lvEstablecimientos and uses the establishment report pair.
    ''' </summary>
    Private Sub ImprimirPorEstablecimiento()

        Me.Cursor = Cursors.WaitCursor

        Dim Registros As New DataSetListados_movimientos_ventas_por_item_registros

        For Each lviItem As ListViewItem In Me.lvEstablecimientos.CheckedItems
            Dim SQL_SELECT As String

            ' The key column here is NUMERO_ESTABLECIMIENTO; the value still comes from the second
            ' column of each checked row.
            SQL_SELECT = "SELECT * FROM (" & Me.SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS" & " " & _
                "WHERE NUMERO_ESTABLECIMIENTO = @NUMERO"

            Using Adaptador As New SqlClient.SqlDataAdapter(SQL_SELECT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO", lviItem.SubItems(1).Text)
                Adaptador.Fill(Registros.VENTAS_FACTURAS_ITEMS)
            End Using
        Next

        Me.Cursor = Cursors.Default

        Dim rDetallado As New crListados_movimientos_ventas_por_item_por_establecimiento_detallado
        Dim rResumido As New crListados_movimientos_ventas_por_item_por_establecimiento_resumido

        rDetallado.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rDetallado.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rDetallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rDetallado.VerifyDatabase()

        rDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rDetallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' As in the business-unit routine, the decimal settings go only to the detailed report.
        rDetallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rDetallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        rDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        rResumido.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rResumido.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rResumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rResumido.VerifyDatabase()

        rResumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rResumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rResumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rDetallado
            .crv2.ReportSource = rResumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        rDetallado.Close()
        rDetallado.Dispose()
        rResumido.Close()
        rResumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same steps, filtering on NUMERO_CLIENTE with the entries checked in lvClientes and using the
    ''' customer report pair.
    ''' </summary>
    Private Sub ImprimirPorCliente()

        Me.Cursor = Cursors.WaitCursor

        Dim Registros As New DataSetListados_movimientos_ventas_por_item_registros

        For Each lviItem As ListViewItem In Me.lvClientes.CheckedItems
            Dim SQL_SELECT As String

            ' The outer WHERE compares NUMERO_CLIENTE with the second-column text of each checked
            ' customer row.
            SQL_SELECT = "SELECT * FROM (" & Me.SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS" & " " & _
                "WHERE NUMERO_CLIENTE = @NUMERO"

            Using Adaptador As New SqlClient.SqlDataAdapter(SQL_SELECT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO", lviItem.SubItems(1).Text)
                Adaptador.Fill(Registros.VENTAS_FACTURAS_ITEMS)
            End Using
        Next

        Me.Cursor = Cursors.Default

        Dim rDetallado As New crListados_movimientos_ventas_por_item_por_cliente_detallado
        Dim rResumido As New crListados_movimientos_ventas_por_item_por_cliente_resumido

        rDetallado.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rDetallado.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rDetallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rDetallado.VerifyDatabase()

        rDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rDetallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rDetallado.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        rDetallado.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        rDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        rResumido.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rResumido.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rResumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rResumido.VerifyDatabase()

        rResumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rResumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rResumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rDetallado
            .crv2.ReportSource = rResumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        rDetallado.Close()
        rDetallado.Dispose()
        rResumido.Close()
        rResumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same steps, filtering with the entries checked in lvPuntos_de_venta and using the
    ''' point-of-sale report pair.
    ''' </summary>
    Private Sub ImprimirPorPuntoVenta()

        Me.Cursor = Cursors.WaitCursor

        Dim Registros As New DataSetListados_movimientos_ventas_por_item_registros

        For Each lviItem As ListViewItem In Me.lvPuntos_de_venta.CheckedItems
            Dim SQL_SELECT As String

            ' Here the outer WHERE compares against NUMERO1, using the second-column text of each
            ' checked point-of-sale row.
            SQL_SELECT = "SELECT * FROM (" & Me.SQL_VISTA() & ") AS VENTAS_FACTURAS_ITEMS" & " " & _
                "WHERE NUMERO1 = @NUMERO"

            Using Adaptador As New SqlClient.SqlDataAdapter(SQL_SELECT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Adaptador.SelectCommand.Parameters.AddWithValue("@NUMERO", lviItem.SubItems(1).Text)
                Adaptador.Fill(Registros.VENTAS_FACTURAS_ITEMS)
            End Using
        Next

        Me.Cursor = Cursors.Default

        Dim rDetallado As New crListados_movimientos_ventas_por_item_por_punto_venta_detallado
        Dim rResumido As New crListados_movimientos_ventas_por_item_por_punto_venta_resumido

        rDetallado.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rDetallado.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rDetallado.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rDetallado.VerifyDatabase()

        rDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rDetallado.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rDetallado.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rDetallado.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' Unlike the other three routines, this detailed document gets only the same six
        ' parameters as the summary one, without DECIMALES_CANTIDAD or DECIMALES_PRECIO.
        rDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        rResumido.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        rResumido.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        rResumido.Database.Tables("VENTAS_FACTURAS_ITEMS").SetDataSource(Registros.Tables("VENTAS_FACTURAS_ITEMS"))
        rResumido.VerifyDatabase()

        rResumido.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        rResumido.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        rResumido.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        rResumido.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        rResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = rDetallado
            .crv2.ReportSource = rResumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        ' As in the other routines, both documents are closed and disposed only after the viewer
        ' dialog has returned and been disposed.
        rDetallado.Close()
        rDetallado.Dispose()
        rResumido.Close()
        rResumido.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

End Class
