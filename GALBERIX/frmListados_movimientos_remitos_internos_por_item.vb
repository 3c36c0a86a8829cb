' Lists the lines of internal remitos item by item over a date range, either ungrouped or limited
' to the checked clients. CONSULTA_SQL builds the one SQL statement that all paths share. It
' combines the two date boxes, the current company, the internal destination type and two extra
' WHERE fragments set by the filter menus. The screen views, the printouts and the client list all
' wrap that statement as a subquery. Date changes and tab switches rebuild the client list, and
' both output buttons check the dates before running anything.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.oTABLA_ALMACENES
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mParametros
Imports AlsaTro.oEnvioMail

Public Class frmListados_movimientos_remitos_internos_por_item
    ''' <summary>
    ''' Extra condition on the remito headers, chosen in the remitos search form. It is joined into
    ''' CONSULTA_SQL after a literal AND, so it must always hold a complete SQL boolean expression.
    ''' It starts as CONST_FILTRO_NULO and keeps the last accepted filter until the form closes.
    ''' </summary>
    Private SQL_WHERE_VENTAS_REMITOS As String = CONST_FILTRO_NULO
    ''' <summary>
    ''' Extra condition on the sale items, chosen in the items search form. Like the remitos filter,
    ''' it is appended after AND and must always be a valid SQL condition.
    ''' </summary>
    Private SQL_WHERE_ITEMS_VENTA As String = CONST_FILTRO_NULO

    ''' <summary>
    ''' In MDI mode the form is pinned to the top-left corner and may open maximized. Otherwise it
    ''' takes the shared window size and sits 110 pixels below the menu form, aligned to its left
    ''' edge.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_por_item_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Top = 0
            Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Height = _HEIGHT_VENTANA
            Width = _WIDTH_VENTANA
            Top = frmMenu.Top + 110
            Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Picking a date in the calendar writes it into the text box as dd/MM/yyyy. The box is then
    ''' the only date source that the queries read, so the client list is rebuilt straight away.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")

        PoblarListViews()
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")

        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Shows the listing on screen. Both dates must parse before CONSULTA_SQL runs, because that
    ''' function calls Date.Parse on the boxes and would throw on bad text. Which screen form opens
    ''' depends on the name of the selected tab page.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim FECHA_DESDE_ As Date

        If Not Date.TryParse(txtFecha_desde.Text, FECHA_DESDE_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim FECHA_HASTA_ As Date

        If Not Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                ' The ungrouped screen form receives only the SQL text and runs its own query. It
                ' is disposed once its modal dialog closes.
                With frmListados_movimientos_remitos_internos_por_item_no_agrupado_pantalla
                    .PARAMETRO_SQL_SUBCONSULTA = CONSULTA_SQL()
                    .ShowDialog()
                    .Dispose()
                End With

            Case "TabPagePorCliente"
                ' The client view needs at least one checked client. The check happens here,
                ' before the form opens, so an empty selection never reaches it.
                If lvClientes.CheckedItems.Count = 0 Then
                    MostrarError("Seleccione un cliente.", "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
                    Exit Sub
                End If

                With frmListados_movimientos_remitos_internos_por_item_por_cliente
                    ' The client form receives the list control itself, not a copy of the checked
                    ' numbers, so it sees the check marks as they are at this moment.
                    .lv = lvClientes
                    .PARAMETRO_CONSULTA_SQL = CONSULTA_SQL()
                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Each keystroke in either date box goes to the shared KeyPressed routine in its FECHAS mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHAS)
    End Sub

    ''' <summary>
    ''' Builds the printable reports. It validates dates in the same way as the screen button, then
    ''' shows a wait cursor while the selected tab's report is prepared and viewed.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim FECHA_DESDE_ As Date

        If Not Date.TryParse(txtFecha_desde.Text, FECHA_DESDE_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim FECHA_HASTA_ As Date

        If Not Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA_) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                ImprimirNoAgrupado()

            Case "TabPagePorCliente"
                If lvClientes.CheckedItems.Count = 0 Then
                    MostrarError("Seleccione un cliente.", "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
                Else
                    ImprimirPorCliente()
                End If
        End Select

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs CONSULTA_SQL once, fills the VENTAS_REMITOS_ITEMS table of the typed dataset, and binds
    ''' that same table to two reports, a detailed one and a summary. The subquery alias
    ''' VENTAS_REMITOS_ITEMS matches the dataset table and the report table name, and the selected
    ''' column names must match the dataset's columns.
    ''' </summary>
    Private Sub ImprimirNoAgrupado()
        Dim oDataSet As DataSetListados_movimientos_remitos_internos_por_item = New DataSetListados_movimientos_remitos_internos_por_item

        ' The cursor stays busy only during the query. It is reset before the viewer opens, so the
        ' modal viewer shows a normal cursor.
        Cursor = Cursors.WaitCursor

        Dim consultaSQL As String = "SELECT * FROM (" & CONSULTA_SQL() & ") AS VENTAS_REMITOS_ITEMS"

        Using adapter As New SqlClient.SqlDataAdapter(consultaSQL, CADENA_CONEXION_SQLSERVER())
            adapter.Fill(oDataSet.VENTAS_REMITOS_ITEMS)
        End Using

        Cursor = Cursors.Default

        Dim oReporteDetallado As New crListados_movimientos_remitos_internos_por_item_no_agrupado_detallado
        Dim oReporteResumido As New crListados_movimientos_remitos_internos_por_item_no_agrupado_resumido

        'DETALLADO
        oReporteDetallado.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporteDetallado.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReporteDetallado.Database.Tables.Item("VENTAS_REMITOS_ITEMS").SetDataSource(oDataSet.VENTAS_REMITOS_ITEMS)
        oReporteDetallado.VerifyDatabase()

        ' The report gets the dates as Date values parsed again from the boxes. The title comes
        ' from the status-bar label, and the company name and address are looked up by
        ' REGISTRO_CUIT.
        oReporteDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oReporteDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oReporteDetallado.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporteDetallado.SetParameterValue("NOMBRE_EMPRESA", SELECT_NOMBRE(REGISTRO_CUIT))
        oReporteDetallado.SetParameterValue("DIRECCION_EMPRESA", SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        ' Only the detailed report receives the decimal-place settings for quantity and price. The
        ' summary is given six parameters instead of eight.
        oReporteDetallado.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        oReporteDetallado.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        oReporteDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        'RESUMIDO
        oReporteResumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporteResumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReporteResumido.Database.Tables.Item("VENTAS_REMITOS_ITEMS").SetDataSource(oDataSet.VENTAS_REMITOS_ITEMS)
        oReporteResumido.VerifyDatabase()

        oReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oReporteResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporteResumido.SetParameterValue("NOMBRE_EMPRESA", SELECT_NOMBRE(REGISTRO_CUIT))
        oReporteResumido.SetParameterValue("DIRECCION_EMPRESA", SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The detailed report goes to crv1 and the summary to crv2 in the same viewer, which takes
        ' this form's caption. ShowDialog blocks until the viewer closes. After that, the viewer
        ' and both reports are closed and disposed, so each print builds them anew.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oReporteDetallado
            .crv2.ReportSource = oReporteResumido

            .Text = Me.Text

            .ShowDialog()
            .Dispose()
            oReporteDetallado.Close()
            oReporteDetallado.Dispose()
            oReporteResumido.Close()
            oReporteResumido.Dispose()
        End With

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills one table with the rows of every checked client. It runs one parameterized query per
    ''' client, and each Fill appends to the rows already loaded. For example, with clients 3 and 7
    ''' checked, the table ends up with client 3's lines followed by client 7's. The reports then
    ''' group or total them as they are designed to.
    ''' </summary>
    Private Sub ImprimirPorCliente()
        Cursor = Cursors.WaitCursor

        Dim dsListados_movimientos_remitos_internos_por_item As DataSetListados_movimientos_remitos_internos_por_item = New DataSetListados_movimientos_remitos_internos_por_item

        For Each elemento As ListViewItem In lvClientes.CheckedItems
            Dim consultaSQL As String = "SELECT * FROM (" & CONSULTA_SQL() & ") AS VENTAS_REMITOS_ITEMS WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE"

            Using adapter As New SqlClient.SqlDataAdapter(consultaSQL, CADENA_CONEXION_SQLSERVER())
                ' SubItems(1) holds the client number. PoblarListViews adds each item with empty
                ' text, followed by number and then name, so index 1 is the number column. Rows
                ' whose client was null in the database arrive as 0, so checking the 0 entry picks
                ' them up.
                adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", elemento.SubItems(1).Text)
                adapter.Fill(dsListados_movimientos_remitos_internos_por_item.VENTAS_REMITOS_ITEMS)
            End Using
        Next

        Cursor = Cursors.Default

        ' Builds the reports in the same way as the ungrouped print, but with the client-specific
        ' report classes and the combined per-client data.
        Dim oReporteDetallado As New crListados_movimientos_remitos_internos_por_item_por_cliente_detallado
        Dim oReporteResumido As New crListados_movimientos_remitos_internos_por_item_por_cliente_resumido

        'DETALLADO
        oReporteDetallado.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporteDetallado.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReporteDetallado.Database.Tables.Item("VENTAS_REMITOS_ITEMS").SetDataSource(dsListados_movimientos_remitos_internos_por_item.VENTAS_REMITOS_ITEMS)
        oReporteDetallado.VerifyDatabase()

        oReporteDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oReporteDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oReporteDetallado.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporteDetallado.SetParameterValue("NOMBRE_EMPRESA", SELECT_NOMBRE(REGISTRO_CUIT))
        oReporteDetallado.SetParameterValue("DIRECCION_EMPRESA", SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporteDetallado.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        oReporteDetallado.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        oReporteDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        'RESUMIDO
        oReporteResumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReporteResumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReporteResumido.Database.Tables.Item("VENTAS_REMITOS_ITEMS").SetDataSource(dsListados_movimientos_remitos_internos_por_item.VENTAS_REMITOS_ITEMS)
        oReporteResumido.VerifyDatabase()

        oReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        oReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        oReporteResumido.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReporteResumido.SetParameterValue("NOMBRE_EMPRESA", SELECT_NOMBRE(REGISTRO_CUIT))
        oReporteResumido.SetParameterValue("DIRECCION_EMPRESA", SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        With frmReportesViewerConResumen
            .crv1.ReportSource = oReporteDetallado
            .crv2.ReportSource = oReporteResumido

            .Text = Me.Text

            .ShowDialog()
            .Dispose()
            oReporteDetallado.Close()
            oReporteDetallado.Dispose()
            oReporteResumido.Close()
            oReporteResumido.Dispose()
        End With

        Cursor = Cursors.Default
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Shares the close logic with the exit button.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the client list from the current dates and filters, but only when both boxes hold
    ''' valid dates and the client tab is selected. It is called on calendar close, on focus loss of
    ''' either date box and on tab change. Changing a filter menu does not call it, so the list
    ''' reflects the filters in force at the last date or tab change.
    ''' </summary>
    Private Sub PoblarListViews()
        If IsDate(txtFecha_desde.Text) AndAlso IsDate(txtFecha_hasta.Text) Then
            Cursor = Cursors.WaitCursor

            Select Case tc.TabPages(tc.SelectedIndex).Name
                Case "TabPagePorCliente"
                    Dim dtData As DataTable = New DataTable
                    Dim consultaSQL As String

                    ' Groups the full listing by client number and name, so each client appears
                    ' once, ordered by name. The aliases NUMERO and NOMBRE are read below when the
                    ' items are built.
                    consultaSQL = "SELECT NUMERO_CLIENTE AS NUMERO, NOMBRE FROM (" & CONSULTA_SQL() & ") AS SQL GROUP BY NUMERO_CLIENTE, NOMBRE ORDER BY NOMBRE"

                    Using SQLAdapter As New SqlClient.SqlDataAdapter(consultaSQL, CADENA_CONEXION_SQLSERVER())
                        SQLAdapter.Fill(dtData)

                        ' The list is rebuilt; the clients the user had unchecked stay unchecked
                        ' after a date or tab change.
                        Dim clientesSinMarcar As New System.Collections.Generic.List(Of String)
                        ' Unchecked numbers are remembered instead of checked ones, so a client
                        ' that appears for the first time comes in checked. For example, with
                        ' clients 1, 2 and 3 listed and 2 unchecked, a refresh that brings in
                        ' client 4 leaves 1, 3 and 4 checked and 2 unchecked.
                        For Each oItem As ListViewItem In lvClientes.Items
                            If Not oItem.Checked Then clientesSinMarcar.Add(oItem.SubItems(1).Text)
                        Next

                        lvClientes.Items.Clear()

                        For f = 0 To dtData.Rows.Count - 1
                            With lvClientes.Items.Add("")
                                .SubItems.Add(dtData.Rows(f).Item("NUMERO").ToString)
                                .SubItems.Add(dtData.Rows(f).Item("NOMBRE").ToString)

                                .Checked = Not clientesSinMarcar.Contains(dtData.Rows(f).Item("NUMERO").ToString)
                            End With
                        Next
                    End Using
            End Select

            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub tc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tc.SelectedIndexChanged
        PoblarListViews()
    End Sub

    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        PoblarListViews()
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Returns the SQL that every output and the client list wrap. Each remito line is inner-joined
    ''' to its header on REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO, so lines without a header are
    ''' dropped. All lookups are LEFT JOINs, so a missing item, warehouse, document type, unit,
    ''' establishment, family or point of sale leaves nulls instead of removing the line. The client
    ''' name comes from TABLA_ALMACENES, keyed by NUMERO_CLIENTE. A null client becomes 0 with the
    ''' name ' NO REGISTRADO'. IMPORTE_TOTAL is price times quantity, for example 2.5 units at 40
    ''' gives 100. Rows are limited to the current company, the INTERNA destination type and remitos
    ''' that are not annulled. The date range is inclusive at both ends and compared as yyyyMMdd
    ''' strings. The two filter fields follow after AND.
    ''' </summary>
    Private Function CONSULTA_SQL() As String
        Dim sSQL As String = "SELECT 
          VENTAS_REMITOS.REGISTRO_CUIT,
          VENTAS_REMITOS.NUMERO_LOCAL,
          VENTAS_REMITOS.REGISTRO,
          VENTAS_REMITOS.FECHA,
          VENTAS_REMITOS.NUMERO1,
          VENTAS_REMITOS.NUMERO2,
          ISNULL(VENTAS_REMITOS.NUMERO_CLIENTE, 0) As NUMERO_CLIENTE, 
          ISNULL(TABLA_ALMACENES.DESCRIPCION, ' NO REGISTRADO') AS NOMBRE, 
          VENTAS_REMITOS.CONDICION_IVA,
          VENTAS_REMITOS.CONDICION_VENTA,
          VENTAS_REMITOS.DESCRIPCION As DESCRIPCION_FACTURA, 
          VENTAS_REMITOS.NUMERO_UNIDAD_NEGOCIO,
          VENTAS_REMITOS.NUMERO_ESTABLECIMIENTO,
          TIPOS_DOCUMENTO.DESCRIPCION As DESCRIPCION_TIPO_DOCUMENTO, 
          TABLA_UNIDADES_NEGOCIO.DESCRIPCION As DESCRIPCION_UNIDAD_NEGOCIO, 
          TABLA_ESTABLECIMIENTOS.DESCRIPCION AS DESCRIPCION_ESTABLECIMIENTO,
          VENTAS_REMITOS_ITEMS.CODIGO,
          VENTAS_REMITOS_ITEMS.DESCRIPCION,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA,
          VENTAS_REMITOS_ITEMS.CANTIDAD,
          VENTAS_REMITOS_ITEMS.PRECIO_NETO_COMPRA,
          VENTAS_REMITOS_ITEMS.PRECIO_NETO_COMPRA * VENTAS_REMITOS_ITEMS.CANTIDAD AS IMPORTE_TOTAL, 
          TABLA_ITEMS_VENTA.CODIGO_FAMILIA,
          TABLA_ITEMS_VENTA.UNIDAD_MEDIDA As UNIDAD_MEDIDA_ITEMS, 
          TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM_VENTA,
          TABLA_FAMILIAS_ITEMS.DESCRIPCION As DESCRIPCION_FAMILIA, 
          TABLA_PUNTOS_VENTA.OBSERVACIONES AS OBSERVACIONES_PUNTO_VENTA 
          FROM VENTAS_REMITOS_ITEMS 
          INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO
          LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_REMITOS_ITEMS.CODIGO
          LEFT JOIN TABLA_ALMACENES ON TABLA_ALMACENES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = VENTAS_REMITOS.NUMERO_CLIENTE
          LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = VENTAS_REMITOS.TIPO_DOCUMENTO 
          LEFT JOIN TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_REMITOS.NUMERO_UNIDAD_NEGOCIO 
          LEFT JOIN TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_REMITOS.NUMERO_ESTABLECIMIENTO 
          LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA 
          LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_REMITOS.NUMERO1 
          WHERE
          VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
          VENTAS_REMITOS.TIPO_DESTINATARIO = " & TiposDestinatarioRemitosVentaENUM.INTERNA & " AND 
          VENTAS_REMITOS.ANULADO = 0 AND
          VENTAS_REMITOS.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND 
          VENTAS_REMITOS.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_WHERE_VENTAS_REMITOS & " AND " & SQL_WHERE_ITEMS_VENTA

        Return sSQL
    End Function

    ''' <summary>
    ''' Selecting or clearing all has an effect only on the client tab. The new check states are the
    ''' ones PoblarListViews keeps across later refreshes.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPagePorCliente"
                For Each oItem As ListViewItem In lvClientes.Items
                    oItem.Checked = True
                Next
        End Select
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case tc.TabPages(tc.SelectedIndex).Name
            Case "TabPagePorCliente"
                For Each oItem As ListViewItem In lvClientes.Items
                    oItem.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Opens the items search with active items only and with both sale items and raw-material
    ''' items allowed. Its WHERE fragment replaces the current item filter unless the search was
    ''' cancelled. A cancelled search keeps the previous filter.
    ''' </summary>
    Private Sub ItemsDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemsDeVentaToolStripMenuItem.Click
        With frmBuscar_items_venta_sin_precio1
            .chkActivos.Checked = True
            .chkInactivos.Checked = False

            .PARAMETRO_ITEMS_VENTA = True
            .PARAMETRO_ITEMS_MATERIA_PRIMA = True

            .ShowDialog()

            If Not .CANCELADO Then SQL_WHERE_ITEMS_VENTA = .SQL_WHERE

            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Opens the remitos search locked to this form's dates and to the internal destination type.
    ''' This keeps the filter it returns within the same range as CONSULTA_SQL. The filter is not
    ''' rebuilt if the dates change later, and it is only replaced when the search is not cancelled.
    ''' </summary>
    Private Sub ComprobantesDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobantesDeVentaToolStripMenuItem.Click
        With frmBuscar_ventas_remitos1
            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text
            .txtTipo_destino.SelectedValue = TiposDestinatarioRemitosVentaENUM.INTERNA
            .txtFecha_desde.Enabled = False
            .txtFecha_hasta.Enabled = False
            .txtTipo_destino.Enabled = False

            .ShowDialog()

            If Not .CANCELADO Then SQL_WHERE_VENTAS_REMITOS = .SQL_WHERE

            .Dispose()
        End With
    End Sub
End Class
