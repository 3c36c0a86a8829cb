' Builds a stock-movement listing by item over a date range. SQL_ASIENTOS_STOCK_ITEMS composes one
' SQL query from the two date text boxes and two WHERE fragments collected by search dialogs, and
' every other path wraps that query as a subquery. Changing a date or the selected page refills
' the family or vendor check lists from that query, keeping unchecked codes unchecked. The screen
' button hands the query, plus the checked families or vendors, to a separate listing form. The
' printer button groups the query by stock-entry key into a typed dataset that feeds a detailed
' and a summary Crystal report. Dates must parse before any query is built, because the builder
' re-parses the text without checking it.
Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports ValleVo
Imports System.Data.SqlClient
Imports Fenix_Generador_Listados.mFunciones
Imports Fenix_Seguridad_SQLServer_GT.mSeguridadSQLServer
Imports FendeZa
Imports Fenix_Logger_GT.oLogger

Public Class frmListados_movimientos_stock_asientos_por_item

    ''' <summary>
    ''' Header-level and item-level WHERE fragments. They start at CONST_FILTRO_NULO and are
    ''' replaced only when a search dialog is accepted. SQL_ASIENTOS_STOCK_ITEMS joins both into its
    ''' WHERE clause with AND. The printer path treats "both still equal CONST_FILTRO_NULO" as no
    ''' filter applied.
    ''' </summary>
    Private SQL_WHERE_CABECERA As String = CONST_FILTRO_NULO
    Private SQL_WHERE_DETALLE As String = CONST_FILTRO_NULO

    ''' <summary>
    ''' With the MDI interface the form is pinned to the top-left corner and maximized only if the
    ''' local setting asks for it. Otherwise it takes the fixed window size and sits just below the
    ''' menu form, aligned to its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_por_item_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI = True Then

            Me.Top = 0
            Me.Left = 0

            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If

        Else

            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left

        End If

    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box in day/month/year form. It then runs the LostFocus
    ''' handler directly, so the check lists refresh as if the user had typed the date and tabbed
    ''' out.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpHasta.CloseUp

        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Same as the end-date picker: writes the text and then reuses the LostFocus refresh.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(sender As Object, e As System.EventArgs) Handles dtpDesde.CloseUp

        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Both dates are parsed only to validate them. The first invalid one shows an error, takes
    ''' focus and stops the action. The parsed values are then discarded, because
    ''' SQL_ASIENTOS_STOCK_ITEMS reads the text boxes again.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PantallaToolStripButton.Click

        Dim FECHA_DESDE As Date
        If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) = False Then

            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim FECHA_HASTA As Date
        If Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) = False Then

            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' The target listing form depends on the name of the selected page. Any other page name
        ' does nothing.
        Select Case tc.TabPages(tc.SelectedIndex).Name

            Case "TabPageNoAgrupado"

                ' The ungrouped listing receives only the raw query text. ShowDialog blocks until
                ' it closes, and it is disposed right after.
                With frmListados_movimientos_stock_por_item_no_agrupado

                    .PARAMETRO_SUBCONSULTA_SQL = SQL_ASIENTOS_STOCK_ITEMS()
                    .ShowDialog()
                    .Dispose()

                End With

            Case "TabPageFamilia"

                ' Copies the checked families into a typed table for the family listing. An
                ' unchecked family is left out, so it is excluded from the grouping passed on.
                Dim DataTableTablaFamilias As New DataSetListados_movimientos_stock_por_item.TABLA_FAMILIAS_ITEMSDataTable

                For i As Integer = 0 To lvFamilias.CheckedItems.Count - 1

                    Dim lvi As ListViewItem = lvFamilias.CheckedItems.Item(i)

                    Dim DataRowfamilias As DataSetListados_movimientos_stock_por_item.TABLA_FAMILIAS_ITEMSRow = DataTableTablaFamilias.NewTABLA_FAMILIAS_ITEMSRow

                    ' The code column can be empty because the family columns come from LEFT
                    ' JOINs. An item without a family gets a NULL code, which ToString turns into
                    ' empty text. Skipping it avoids an Integer.Parse failure.
                    If lvi.SubItems(1).Text <> "" Then
                        DataRowfamilias.CODIGO = Integer.Parse(lvi.SubItems(1).Text)
                        DataRowfamilias.DESCRIPCION = lvi.SubItems(2).Text

                        DataTableTablaFamilias.AddTABLA_FAMILIAS_ITEMSRow(DataRowfamilias)
                    End If

                Next

                With frmListados_movimientos_stock_por_item_familia

                    .PARAMETRO_SUBCONSULTA_SQL = SQL_ASIENTOS_STOCK_ITEMS()
                    .DATATABLE_TABLA_FAMILIAS_ITEMS = DataTableTablaFamilias
                    .ShowDialog()
                    .Dispose()

                End With

            Case "TabPageVendedor"

                ' Same construction for vendors. The variable keeps the family row name but holds
                ' a vendor row.
                Dim DataTableTablaVendedores As New DataSetListados_movimientos_stock_por_item.TABLA_VENDEDORESDataTable

                For i As Integer = 0 To lvVendedores.CheckedItems.Count - 1

                    Dim lvi As ListViewItem = lvVendedores.CheckedItems.Item(i)

                    Dim DataRowfamilias As DataSetListados_movimientos_stock_por_item.TABLA_VENDEDORESRow = DataTableTablaVendedores.NewTABLA_VENDEDORESRow

                    If lvi.SubItems(1).Text <> "" Then
                        DataRowfamilias.NUMERO = Integer.Parse(lvi.SubItems(1).Text)
                        DataRowfamilias.NOMBRE = lvi.SubItems(2).Text

                        DataTableTablaVendedores.AddTABLA_VENDEDORESRow(DataRowfamilias)
                    End If

                Next

                With frmListados_movimientos_stock_por_item_vendedor

                    .PARAMETRO_SUBCONSULTA_SQL = SQL_ASIENTOS_STOCK_ITEMS()
                    .DATATABLE_TABLA_VENDEDORES = DataTableTablaVendedores
                    .ShowDialog()
                    .Dispose()

                End With

        End Select

    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.DATE)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.DATE)
    End Sub

    ''' <summary>
    ''' Validates the dates exactly as the screen button does before anything is queried or printed.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        Dim FECHA_DESDE As Date
        If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) = False Then

            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim FECHA_HASTA As Date
        If Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) = False Then

            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' When either search dialog has set a filter, the user is asked for a report title that
        ' describes it. Confirming stores the edited title. Cancelling clears the title and still
        ' prints.
        If SQL_WHERE_CABECERA <> CONST_FILTRO_NULO Or SQL_WHERE_DETALLE <> CONST_FILTRO_NULO Then

            With frmTituloFiltro

                .txtTituloFiltro.Text = TituloFiltroToolStripStatusLabel.Text
                .ShowDialog()

                If Not .cancelado Then
                    TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                Else
                    TituloFiltroToolStripStatusLabel.Text = ""
                End If

                .Dispose()

            End With
        Else

            ' With no filter active, the filters button font goes back to regular and any old
            ' title is cleared, so the report header carries no stale filter text.
            FiltrosToolStripDropDownButton.Font = New Font(FiltrosToolStripDropDownButton.Font, FontStyle.Regular)
            TituloFiltroToolStripStatusLabel.Text = ""

        End If

        ' Sends the work to the print routine for the selected page. Each routine builds its own
        ' dataset and pair of reports.
        Select Case tc.TabPages(tc.SelectedIndex).Name

            Case "TabPageNoAgrupado"

                ImpresoraNoAgrupado()

            Case "TabPageFamilia"

                ImpresoraFamilia()

            Case "TabPageVendedor"

                ImpresoraVendedores()

        End Select

    End Sub

    ''' <summary>
    ''' Prints the ungrouped listing as a detailed and a summary report. Both use one dataset table
    ''' that is filled once.
    ''' </summary>
    Private Sub ImpresoraNoAgrupado()

        ' Groups the item-level query by the three-part stock-entry key (company registration,
        ' local number, record). The result is one row per stock entry instead of one per item
        ' line. For example, an entry with three item lines yields a single row.
        Dim SQL_DETALLE As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & SQL_ASIENTOS_STOCK_ITEMS() & ") AS T GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO"

        Dim Rep1 As New crListados_movimientos_stock_por_item_sin_agrupar_detallado
        Dim Rep2 As New crListados_movimientos_stock_por_item_sin_agrupar_resumido

        Dim ds As New DataSetListados_movimientos_stock_por_item

        ' The connection only lives while the adapter fills the table. The reports read the
        ' in-memory table afterwards, not this connection.
        Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConn.Open()

            Using oAdapter As New SqlDataAdapter(SQL_DETALLE, oConn)

                oAdapter.Fill(ds.REGISTROS_ASIENTOS_STOCK)

            End Using

        End Using

        With Rep1

            ' Sets the report's own connection and logon to the configured server and database
            ' before its data source is replaced. VerifyDatabase then checks the report against
            ' the supplied table.
            .DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            ' The table name must match the table defined inside the report, or the lookup by name
            ' fails.
            .Database.Tables.Item("REGISTROS_ASIENTOS_STOCK").SetDataSource(ds.REGISTROS_ASIENTOS_STOCK)

            .VerifyDatabase()

            ' These dates and the title appear in the report header. The decimal counts set how
            ' quantities and prices are formatted.
            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
            .SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)

        End With

        ' The summary report gets the same data table but only the date, title and product-name
        ' parameters.
        With Rep2

            .DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables.Item("REGISTROS_ASIENTOS_STOCK").SetDataSource(ds.REGISTROS_ASIENTOS_STOCK)

            .VerifyDatabase()

            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        End With

        ' Shows both reports in one modal viewer. They are closed and disposed only after the
        ' viewer returns, because the viewer holds them as its sources while open.
        With frmReportesViewerConResumen

            .crv1.ReportSource = Rep1
            .crv2.ReportSource = Rep2
            .Text = Me.Text
            .ShowDialog()

            Rep1.Close()
            Rep1.Dispose()
            Rep2.Close()
            Rep2.Dispose()

            Me.Cursor = Cursors.Default

        End With

    End Sub

    ''' <summary>
    ''' Prints the listing grouped by family. It uses the same stock-entry rows plus a table of the
    ''' families checked on the family page.
    ''' </summary>
    Private Sub ImpresoraFamilia()

        Dim SQL_DETALLE As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & SQL_ASIENTOS_STOCK_ITEMS() & ") AS T GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO"

        Dim ds As New DataSetListados_movimientos_stock_por_item

        Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConn.Open()

            Using oAdapter As New SqlDataAdapter(SQL_DETALLE, oConn)

                oAdapter.Fill(ds.REGISTROS_ASIENTOS_STOCK)

            End Using

        End Using

        ' Rebuilds the checked-family table inside the dataset, skipping empty codes for the same
        ' NULL-family reason as the screen path. The reports can only group by families present in
        ' this table.
        For i As Integer = 0 To lvFamilias.CheckedItems.Count - 1

            Dim DataRowFamilia As DataSetListados_movimientos_stock_por_item.TABLA_FAMILIAS_ITEMSRow = ds.TABLA_FAMILIAS_ITEMS.NewTABLA_FAMILIAS_ITEMSRow
            If lvFamilias.CheckedItems.Item(i).SubItems(1).Text <> "" Then
                DataRowFamilia.CODIGO = Integer.Parse(lvFamilias.CheckedItems.Item(i).SubItems(1).Text)
                DataRowFamilia.DESCRIPCION = lvFamilias.CheckedItems.Item(i).SubItems(2).Text
                ds.TABLA_FAMILIAS_ITEMS.AddTABLA_FAMILIAS_ITEMSRow(DataRowFamilia)
            End If

        Next

        Dim Rep1 As New crListados_movimientos_stock_por_item_familia_detallado
        Dim Rep2 As New crListados_movimientos_stock_por_item_familia_resumido

        With Rep1

            .DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables.Item("REGISTROS_ASIENTOS_STOCK").SetDataSource(ds.REGISTROS_ASIENTOS_STOCK)
            ' The family table is bound next to the entries so the report can link and label
            ' groups by family code.
            .Database.Tables.Item("TABLA_FAMILIAS_ITEMS").SetDataSource(ds.TABLA_FAMILIAS_ITEMS)

            .VerifyDatabase()

            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
            .SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)

        End With

        ' The summary family report gets the quantity decimals but not the price decimals.
        With Rep2

            .DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables.Item("REGISTROS_ASIENTOS_STOCK").SetDataSource(ds.REGISTROS_ASIENTOS_STOCK)
            .Database.Tables.Item("TABLA_FAMILIAS_ITEMS").SetDataSource(ds.TABLA_FAMILIAS_ITEMS)

            .VerifyDatabase()

            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            .SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        End With

        With frmReportesViewerConResumen

            .crv1.ReportSource = Rep1
            .crv2.ReportSource = Rep2
            .Text = Me.Text
            .ShowDialog()

            Rep1.Close()
            Rep1.Dispose()
            Rep2.Close()
            Rep2.Dispose()

            Me.Cursor = Cursors.Default

        End With

    End Sub

    ''' <summary>
    ''' Prints the listing grouped by vendor, with the checked vendors bound as a second table.
    ''' </summary>
    Private Sub ImpresoraVendedores()

        Dim SQL_DETALLE As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO FROM (" & SQL_ASIENTOS_STOCK_ITEMS() & ") AS T GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO"

        Dim ds As New DataSetListados_movimientos_stock_por_item

        Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConn.Open()

            Using oAdapter As New SqlDataAdapter(SQL_DETALLE, oConn)

                oAdapter.Fill(ds.REGISTROS_ASIENTOS_STOCK)

            End Using

        End Using

        ' No empty-code check here. The vendor list is filled from a query that drops NULL vendor
        ' numbers, so each code cell holds a number. A cell that does not parse would throw from
        ' Integer.Parse.
        For i As Integer = 0 To lvVendedores.CheckedItems.Count - 1

            Dim DataRowVendedor As DataSetListados_movimientos_stock_por_item.TABLA_VENDEDORESRow = ds.TABLA_VENDEDORES.NewTABLA_VENDEDORESRow
            DataRowVendedor.NUMERO = Integer.Parse(lvVendedores.CheckedItems.Item(i).SubItems(1).Text)
            DataRowVendedor.NOMBRE = lvVendedores.CheckedItems.Item(i).SubItems(2).Text
            ds.TABLA_VENDEDORES.AddTABLA_VENDEDORESRow(DataRowVendedor)

        Next

        ' Detailed and summary vendor reports. Both bind the entry rows and the vendor table, then
        ' take their parameters as in the family print.
        Dim Rep1 As New crListados_movimientos_stock_por_item_vendedor_detallado
        Dim Rep2 As New crListados_movimientos_stock_por_item_vendedor_resumido

        With Rep1

            .DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables.Item("REGISTROS_ASIENTOS_STOCK").SetDataSource(ds.REGISTROS_ASIENTOS_STOCK)
            .Database.Tables.Item("TABLA_VENDEDORES").SetDataSource(ds.TABLA_VENDEDORES)

            .VerifyDatabase()

            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
            .SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)

        End With

        With Rep2

            .DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables.Item("REGISTROS_ASIENTOS_STOCK").SetDataSource(ds.REGISTROS_ASIENTOS_STOCK)
            .Database.Tables.Item("TABLA_VENDEDORES").SetDataSource(ds.TABLA_VENDEDORES)

            .VerifyDatabase()

            .SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
            .SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
            .SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
            .SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        End With

        With frmReportesViewerConResumen

            .crv1.ReportSource = Rep1
            .crv2.ReportSource = Rep2
            .Text = Me.Text
            .ShowDialog()

            Rep1.Close()
            Rep1.Dispose()
            Rep2.Close()
            Rep2.Dispose()

            Me.Cursor = Cursors.Default

        End With

    End Sub

    ''' <summary>
    ''' Delegates to the exit button so both close the form the same way.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click

        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the check lists for the newly selected page, but only when both dates are valid.
    ''' SQL_ASIENTOS_STOCK_ITEMS parses them without checking.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tc.SelectedIndexChanged

        If IsDate(txtFecha_desde.Text) AndAlso IsDate(txtFecha_hasta.Text) Then
            PoblarListView()
        End If

    End Sub

    ''' <summary>
    ''' Refills the family or vendor list from the current query and keeps the user's unchecked
    ''' choices. The ungrouped page has no list and does nothing.
    ''' </summary>
    Private Sub PoblarListView()

        Select Case tc.TabPages(tc.SelectedIndex).Name

            Case "TabPageNoAgrupado"

            Case "TabPageFamilia"

                ' Records the codes the user unchecked before the list is cleared. After
                ' refilling, each row is checked unless its code is in this list. For example, if
                ' family 1 was checked and 2 unchecked, and the new query returns 1, 2 and 3, then
                ' 1 and 3 come back checked and 2 stays unchecked. New codes always start checked.
                Dim familiasSinMarcar As New System.Collections.Generic.List(Of String)
                For Each lv As ListViewItem In lvFamilias.Items
                    If Not lv.Checked Then familiasSinMarcar.Add(lv.SubItems(1).Text)
                Next

                lvFamilias.Items.Clear()

                Dim DataTable As New DataTable

                ' Distinct families among the filtered movements, in code order. An item with no
                ' family produces one row with NULL code and description, which shows as an empty
                ' entry.
                Dim SQL As String = _
                    "SELECT CODIGO_FAMILIA, DESCRIPCION_FAMILIA FROM " & _
                    "(" & SQL_ASIENTOS_STOCK_ITEMS() & ") AS VENTA_REMITOS_ITEMS " & _
                    "GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA ORDER BY CODIGO_FAMILIA"

                Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
                    DataAdapter.Fill(DataTable)
                End Using

                For Each fila As DataRow In DataTable.Rows

                    ' The first column is left empty to hold the check box. Sub-item 1 holds the
                    ' code and sub-item 2 the description. The print and screen paths read these
                    ' same positions.
                    Dim lvItem As ListViewItem = lvFamilias.Items.Add("")
                    lvItem.SubItems.Add(fila.Item("CODIGO_FAMILIA").ToString)
                    lvItem.SubItems.Add(fila.Item("DESCRIPCION_FAMILIA").ToString)
                    lvItem.Checked = Not familiasSinMarcar.Contains(fila.Item("CODIGO_FAMILIA").ToString)

                Next

            Case "TabPageVendedor"

                ' Same preserve-unchecked logic for vendors, keyed on the vendor number text.
                Dim vendedoresSinMarcar As New System.Collections.Generic.List(Of String)
                For Each lv As ListViewItem In lvVendedores.Items
                    If Not lv.Checked Then vendedoresSinMarcar.Add(lv.SubItems(1).Text)
                Next

                lvVendedores.Items.Clear()

                Dim DataTable As New DataTable

                ' Distinct vendors among the filtered movements. Rows with no vendor number are
                ' dropped, so movements without a vendor never appear in this list.
                Dim SQL As String =
                    "SELECT NUMERO_VENDEDOR, NOMBRE_VENDEDOR FROM " &
                    "(" & SQL_ASIENTOS_STOCK_ITEMS() & ") AS SQL_ASIENTOS_STOCK_ITEMS " &
                    "WHERE NOT NUMERO_VENDEDOR IS NULL " &
                    "GROUP BY NUMERO_VENDEDOR, NOMBRE_VENDEDOR ORDER BY NUMERO_VENDEDOR"

                Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
                    DataAdapter.Fill(DataTable)
                End Using

                For Each fila As DataRow In DataTable.Rows

                    Dim lvItem As ListViewItem = lvVendedores.Items.Add("")
                    lvItem.SubItems.Add(fila.Item("NUMERO_VENDEDOR").ToString)
                    lvItem.SubItems.Add(fila.Item("NOMBRE_VENDEDOR").ToString)
                    lvItem.Checked = Not vendedoresSinMarcar.Contains(fila.Item("NUMERO_VENDEDOR").ToString)

                Next

        End Select

    End Sub

    ''' <summary>
    ''' Refreshes the lists only when both date texts parse. An incomplete date in either box leaves
    ''' the lists unchanged.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As System.EventArgs) Handles txtFecha_hasta.LostFocus

        Dim FECHA_DESDE, FECHA_HASTA As Date
        If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) AndAlso Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then
            PoblarListView()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the end-date handler so that editing either bound refreshes the lists.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As System.EventArgs) Handles txtFecha_desde.LostFocus

        Dim FECHA_DESDE As Date, FECHA_HASTA As Date
        If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) AndAlso Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then
            PoblarListView()
        End If

    End Sub

    ''' <summary>
    ''' Opens the header search dialog seeded with the current dates. On accept, each date is copied
    ''' back only if it is not the blank mask text, and the dialog's WHERE text becomes the header
    ''' filter. Cancelling keeps the previous filter. The lists are not refreshed here.
    ''' </summary>
    Private Sub BuscarParámetrosDeEncabezadoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParámetrosDeEncabezadoToolStripMenuItem.Click

        With frmBuscar_ventas_remitos1

            .txtFecha_desde.Text = txtFecha_desde.Text
            .txtFecha_hasta.Text = txtFecha_hasta.Text

            .ShowDialog()

            If .CANCELADO = False Then

                If .txtFecha_desde.Text <> "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text
                If .txtFecha_hasta.Text <> "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text

                SQL_WHERE_CABECERA = .SQL_WHERE
            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Opens the item search dialog preset to active sale items only, excluding raw materials. On
    ''' accept, its WHERE text becomes the item-level filter, otherwise the old filter stays.
    ''' </summary>
    Private Sub BuscarParámetrosDeDetalleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParámetrosDeDetalleToolStripMenuItem.Click

        With frmBuscar_items_venta_sin_precio1

            .chkActivos.Checked = True
            .chkInactivos.Checked = False

            .PARAMETRO_ITEMS_VENTA = True
            .PARAMETRO_ITEMS_MATERIA_PRIMA = False

            .ShowDialog()

            If Not .CANCELADO Then

                SQL_WHERE_DETALLE = .SQL_WHERE

            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Returns the item-level stock movement query that every listing and list refresh wraps. Each
    ''' row is one item line of a stock entry with its header, family, warehouse, movement type and
    ''' vendor columns. The dates are read from the text boxes with Date.Parse, so callers must have
    ''' validated them first.
    ''' </summary>
    Private Function SQL_ASIENTOS_STOCK_ITEMS() As String

        ' Scalar expression for the vendor number, picked by movement type. Sales and sale returns
        ' take it from the sales invoice with the same company, local and record as the movement's
        ' source record. Outgoing delivery notes take it from the sales delivery note. Any other
        ' movement type matches no WHEN and yields NULL.
        Dim strSqlColumnaNumeroVendedor As String =
            "SELECT CASE WHEN TIPO_MOVIMIENTO = " & TiposMovimiento.VENTA & " THEN " & vbCrLf &
            "         (" & vbCrLf &
            "         SELECT NUMERO_VENDEDOR " & vbCrLf &
            "         FROM VENTAS_FACTURAS AS VENTAS_FACTURAS " & vbCrLf &
            "         WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND REGISTRO = REGISTRO_MOVIMIENTO" & vbCrLf &
            "         ) WHEN TIPO_MOVIMIENTO = " & TiposMovimiento.DEVOLUCION_VENTA & " THEN " & vbCrLf &
            "         (" & vbCrLf &
            "         SELECT NUMERO_VENDEDOR " & vbCrLf &
            "         FROM VENTAS_FACTURAS AS VENTAS_FACTURAS " & vbCrLf &
            "         WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND REGISTRO = REGISTRO_MOVIMIENTO" & vbCrLf &
            "         ) WHEN TIPO_MOVIMIENTO = " & TiposMovimiento.REMITO_SALIDA & " THEN (" & vbCrLf &
            "         SELECT NUMERO_VENDEDOR " & vbCrLf &
            "         FROM VENTAS_REMITOS " & vbCrLf &
            "         WHERE REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND REGISTRO = REGISTRO_MOVIMIENTO" & vbCrLf &
            "         ) END"

        ' Looks up the vendor name by company and the number computed above. When the number is
        ' NULL the comparison matches nothing, so the name is NULL too.
        Dim strSqlColumnaNombreVendedor As String =
            "SELECT NOMBRE " &
            "FROM TABLA_VENDEDORES " &
            "WHERE " &
            "REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND NUMERO = (" & strSqlColumnaNumeroVendedor & ")"

        ' Quantity is incoming minus outgoing, so an outflow of 5 with no inflow gives -5. Only
        ' the header join is INNER. The catalog, family, warehouse and movement-type joins are
        ' LEFT, so lines without a match in those tables still appear with NULL columns.
        Return _
            "SELECT " &
            "ASIENTOS_STOCK.REGISTRO_CUIT, " &
            "ASIENTOS_STOCK.NUMERO_LOCAL, " &
            "ASIENTOS_STOCK.REGISTRO, " &
            "ASIENTOS_STOCK_ITEMS.CODIGO, " &
            "ASIENTOS_STOCK_ITEMS.DESCRIPCION, " &
            "ASIENTOS_STOCK_ITEMS.PRECIO_COMPRA, " &
            "ASIENTOS_STOCK_ITEMS.FECHA_PRECIO_COMPRA, " &
            "ASIENTOS_STOCK_ITEMS.OBSERVACIONES, " &
            "ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO - ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO AS CANTIDAD, " &
            "TABLA_ITEMS_VENTA.CODIGO_FAMILIA, " &
            "TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, " &
            "ASIENTOS_STOCK_ITEMS.UNIDAD_MEDIDA, " &
            "ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN, " &
            "TABLA_ALMACENES.DESCRIPCION AS DESCRIPCION_ALMACEN, " &
            "ASIENTOS_STOCK.FECHA, " &
            "ASIENTOS_STOCK.NOMBRE_COMPROBANTE, " &
            "ASIENTOS_STOCK.COMPROBANTE_LETRA, " &
            "ASIENTOS_STOCK.COMPROBANTE_NUMERO1, " &
            "ASIENTOS_STOCK.COMPROBANTE_NUMERO2, " &
            "ASIENTOS_STOCK.NUMERO_CLIENTE, " &
            "ASIENTOS_STOCK.NOMBRE, " &
            "ASIENTOS_STOCK.DESCRIPCION AS DESCRIPCION_REMITO, " &
            "ASIENTOS_STOCK.F_ALTA, " &
            "TIPOS_MOVIMIENTO_STOCK.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO, " &
            "(" & strSqlColumnaNumeroVendedor & ") AS NUMERO_VENDEDOR, " &
            "(" & strSqlColumnaNombreVendedor & ") AS NOMBRE_VENDEDOR " &
            "FROM ASIENTOS_STOCK_ITEMS " &
            "INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO " &
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = ASIENTOS_STOCK_ITEMS.CODIGO " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "LEFT JOIN TABLA_ALMACENES ON ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ALMACENES.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = TABLA_ALMACENES.NUMERO " &
            "LEFT JOIN TIPOS_MOVIMIENTO_STOCK ON TIPOS_MOVIMIENTO_STOCK.TIPO = ASIENTOS_STOCK.TIPO_MOVIMIENTO " &
            "WHERE ASIENTOS_STOCK.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & SQL_WHERE_CABECERA & " AND " & SQL_WHERE_DETALLE

    End Function

    ''' <summary>
    ''' Checks every entry in the list on the selected page. The ungrouped page has no list, so
    ''' nothing happens there.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click

        Select Case tc.SelectedTab.Name

            Case "TabPageFamilia"

                For Each lv As ListViewItem In lvFamilias.Items

                    lv.Checked = True

                Next

            Case "TabPageVendedor"

                For Each lv As ListViewItem In lvVendedores.Items

                    lv.Checked = True

                Next

        End Select

    End Sub

    ''' <summary>
    ''' Unchecks every entry on the selected page. If the list is refreshed afterwards, all of these
    ''' codes stay unchecked.
    ''' </summary>
    Private Sub DeseleccionarTodoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click

        Select Case tc.SelectedTab.Name

            Case "TabPageFamilia"

                For Each lv As ListViewItem In lvFamilias.Items

                    lv.Checked = False

                Next

            Case "TabPageVendedor"

                For Each lv As ListViewItem In lvVendedores.Items

                    lv.Checked = False

                Next

        End Select

    End Sub

End Class
