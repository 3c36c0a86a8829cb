' Lists sales-order lines that still have quantity pending imputation, within a date range and for
' the clients the user checks. Leaving either date box reloads the client list from the matching
' orders, with every client checked. The screen button passes the dates, the checked clients and
' the filter to a separate viewing form. The printer button loads clients, sale items and order
' numbers into typed DataTables and binds them to a detailed and a summarized Crystal report,
' shown together. The shared SQL_WHERE text is appended to every query, so the client list and
' both listings apply the same extra condition.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports GALBERIX.DataSetLISTADOS_ENCABEZADOS_XLSX

Public Class frmListados_movimientos_ventas_pedidos_sin_imputar
    ''' <summary>
    ''' Extra SQL condition appended after a literal AND in each query, so it must always hold a
    ''' complete boolean expression. The printer path treats any value other than CONST_FILTRO_NULO
    ''' as an active filter that needs a title.
    ''' </summary>
    Dim SQL_WHERE As String = mCONSTANTES.CONST_FILTRO_NULO
    Dim dtEncabezadoXLSX As New ENCABEZADODataTable

    ''' <summary>
    ''' In MDI mode the form is pinned to the top-left corner and optionally maximized. Otherwise it
    ''' takes the standard window size and sits 110 pixels below the main menu, aligned with its
    ''' left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_mayorizado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar exit reuses the button handler, so both ways of closing behave the same.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks both dates and requires at least one checked client before opening the on-screen
    ''' listing. The queries are left to that form, which receives the dates, a table of the checked
    ''' clients and the filter text.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Return
        End If

        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Return
        End If

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The form's default instance is shown modally and then disposed, so the next use starts
        ' from a fresh instance and no parameters carry over.
        With frmListados_movimientos_ventas_pedidos_sin_imputar_detallado_pantalla
            Dim tablaCliente As New DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_TABLA_CLIENTESDataTable

            ' Each checked row holds the client number in sub-item 1 and the name in sub-item 2,
            ' as CargarLv_clientes fills them. Long.Parse throws if the number text is not
            ' numeric.
            For Each lvi As ListViewItem In lvClientes.CheckedItems
                Dim loDr As DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_TABLA_CLIENTESRow = tablaCliente.NewREGISTROS_TABLA_CLIENTESRow
                loDr.NUMERO = Long.Parse(lvi.SubItems(1).Text)
                loDr.NOMBRE = lvi.SubItems(2).Text
                tablaCliente.Rows.Add(loDr)
            Next

            .parametro_fecha_desde = fecha_desde
            .parametro_fecha_hasta = fecha_hasta
            .PARAMETRO_TABLA_CLIENTES = tablaCliente
            .PARAMETRO_SQL_WHERE = SQL_WHERE

            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Uses the same checks as the screen listing, then builds the three data tables here and feeds
    ''' them to both reports.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Return
        End If

        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Return
        End If

        If lvClientes.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' A title is requested only when a filter is active and no subtitle exists yet, so a title
        ' entered once is reused on later prints. The dialog's cancelado flag is copied before
        ' Dispose, and a cancel stops the print before any query runs.
        If SQL_WHERE <> mCONSTANTES.CONST_FILTRO_NULO And SubtituloToolStripStatusLabel.Text = "" Then
            With frmTituloFiltro
                Dim cancelado As Boolean
                .ShowDialog()
                If .cancelado = False Then
                    SubtituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                    cancelado = False
                Else
                    cancelado = True
                End If
                .Dispose()
                If cancelado Then Return
            End With
        End If

        Dim tablaCliente As New DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_TABLA_CLIENTESDataTable

        For Each lvi As ListViewItem In lvClientes.CheckedItems
            Dim loDr As DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_TABLA_CLIENTESRow = tablaCliente.NewREGISTROS_TABLA_CLIENTESRow
            loDr.NUMERO = Long.Parse(lvi.SubItems(1).Text)
            loDr.NOMBRE = lvi.SubItems(2).Text
            tablaCliente.Rows.Add(loDr)
        Next

        ' The item catalogue for the company is loaded with the filter but with no date
        ' restriction, so it can hold items that appear in no listed order.
        Dim tablaItems As New DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_TABLA_ITEMS_VENTADataTable

        'TIPO DE ITEM
        Using SQLConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            SQLConexion.Open()

            Dim SQL As String = <![CDATA[SELECT CODIGO, DESCRIPCION FROM TABLA_ITEMS_VENTA WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND ]]>.Value & SQL_WHERE
            Using SQLAdaptador As New SqlDataAdapter(SQL, SQLConexion)
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                SQLAdaptador.Fill(tablaItems)
            End Using
        End Using

        Dim tablaPedidos As New DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_VENTAS_PEDIDOSDataTable

        Using SQLConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            SQLConexion.Open()
            ' Returns one row per order number (GROUP BY REGISTRO) for orders with
            ' TIPO_CONTROL_FACTURACION = 1 that have at least one pending line in the range. A
            ' line is pending when CANTIDAD - CANTIDAD_IMPUTADO - CANTIDAD_ANULADO > 0. For
            ' example, 10 ordered with 4 imputed and 6 cancelled leaves 0 and is skipped, while 5
            ' cancelled leaves 1 and counts.
            Dim sql As String = <![CDATA[SELECT VENTAS_PEDIDOS_ITEMS.REGISTRO FROM VENTAS_PEDIDOS_ITEMS INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_PEDIDOS_ITEMS.CODIGO WHERE VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_PEDIDOS.TIPO_CONTROL_FACTURACION = 1 AND VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO > 0 AND VENTAS_PEDIDOS.FECHA >= @FECHA_DESDE AND VENTAS_PEDIDOS.FECHA <= @FECHA_HASTA AND ]]>.Value & SQL_WHERE & <![CDATA[ GROUP BY  VENTAS_PEDIDOS_ITEMS.REGISTRO]]>.Value
            Using SQLAdaptador As New SqlDataAdapter(sql, SQLConexion)
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' Dates are sent as yyyyMMdd text, an unseparated format SQL Server reads the same
                ' under any language setting. Both bounds are compared inclusively.
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(fecha_desde, "yyyyMMdd"))
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(fecha_hasta, "yyyyMMdd"))
                SQLAdaptador.Fill(tablaPedidos)
            End Using
        End Using


        ' Connection and logon are set before the report tables are swapped for the in-memory
        ' DataTables. VerifyDatabase then checks the report against the new sources before any
        ' parameters are assigned.
        Dim oCrListados_movimientos_ventas_pedidos_sin_imputar_detallado As New crListados_movimientos_ventas_pedidos_sin_imputar_detallado
        With oCrListados_movimientos_ventas_pedidos_sin_imputar_detallado
            .DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables("REGISTROS_TABLA_CLIENTES").SetDataSource(tablaCliente)
            .Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(tablaItems)
            .Database.Tables("REGISTROS_VENTAS_PEDIDOS").SetDataSource(tablaPedidos)

            .VerifyDatabase()

            ' The date parameters receive the text boxes as typed, not the parsed dates, so the
            ' report prints exactly what the user entered.
            .SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
            .SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)

            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)
        End With

        ' The summarized report is bound to the very same three DataTable instances, so both views
        ' show identical data.
        Dim oCrListados_movimientos_ventas_pedidos_sin_imputar_resumido As New crListados_movimientos_ventas_pedidos_sin_imputar_resumido
        With oCrListados_movimientos_ventas_pedidos_sin_imputar_resumido
            .DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            .DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)

            .Database.Tables("REGISTROS_TABLA_CLIENTES").SetDataSource(tablaCliente)
            .Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(tablaItems)
            .Database.Tables("REGISTROS_VENTAS_PEDIDOS").SetDataSource(tablaPedidos)

            .VerifyDatabase()

            .SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
            .SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)

            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)
        End With

        ' The viewer shows the detailed report in crv1 and the summary in crv2, modally. Both
        ' report documents are closed and disposed only after it returns, because the viewer reads
        ' them while it is open.
        With frmReportesViewerConResumen
            .crv1.ReportSource = oCrListados_movimientos_ventas_pedidos_sin_imputar_detallado
            .crv2.ReportSource = oCrListados_movimientos_ventas_pedidos_sin_imputar_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        oCrListados_movimientos_ventas_pedidos_sin_imputar_detallado.Close()
        oCrListados_movimientos_ventas_pedidos_sin_imputar_detallado.Dispose()
        oCrListados_movimientos_ventas_pedidos_sin_imputar_resumido.Close()
        oCrListados_movimientos_ventas_pedidos_sin_imputar_resumido.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

