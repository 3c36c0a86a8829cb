' Prints grouped purchase-item listings by supplier, warehouse or accounting month, and fills the
' checklists that pick which groups to print. PoblarListViews lists the distinct groups of the
' shared subquery CONSULTA_SQL_TIPO_ITEM_VENTA for the selected inner tab, checks every row, and
' runs again when a date box loses focus or the inner tab changes. Each print method runs one
' filtered query per checked row, appending all results into one typed dataset table, then binds
' that table to a detailed and a summary Crystal report shown together in
' frmReportesViewerConResumen. The key text a list stores in SubItems(1) is the value its print
' method sends back as the SQL filter, so both sides must keep the same column and format.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form


#Region "Imprimir"

    ''' <summary>
    ''' Builds the supplier listing: one query per checked supplier row, all filtered to the Compra
    ''' concept, then both supplier reports bound to the same rows and shown modally.
    ''' </summary>
    Private Sub ImprimirPorProveedor()

        Me.Cursor = Cursors.WaitCursor

        ' A single dataset collects the rows of every checked supplier, so the reports see the
        ' union of all selected groups.
        Dim ds As New DataSetListados_movimientos_compras_facturas_por_item

        ' With nothing checked the loop runs zero times and the reports still open, bound to an
        ' empty table.
        For Each item_check As ListViewItem In lvItemsPorProveedores.CheckedItems

            ' The concept filter is written into the SQL text while the supplier number travels as
            ' a parameter; the subquery alias matches the dataset table name used when binding the
            ' reports.
            Dim CONSULTA As String = "SELECT * FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS COMPRAS_FACTURAS_ITEMS 
                             WHERE 
                             TIPO_CONCEPTO = " & mTiposGeneral.TiposConceptoCompraENUM.Compra & " AND
                             NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            'Insertar la consulta en el adaptador.
            Using adapter As New SqlDataAdapter(CONSULTA, mDB.CADENA_CONEXION_SQLSERVER())

                ' Items are added with empty text, so SubItems(0) is that text and SubItems(1) is
                ' the supplier number written by PoblarListViews; each Fill appends to the table
                ' rather than replacing earlier suppliers' rows.
                adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", item_check.SubItems.Item(1).Text)

                'Rellenar el dataset y la tabla. 
                adapter.Fill(ds.COMPRAS_FACTURAS_ITEMS)
            End Using

        Next

        ' The wait cursor only covers the queries; report setup and the modal viewer run with the
        ' normal cursor.
        Me.Cursor = Cursors.Default

        Dim oReporteSeleccionadoV2_DETALLADO As New crListados_movimientos_compras_por_item_por_proveedor_detallado

        Dim oReporteSeleccionadoV2_RESUMIDO As New crListados_movimientos_compras_por_item_por_proveedor_resumido


        ' Connection and logon come from the mDB settings, then the report table is pointed at the
        ' in-memory dataset, so the report shows the rows fetched above.
        oReporteSeleccionadoV2_DETALLADO.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporteSeleccionadoV2_DETALLADO.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporteSeleccionadoV2_DETALLADO.Database.Tables.Item("COMPRAS_FACTURAS_ITEMS").SetDataSource(ds.COMPRAS_FACTURAS_ITEMS)
        ' VerifyDatabase runs after the data source is attached and before any parameter is set,
        ' in the same order for both reports.
        oReporteSeleccionadoV2_DETALLADO.VerifyDatabase()
        ' Both date boxes are parsed directly, so printing assumes they hold valid dates;
        ' Date.Parse raises an exception on any other text.
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        ' Company name and address are looked up through oTABLA_CUITS using mDB.REGISTRO_CUIT,
        ' once per report.
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' Quantity and price decimal counts go only to the detailed supplier report; the summary
        ' report below gets no decimal parameters.
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The summary report is bound to the same dataset table, so both views are drawn from
        ' identical rows.
        oReporteSeleccionadoV2_RESUMIDO.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporteSeleccionadoV2_RESUMIDO.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporteSeleccionadoV2_RESUMIDO.Database.Tables.Item("COMPRAS_FACTURAS_ITEMS").SetDataSource(ds.COMPRAS_FACTURAS_ITEMS)
        oReporteSeleccionadoV2_RESUMIDO.VerifyDatabase()
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' ShowDialog blocks until the viewer closes; disposing it afterwards means the next use of
        ' the form name builds a fresh default instance.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oReporteSeleccionadoV2_DETALLADO
            .crv2.ReportSource = oReporteSeleccionadoV2_RESUMIDO
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        ' The reports are closed and disposed only after the modal viewer has returned, because
        ' the viewer controls still use them while it is open.
        oReporteSeleccionadoV2_DETALLADO.Close()
        oReporteSeleccionadoV2_DETALLADO.Dispose()
        oReporteSeleccionadoV2_RESUMIDO.Close()
        oReporteSeleccionadoV2_RESUMIDO.Dispose()

        ' Resets the cursor again at the end, which was already set to default after the query
        ' loop.
        Me.Cursor = Cursors.Default

    End Sub

    'VERSION CON LIST_VIEW DEL DESIGNER
    Private Sub ImprimirPorAlmacen()


        ' Builds the warehouse listing the same way as the supplier version: one query per checked
        ' warehouse row into a shared dataset, then a detailed and a summary warehouse report in
        ' the viewer.
        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSetListados_movimientos_compras_facturas_por_item

        For Each item_check As ListViewItem In lvItemsPorAlmacen.CheckedItems

            'Creamos el adaptador
            Dim CONSULTA As String = "SELECT * FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS COMPRAS_FACTURAS_ITEMS 
             WHERE 
             TIPO_CONCEPTO = @TIPO_CONCEPTO AND
             NUMERO_ALMACEN = @NUMERO_ALMACEN"
            'Insertar la consulta en el adaptador.
            Using adapter As New SqlDataAdapter(CONSULTA, mDB.CADENA_CONEXION_SQLSERVER())

                ' The Compra concept is sent as a command parameter here, while the supplier and
                ' month versions write it into the SQL text.
                adapter.SelectCommand.Parameters.AddWithValue("@TIPO_CONCEPTO", mTiposGeneral.TiposConceptoCompraENUM.Compra)
                ' SubItems(1) holds the warehouse number that PoblarListViews placed first after
                ' the empty item text; each Fill appends that warehouse's rows.
                adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", item_check.SubItems.Item(1).Text)

                'Rellenar el dataset y la tabla. 
                adapter.Fill(ds.COMPRAS_FACTURAS_ITEMS)
            End Using

        Next

        Me.Cursor = Cursors.Default

        ' Warehouse report classes; their table is also named COMPRAS_FACTURAS_ITEMS, so the same
        ' binding steps apply.
        Dim oReporteSeleccionadoV2_DETALLADO As New crListados_movimientos_compras_por_item_por_almacen_detallado

        Dim oReporteSeleccionadoV2_RESUMIDO As New crListados_movimientos_compras_por_item_por_almacen_resumido


        ' Same binding order as the supplier reports: connection, logon, data source, verify, then
        ' parameters.
        oReporteSeleccionadoV2_DETALLADO.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporteSeleccionadoV2_DETALLADO.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporteSeleccionadoV2_DETALLADO.Database.Tables.Item("COMPRAS_FACTURAS_ITEMS").SetDataSource(ds.COMPRAS_FACTURAS_ITEMS)
        oReporteSeleccionadoV2_DETALLADO.VerifyDatabase()
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' Decimal settings are passed to the detailed warehouse report only, matching the supplier
        ' version.
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        oReporteSeleccionadoV2_RESUMIDO.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporteSeleccionadoV2_RESUMIDO.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporteSeleccionadoV2_RESUMIDO.Database.Tables.Item("COMPRAS_FACTURAS_ITEMS").SetDataSource(ds.COMPRAS_FACTURAS_ITEMS)
        oReporteSeleccionadoV2_RESUMIDO.VerifyDatabase()
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The viewer shows the detailed report in crv1 and the summary in crv2 and takes this
        ' form's caption.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oReporteSeleccionadoV2_DETALLADO
            .crv2.ReportSource = oReporteSeleccionadoV2_RESUMIDO
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        oReporteSeleccionadoV2_DETALLADO.Close()
        oReporteSeleccionadoV2_DETALLADO.Dispose()
        oReporteSeleccionadoV2_RESUMIDO.Close()
        oReporteSeleccionadoV2_RESUMIDO.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    'VERSION CON LIST_VIEW DEL DESIGNER
    Private Sub ImprimirPorMes()

        ' Builds the month listing: each checked month key selects rows whose accounting date
        ' falls in that year and month, then both month reports are shown.
        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSetListados_movimientos_compras_facturas_por_item


        'Ver si hay punteros marcados puestos o no

        'Tiene que recorrer localizar los que tiene puestos y filtrar por ellos en el reporte.

        For Each item_check As ListViewItem In lvItemsPorMes.CheckedItems

            'Creamos el adaptador
            Dim CONSULTA As String = "SELECT * FROM 
                             (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS SQL 
                             WHERE 
                             TIPO_CONCEPTO = " & mTiposGeneral.TiposConceptoCompraENUM.Compra & " AND 
                             LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) = @MES"
            'Insertar la consulta en el adaptador.
            Using adapter As New SqlDataAdapter(CONSULTA, mDB.CADENA_CONEXION_SQLSERVER())

                ' The key is compared as text against the same expression PoblarListViews used to
                ' build it: LTRIM(STR(...)) strips the padding STR adds, and a month of 3 becomes
                ' '003' then RIGHT keeps '03', giving year, slash, two-digit month.
                adapter.SelectCommand.Parameters.AddWithValue("@MES", item_check.SubItems.Item(1).Text)

                'Rellenar el dataset y la tabla. 
                adapter.Fill(ds.COMPRAS_FACTURAS_ITEMS)
            End Using

        Next

        Me.Cursor = Cursors.Default

        ' Month report classes, bound to the same dataset table name as the other groupings.
        Dim oReporteSeleccionadoV2_DETALLADO As New crListados_movimientos_compras_por_item_por_mes_detallado

        Dim oReporteSeleccionadoV2_RESUMIDO As New crListados_movimientos_compras_por_item_por_mes_resumido


        oReporteSeleccionadoV2_DETALLADO.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporteSeleccionadoV2_DETALLADO.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporteSeleccionadoV2_DETALLADO.Database.Tables.Item("COMPRAS_FACTURAS_ITEMS").SetDataSource(ds.COMPRAS_FACTURAS_ITEMS)
        oReporteSeleccionadoV2_DETALLADO.VerifyDatabase()
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        ' The detailed month report gets no decimal parameters, unlike its supplier and warehouse
        ' counterparts.
        oReporteSeleccionadoV2_DETALLADO.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Summary month report receives the same data source and the same parameters as the
        ' detailed one.
        oReporteSeleccionadoV2_RESUMIDO.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oReporteSeleccionadoV2_RESUMIDO.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oReporteSeleccionadoV2_RESUMIDO.Database.Tables.Item("COMPRAS_FACTURAS_ITEMS").SetDataSource(ds.COMPRAS_FACTURAS_ITEMS)
        oReporteSeleccionadoV2_RESUMIDO.VerifyDatabase()
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oReporteSeleccionadoV2_RESUMIDO.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' Same modal viewer flow; the reports are released only after ShowDialog returns.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oReporteSeleccionadoV2_DETALLADO
            .crv2.ReportSource = oReporteSeleccionadoV2_RESUMIDO
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

        oReporteSeleccionadoV2_DETALLADO.Close()
        oReporteSeleccionadoV2_DETALLADO.Dispose()
        oReporteSeleccionadoV2_RESUMIDO.Close()
        oReporteSeleccionadoV2_RESUMIDO.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

