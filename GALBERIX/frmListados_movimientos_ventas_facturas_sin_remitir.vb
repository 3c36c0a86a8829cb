' Lists sales invoices whose product items have not yet been fully delivered, and lets the user
' pick clients and show the result on screen or print it through two Crystal reports. MOSTRAR runs
' the invoice-item query built by SQL_VENTAS_REMITOS_ITEMS and fills lvClientes with the distinct
' clients it returns, all checked. The two date boxes feed that query, and any edit to them
' empties the list until both dates are valid again. The screen and printer actions then read the
' checked rows back out of lvClientes by subitem position and combine them with the same query
' string.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla



Public Class frmListados_movimientos_ventas_facturas_sin_remitir

    ''' <summary>
    ''' SQL fragment appended as the last AND condition of every query here, so it must always hold
    ''' a valid boolean expression. It starts at CONST_FILTRO_NULO, and the printer action compares
    ''' it to that constant to decide whether to ask for a title.
    ''' </summary>
    Private PARAMETRO_FILTRO As String = mCONSTANTES.CONST_FILTRO_NULO


    ''' <summary>
    ''' In MDI mode the form sits at the origin and may be maximized; otherwise it takes the shared
    ''' window size and opens 110 pixels below the menu form. MOSTRAR then loads clients with both
    ''' dates blank, so the whole date range applies.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_mayorizado_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then

            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else

            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA


            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        '---------------
        MOSTRAR()
        '--------------
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click

        ' Only checks that the list has rows, not that any are checked. With nothing checked, the
        ' screen form receives an empty client table.
        If lvClientes.Items.Count = 0 Then
            oMessageBox.MostrarError("No hay registros.",
                      "LISTADOS > MOVIMIENTOS > FACTURAS SIN REMITIR", "", Nothing)
            Exit Sub
        End If

        With frmListados_movimientos_ventas_facturas_sin_remitir_pantalla

            ' Rebuilds the checked clients as a typed table. Subitem 1 holds the number and
            ' subitem 2 the name, matching the layout MOSTRAR writes.
            Dim TABLA_CLIENTES As New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable

            For Each item As ListViewItem In lvClientes.CheckedItems

                Dim fila As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESRow = TABLA_CLIENTES.NewREGISTROS_TABLA_CLIENTESRow
                fila.NUMERO = Long.Parse(item.SubItems(1).Text)
                fila.NOMBRE = item.SubItems(2).Text
                TABLA_CLIENTES.Rows.Add(fila)

            Next

            ' The screen form gets the raw query text rather than results, so it sees the same
            ' date range and filter as the list.
            .PARAMETRO_TABLA_CLIENTES = TABLA_CLIENTES
            .PARAMETRO_SUBCONSULTA_SQL = SQL_VENTAS_REMITOS_ITEMS()
            ' Runs on the form's default instance; Dispose after the modal close makes the next
            ' use start fresh.
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        ' Unlike the screen action, printing needs at least one checked client.
        If lvClientes.CheckedItems.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Seleccione los clientes.",
                                                 "ATENCION", System.Windows.Forms.MessageBoxButtons.OK,
                                                 System.Windows.Forms.MessageBoxIcon.Error)

            Exit Sub
        End If

        Dim TABLA_CLIENTES As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable
        Dim TABLA_ITEMS_VENTA As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_ITEMS_VENTADataTable
        Dim REGISTROS_VENTAS_FACTURAS As DataSetListados_movimientos_ventas_facturas_sin_remitir.REGISTROS_VENTAS_FACTURASDataTable
        Dim rpt_detallado As crListados_movimientos_ventas_facturas_sin_remitir_detallado
        Dim rpt_resumido As crListados_movimientos_ventas_facturas_sin_remitir_resumido


        ' A title is asked for only when a filter is active and no subtitle exists yet. After one
        ' accepted title, later prints reuse it without asking again. Cancelling the dialog stops
        ' the print.
        If PARAMETRO_FILTRO <> mCONSTANTES.CONST_FILTRO_NULO And SubtituloToolStripStatusLabel.Text = "" Then
            Dim cancelado As Boolean

            With frmTituloFiltro
                .ShowDialog()

                If .cancelado = False Then
                    SubtituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                    cancelado = False
                Else
                    cancelado = True
                End If

                .Dispose()
            End With

            If cancelado Then Exit Sub
        End If

        '----------------------------
        TABLA_CLIENTES = New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable

        ' Same conversion of checked rows as in the screen action. The reports get clients only
        ' through this table.
        For Each item As ListViewItem In lvClientes.CheckedItems

            Dim fila As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESRow = TABLA_CLIENTES.NewREGISTROS_TABLA_CLIENTESRow

            fila.NUMERO = Long.Parse(item.SubItems(1).Text)
            fila.NOMBRE = item.SubItems(2).Text
            TABLA_CLIENTES.Rows.Add(fila)

        Next

        '---------------------
        TABLA_ITEMS_VENTA = New DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_ITEMS_VENTADataTable
        Using conn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            conn.Open()
            Dim SQL As String

            ' Item codes and descriptions for REGISTRO_CUIT, narrowed by the same filter as the
            ' main query.
            SQL = "SELECT 
                              CODIGO,
                              DESCRIPCION 
                              FROM TABLA_ITEMS_VENTA 
                              WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
                              " & PARAMETRO_FILTRO

            Using da As New SqlClient.SqlDataAdapter(SQL, conn)
                da.Fill(TABLA_ITEMS_VENTA)
            End Using
        End Using

        '-----------------------
        REGISTROS_VENTAS_FACTURAS = New DataSetListados_movimientos_ventas_facturas_sin_remitir.REGISTROS_VENTAS_FACTURASDataTable
        Using conn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            conn.Open()
            Dim SQL As String

            ' Grouping the item-level rows on REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO leaves one
            ' row per invoice. For example, three pending items of one invoice become one key row.
            SQL = "SELECT 
                              REGISTRO_CUIT,
                              NUMERO_LOCAL,
                              REGISTRO 
                              FROM (" & SQL_VENTAS_REMITOS_ITEMS() & ") AS T
                              GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO"

            Using da As New SqlClient.SqlDataAdapter(SQL, conn)
                da.Fill(REGISTROS_VENTAS_FACTURAS)
            End Using
        End Using
        '-------------------
        rpt_detallado = New crListados_movimientos_ventas_facturas_sin_remitir_detallado
        ' Connection and logon are set before the report tables get their data sources, and
        ' VerifyDatabase follows, so the report is bound to the three in-memory tables.
        rpt_detallado.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt_detallado.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        rpt_detallado.Database.Tables("REGISTROS_TABLA_CLIENTES").SetDataSource(TABLA_CLIENTES)
        rpt_detallado.Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(TABLA_ITEMS_VENTA)
        rpt_detallado.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(REGISTROS_VENTAS_FACTURAS)
        rpt_detallado.VerifyDatabase()
        ' Dates go in as the raw box text, so a blank date reaches the report as the mask
        ' characters and not as the 1900 or 2090 limits used in the query.
        rpt_detallado.SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
        rpt_detallado.SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)
        rpt_detallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        rpt_detallado.SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)

        ' The summary report gets the same three tables and four parameters as the detailed one,
        ' so both tabs of the viewer show the same data.
        rpt_resumido = New crListados_movimientos_ventas_facturas_sin_remitir_resumido
        rpt_resumido.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        rpt_resumido.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        rpt_resumido.Database.Tables("REGISTROS_TABLA_CLIENTES").SetDataSource(TABLA_CLIENTES)
        rpt_resumido.Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(TABLA_ITEMS_VENTA)
        rpt_resumido.Database.Tables("REGISTROS_VENTAS_FACTURAS").SetDataSource(REGISTROS_VENTAS_FACTURAS)
        rpt_resumido.VerifyDatabase()
        rpt_resumido.SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
        rpt_resumido.SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)
        rpt_resumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        rpt_resumido.SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)

        '-----------------------
        With frmReportesViewerConResumen
            ' The viewer shows the detailed report in crv1 and the summary in crv2, and takes this
            ' form's caption.
            .crv1.ReportSource = rpt_detallado
            .crv2.ReportSource = rpt_resumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With


        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Restricts typing to the shared date-key rules.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus
        ' The list is emptied first, so it stays empty whenever a date is invalid.
        lvClientes.Items.Clear()

        Dim fecha As Date
        ' "  /  /" is the box's empty-mask text and counts as no limit. Both boxes must be blank
        ' or parseable before MOSTRAR runs, because SQL_VENTAS_REMITOS_ITEMS calls Date.Parse and
        ' would throw on bad text.
        If Me.txtFecha_desde.Text = "  /  /" OrElse Date.TryParse(Me.txtFecha_desde.Text, fecha) Then
            Dim fecha2 As Date
            If Me.txtFecha_hasta.Text = "  /  /" OrElse Date.TryParse(Me.txtFecha_hasta.Text, fecha2) Then
                MOSTRAR()
            End If
        End If

    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FECHA)
    End Sub
    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus
        ' Same rule as the start-date handler: reload only when both dates are blank or valid.
        lvClientes.Items.Clear()

        Dim fecha As Date
        If Me.txtFecha_desde.Text = "  /  /" OrElse Date.TryParse(Me.txtFecha_desde.Text, fecha) Then
            Dim fecha2 As Date
            If Me.txtFecha_hasta.Text = "  /  /" OrElse Date.TryParse(Me.txtFecha_hasta.Text, fecha2) Then
                MOSTRAR()
            End If
        End If


    End Sub

    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        ' Any edit drops the client list so checked clients never belong to an old date range.
        ' LostFocus reloads it.
        lvClientes.Items.Clear()
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        lvClientes.Items.Clear()
    End Sub


    '-----------
    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_desde.CloseUp

        ' Writes the picked date in dd/MM/yyyy form. Focusing the box and sending TAB moves focus
        ' away, which fires the LostFocus handler and reloads the list.
        Me.txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
        SendKeys.Send("{TAB}")


    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_hasta.CloseUp

        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
        SendKeys.Send("{TAB}")


    End Sub
    '----------------------

    Private Sub MOSTRAR()
        ' Grouping on name and number turns the item-level query into one row per client, ordered
        ' by name. Subitem 0 is left empty, so number and name land at indexes 1 and 2, which the
        ' report actions rely on. Every client starts checked.
        lvClientes.Items.Clear()


        Dim SQL As String

        Using conn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            conn.Open()

            SQL = "SELECT 
                              NUMERO_CLIENTE, 
                              NOMBRE_CLIENTE
                              FROM (" & SQL_VENTAS_REMITOS_ITEMS() & ") AS SQL_VENTAS_FACTURAS_ITEMS
                              GROUP BY 
                              NOMBRE_CLIENTE, 
                              NUMERO_CLIENTE 
                              ORDER BY NOMBRE_CLIENTE"

            Using da As New SqlClient.SqlDataAdapter(SQL, conn)
                Dim dt As New DataTable

                da.Fill(dt)
                '----------------------

                For Each FILA As DataRow In dt.Rows
                    Dim item As ListViewItem = lvClientes.Items.Add("")
                    item.SubItems.Add(FILA!NUMERO_CLIENTE.ToString())
                    item.SubItems.Add(FILA!NOMBRE_CLIENTE.ToString())
                    item.Checked = True
                Next

            End Using
        End Using

    End Sub

    '-------------------------------------
    Private Function SQL_VENTAS_REMITOS_ITEMS() As String
        Dim DESDE As Date
        Dim HASTA As Date

        ' A blank start date becomes 1 Jan 1900 and a blank end date 31 Dec 2090, so the date test
        ' always has both limits. For example, both blank gives '19000101' to '20901231'.
        If Me.txtFecha_desde.Text <> "  /  /" Then
            DESDE = Date.Parse(txtFecha_desde.Text)
        Else
            DESDE = #1/1/1900#
        End If

        If Me.txtFecha_hasta.Text <> "  /  /" Then
            HASTA = Date.Parse(txtFecha_hasta.Text)
        Else
            HASTA = #12/31/2090#
        End If

        ' One row per invoice item with client, invoice header and item master columns.
        ' CANTIDAD_PENDIENTE is quantity minus remitted only. The WHERE clause also subtracts the
        ' annulled quantity: with 10 invoiced, 4 remitted and 2 annulled, 10-4-2=4 is not zero, so
        ' the row passes and shows 6 pending. With 6 annulled the row is left out. The WHERE tests
        ' on TIPOS_COMPROBANTE.SIGNO and TABLA_ITEMS_VENTA.TIPO_ITEM drop rows those LEFT JOINs
        ' could not match. NOT EXISTS drops any invoice that another VENTAS_FACTURAS row points to
        ' through NUMERO_LOCAL_FACTURA and REGISTRO_FACTURA. Casting FECHA to DATE removes the
        ' time, so the whole end day is included. The yyyyMMdd literals are read the same way in
        ' SQL Server under any language setting.
        Return "SELECT 
                        TABLA_CLIENTES.NUMERO AS NUMERO_CLIENTE,                        
                        TABLA_CLIENTES.NOMBRE AS NOMBRE_CLIENTE,
                        VENTAS_FACTURAS.TIPO_COMPROBANTE, 
                        VENTAS_FACTURAS.FECHA, 
                        VENTAS_FACTURAS.LETRA, 
                        VENTAS_FACTURAS.NUMERO1, 
                        VENTAS_FACTURAS.NUMERO2, 
                        VENTAS_FACTURAS_ITEMS.*, 
                        TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_ITEM_VENTA, 
                        TABLA_ITEMS_VENTA.UNIDAD_MEDIDA AS UNIDAD_MEDIDA_ITEM_VENTA, 
                        VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO AS CANTIDAD_PENDIENTE 
                        FROM VENTAS_FACTURAS_ITEMS 
                        INNER JOIN VENTAS_FACTURAS ON 
                        VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
                        VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND 
                        VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO 
                        LEFT JOIN TABLA_ITEMS_VENTA ON 
                        TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
                        TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO 
                        LEFT JOIN TABLA_CLIENTES ON 
                        TABLA_CLIENTES.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND 
                        TABLA_CLIENTES.NUMERO = VENTAS_FACTURAS.NUMERO_CLIENTE 
                        LEFT JOIN TIPOS_COMPROBANTE ON 
                        TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE 
                        WHERE 
                        VENTAS_FACTURAS.TIPO_INTERNO = " & mTiposGeneral.TiposInternosFacturaVentaENUM.Fiscal & " AND 
                        VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
                        TIPOS_COMPROBANTE.SIGNO > 0 AND 
                        VENTAS_FACTURAS.TIPO_CONTROL_ENTREGA = " & mTiposGeneral.TipoControlEntregaItemFacturadoENUM.Valor2 & " AND 
                        VENTAS_FACTURAS_ITEMS.CANTIDAD - VENTAS_FACTURAS_ITEMS.CANTIDAD_REMITIDO - VENTAS_FACTURAS_ITEMS.CANTIDAD_ANULADO <> 0 AND 
                        TABLA_ITEMS_VENTA.TIPO_ITEM = " & mTiposGeneral.TipoItemVentaENUM.Producto & " AND 
                        NOT EXISTS 
                        (
                        SELECT * 
                        FROM VENTAS_FACTURAS AS NC 
                        WHERE NC.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND NC.NUMERO_LOCAL_FACTURA = VENTAS_FACTURAS.NUMERO_LOCAL AND NC.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO
                        ) AND 
                        CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DESDE, "yyyyMMdd") & "' AND 
                        CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(HASTA, "yyyyMMdd") & "' AND " & PARAMETRO_FILTRO

    End Function

End Class