#Region "LISTVIEW"
    ''' <summary>
    ''' Rebuilds the client list from clients with pending order lines in the date range whose item
    ''' has TIPO_ITEM = 1. The rows are grouped so each client appears once and ordered by name,
    ''' then number. Uses Date.Parse, so callers must have checked both date boxes first, as the
    ''' LostFocus handlers do.
    ''' </summary>
    Private Sub CargarLv_clientes()
        lvClientes.Items.Clear()
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)

        Using SQLConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            SQLConexion.Open()

            Dim sql As String = <![CDATA[SELECT TABLA_CLIENTES.NUMERO, TABLA_CLIENTES.NOMBRE FROM VENTAS_PEDIDOS_ITEMS INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_PEDIDOS_ITEMS.CODIGO INNER JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = VENTAS_PEDIDOS.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = VENTAS_PEDIDOS.NUMERO_CLIENTE WHERE VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO > 0 AND TABLA_ITEMS_VENTA.TIPO_ITEM = 1 AND VENTAS_PEDIDOS.FECHA >= @FECHA_DESDE AND VENTAS_PEDIDOS.FECHA <= @FECHA_HASTA AND ]]>.Value & SQL_WHERE & <![CDATA[ GROUP BY TABLA_CLIENTES.NOMBRE, TABLA_CLIENTES.NUMERO ORDER BY ]]>.Value & "TABLA_CLIENTES.NOMBRE" & <![CDATA[, ]]>.Value & "TABLA_CLIENTES.NUMERO"
            Using SQLAdaptador As New SqlDataAdapter(sql, SQLConexion)
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(fecha_desde, "yyyyMMdd"))
                SQLAdaptador.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(fecha_hasta, "yyyyMMdd"))

                Dim SQLTabla As New DataTable
                SQLAdaptador.Fill(SQLTabla)
                For Each SQLDr As DataRow In SQLTabla.Rows
                    ' Column 0 is left blank and every client starts checked, so by default the
                    ' listings cover all clients found.
                    With lvClientes.Items.Add("")
                        .SubItems.Add(SQLDr.Item("numero").ToString)
                        .SubItems.Add(SQLDr.Item("nombre").ToString)
                        .Checked = True
                    End With
                Next
            End Using
        End Using
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    ''' <summary>
    ''' The list is cleared first, so an unparsable date in either box leaves it empty. Both listing
    ''' buttons then stop with the client message until both dates parse.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        lvClientes.Items.Clear()
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            Return
        End If

        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            Return
        End If

        CargarLv_clientes()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    ''' <summary>
    ''' Mirrors the start-date handler, so changing either bound reloads the clients.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        lvClientes.Items.Clear()
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then
            Return
        End If

        If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then
            Return
        End If

        CargarLv_clientes()
    End Sub

    ''' <summary>
    ''' Copies the picked date as dd/MM/yyyy, focuses the text box and sends TAB so focus moves on.
    ''' That fires LostFocus, which reloads the client list.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_desde.CloseUp
        txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same sequence for the end date, so picking it from the calendar also refreshes the clients.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_hasta.CloseUp
        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
        SendKeys.Send("{TAB}")
    End Sub

#End Region

End Class