#End Region

    ''' <summary>
    ''' Closes this form; the toolbar exit button routes here too.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click

        ' Reuses the exit button handler so both controls close the form the same way.
        Call cmdSalir_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Refills the checklist for the selected inner tab from the distinct groups of
    ''' CONSULTA_SQL_TIPO_ITEM_VENTA, checking every row so that printing covers all groups by
    ''' default.
    ''' </summary>
    Private Sub PoblarListViews()

        ' Nothing is refreshed unless both date boxes parse as dates; an invalid box leaves the
        ' lists as they were.
        If IsDate(txtFecha_desde.Text) AndAlso IsDate(txtFecha_hasta.Text) Then

            Cursor = Cursors.WaitCursor

            ' Dispatch is by the tab pages' Name strings, so renaming a tab page in the designer
            ' silently skips its branch.
            Select Case TabControl1.SelectedTab.Name

                Case "TabPageItemsVenta"
                    Select Case TabControl2.SelectedTab.Name
                        ' The ungrouped tab has no checklist to fill.
                        Case "TabPageItemsVentaNoagrupado"

                        Case "TabPageItemsVentaPorFamilia"

                            ' ANADIDO CON LIST_VIEW DEL DESIGNER
                            Me.lvItemsFamilia.Items.Clear()

                            Dim dt As New DataTable

                            ' Rows without a family are excluded, and grouping by code and
                            ' description gives one row per pair, ordered by code.
                            Dim consulta As String = "SELECT CODIGO_FAMILIA, DESCRIPCION_FAMILIA FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS SUBCONSULTA_SQL WHERE NOT CODIGO_FAMILIA IS NULL GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA ORDER BY CODIGO_FAMILIA"

                            'Abrimos  nueva conexión y
                            'creamos un objeto SqlDataAdapter para rellenar los datos
                            Using da As New SqlDataAdapter(consulta, mDB.CADENA_CONEXION_SQLSERVER())
                                'Rellenamos el objeto DataTable con los datos
                                da.Fill(dt)
                            End Using


                            ' ANADIDO CON LVFAMILIAS DEL DESIGNER
                            Me.lvItemsFamilia.Items.Clear()

                            For Each dr As DataRow In dt.Rows

                                ' Empty item text keeps the code in SubItems(1) and the
                                ' description in SubItems(2).
                                With lvItemsFamilia.Items.Add("")
                                    .SubItems.Add(dr.Item("CODIGO_FAMILIA").ToString)
                                    .SubItems.Add(dr.Item("DESCRIPCION_FAMILIA").ToString)
                                    .Checked = True
                                End With

                            Next

                        Case "TabPageItemsVentaPorProveedor"


                            Dim dt_proveedores As New DataTable

                            ' This branch opens its own connection and hands it to the adapter,
                            ' unlike the family and warehouse branches that pass the connection
                            ' string.
                            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())

                                cn.Open()

                                ' NULL supplier number and name are turned into 0 and ' NO
                                ' REGISTRADO' so those rows group into one entry; the list is
                                ' ordered by the displayed name.
                                Dim CONSULTA As String = "SELECT ISNULL(NUMERO_PROVEEDOR, 0) AS NUMERO, ISNULL(NOMBRE_PROVEEDOR, ' NO REGISTRADO') AS NOMBRE FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS SUBCONSULTA_SQL GROUP BY ISNULL(NUMERO_PROVEEDOR, 0), ISNULL(NOMBRE_PROVEEDOR, ' NO REGISTRADO') ORDER BY ISNULL(NOMBRE_PROVEEDOR, ' NO REGISTRADO')"

                                Using DA_PROVEEDORES As New SqlDataAdapter(CONSULTA, cn)

                                    DA_PROVEEDORES.Fill(dt_proveedores)

                                End Using

                            End Using


                            Me.lvItemsPorProveedores.Items.Clear()
                            For Each row As DataRow In dt_proveedores.Rows

                                ' The number in SubItems(1) is the value ImprimirPorProveedor
                                ' sends as @NUMERO_PROVEEDOR.
                                With lvItemsPorProveedores.Items.Add("")
                                    .SubItems.Add(row("NUMERO").ToString)
                                    .SubItems.Add(row("NOMBRE").ToString)
                                    .Checked = True
                                End With

                            Next

                        Case "TabPageItemsVentaPorMes"


                            Dim dt_meses As New DataTable

                            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())

                                cn.Open()

                                ' Month keys use the same year/two-digit-month expression that
                                ' ImprimirPorMes filters on; the zero padding makes text order
                                ' match calendar order within a year of equal length.
                                Dim CONSULTA As String = "SELECT 
                                          LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) AS MES  
                                          FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS SUBCONSULTA_SQL 
                                          GROUP BY LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) ORDER BY LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2)"

                                Using DA_CONSULTA As New SqlDataAdapter(CONSULTA, cn)
                                    DA_CONSULTA.Fill(dt_meses)
                                End Using

                            End Using


                            ' Only the key column is added, so SubItems(1) is the month text sent
                            ' back as @MES.
                            Me.lvItemsPorMes.Items.Clear()
                            For Each row As DataRow In dt_meses.Rows

                                With lvItemsPorMes.Items.Add("")
                                    .SubItems.Add(row("MES").ToString)
                                    .Checked = True
                                End With

                            Next

                        Case "TabPageItemsVentaPorAlmacen"

                            Dim dt_almacenes As New DataTable

                            ' One row per warehouse number and description pair, ordered by
                            ' number; NULLs are not filtered out here.
                            Dim consulta_almacenes As String = "SELECT 
                         NUMERO_ALMACEN AS NUMERO_ALMACEN,
                         DESCRIPCION_ALMACEN
                         FROM (" & CONSULTA_SQL_TIPO_ITEM_VENTA() & ") AS SUBCONSULTA_SQL 
                         GROUP BY 
                         NUMERO_ALMACEN,
                         DESCRIPCION_ALMACEN
                         ORDER BY NUMERO_ALMACEN"

                            'Abrimos  nueva conexión y
                            'creamos un objeto SqlDataAdapter para rellenar los datos
                            Using da As New SqlDataAdapter(consulta_almacenes, mDB.CADENA_CONEXION_SQLSERVER())
                                'Rellenamos el objeto DataTable con los datos
                                da.Fill(dt_almacenes)
                            End Using

                            ' Cleared before refilling so repeated focus changes do not duplicate
                            ' rows.
                            Me.lvItemsPorAlmacen.Items.Clear()

                            For Each dr As DataRow In dt_almacenes.Rows

                                With lvItemsPorAlmacen.Items.Add("")
                                    .SubItems.Add(dr.Item("NUMERO_ALMACEN").ToString)
                                    .SubItems.Add(dr.Item("DESCRIPCION_ALMACEN").ToString)
                                    .Checked = True
                                End With

                            Next

                    End Select

                ' The expense concepts tab has no grouped list to refresh.
                Case "TabPageConceptosGasto"

            End Select

            ' Restores the cursor once the selected branch has finished.
            Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Selecting the whole text lets a new date replace the old one when the user types.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus

        Me.txtFecha_desde.SelectAll()

    End Sub

    ''' <summary>
    ''' Leaving a date box triggers a refresh, which still does nothing until both boxes hold dates.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus

        'Refrescar el listview del tab seleccionado.
        Call PoblarListViews()

    End Sub

    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus

        'Refrescar el listview del tab seleccionado.
        Call PoblarListViews()

    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus

        Me.txtFecha_hasta.SelectAll()

    End Sub

    ''' <summary>
    ''' Changing the inner tab refreshes the list of the newly selected grouping.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl2.SelectedIndexChanged

        'Refrescar el listview del tab seleccionado.
        Call PoblarListViews()

    End Sub
End Class
