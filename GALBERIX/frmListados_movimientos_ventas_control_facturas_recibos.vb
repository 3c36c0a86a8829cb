' Shows the sales invoices of one fixed internal type and sale condition that have a nonzero paid
' amount, within a date range, and lists the receipts applied to whichever invoice row the user
' enters. The screen button validates the dates, runs the invoice query into a shared DataTable,
' appends a TOTAL row and binds the grid. Entering a row then runs a second query into the
' receipts table. Editing either date clears both tables once the text no longer matches the range
' last shown. The search dialog replaces the extra WHERE condition, and the print button reruns
' the screen query before handing the same table to the report.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_control_facturas_recibos
    'SIN CONEXION
    Private DATATABLE_REGISTROS_FACTURAS As New DataTable
    ''' <summary>
    ''' Receipts of the invoice row currently entered. It is refilled on each RowEnter and emptied
    ''' whenever the invoice list is invalidated.
    ''' </summary>
    Private dtRecibos As New DataTable

    ''' <summary>
    ''' Date text of the last completed query. The LostFocus handlers compare against it, and
    ''' because it starts empty any typed date counts as changed until the first query runs.
    ''' </summary>
    Private fecha_desde_mostrado As String = ""
    Private fecha_hasta_mostrado As String = ""
    ''' <summary>
    ''' Extra condition from the search dialog, always appended after AND. It starts at the
    ''' null-filter constant so the query is complete before any search.
    ''' </summary>
    Private SQL_WHERE As String = CONST_FILTRO_NULO
    ''' <summary>
    ''' In MDI mode the form is placed at the origin and optionally maximized. Otherwise it gets a
    ''' fixed size and sits 110 pixels below the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_control_cobranzas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            'esta propiedad solo esta disponible para los formularios que no sean forms_mdi padre, la tenemos que vigilar el l;ugar de donde se llama este formulario
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then WindowState = FormWindowState.Maximized 'Lo maximizamos para que ocupe todo el formularioMDI

        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' The shared KeyPressed helper limits keystrokes to those allowed for a date.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.TipoFecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.TipoFecha)
    End Sub

    ''' <summary>
    ''' Writes the picked date as dd/MM/yyyy, then runs the same staleness check as typing, so a
    ''' picker choice also clears rows shown for a different range.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' When the start date differs from the range on screen, both tables are cleared. The bound
    ''' grids then show nothing rather than rows from another range.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        If txtFecha_desde.Text <> fecha_desde_mostrado Then
            DATATABLE_REGISTROS_FACTURAS.Rows.Clear()
            dtRecibos.Rows.Clear()
        End If
    End Sub

    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        If txtFecha_hasta.Text <> fecha_hasta_mostrado Then
            DATATABLE_REGISTROS_FACTURAS.Rows.Clear()
            dtRecibos.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Both dates must pass TryParse here, because the query further down calls Date.Parse on the
    ''' same text.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim fecha_desde As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        Dim fecha_hasta As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        '--> Limpiamos el datatable
        DATATABLE_REGISTROS_FACTURAS.Rows.Clear()
        dtRecibos.Rows.Clear()

        '--> Cargamos los datos traidos de la base de datos en el datatable
        Using Sqlconn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Sqlconn.Open()
            Dim sSQL As String = oVENTAS_FACTURAS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.SinConversion) & " WHERE VENTAS_FACTURAS.TIPO_INTERNO = 1"
            sSQL = sSQL & " AND VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT
            sSQL = sSQL & " AND VENTAS_FACTURAS.ANULADO = 0"
            sSQL = sSQL & " AND VENTAS_FACTURAS.IMPORTE_PAGADO <> 0"
            ' FECHA is cast to DATE and compared with yyyyMMdd text, so both bounds cover whole
            ' days. For example, with a range of 01/03 to 31/03, an invoice stamped 31/03 at 23:00
            ' is included.
            sSQL = sSQL & " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
            sSQL = sSQL & " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
            sSQL = sSQL & " AND VENTAS_FACTURAS.CONDICION_VENTA = 2"
            ' SQL_WHERE must be a complete boolean expression, since it always follows AND.
            sSQL = sSQL & " AND " & SQL_WHERE
            sSQL = sSQL & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(sSQL, Sqlconn)
                da.Fill(DATATABLE_REGISTROS_FACTURAS)
            End Using
        End Using

        '--> Calculamos el total y lo agregamos al datatable
        If DATATABLE_REGISTROS_FACTURAS.Rows.Count > 0 Then
            Dim total_importe_total As Decimal = 0
            Dim total_importe_pagado As Decimal = 0
            Dim total_importe_saldo As Decimal = 0
            ' DataTable column lookup ignores case, so "monto_total" and "MONTO_TOTAL" name the
            ' same column.
            For i As Integer = 0 To DATATABLE_REGISTROS_FACTURAS.Rows.Count - 1
                total_importe_total = total_importe_total + CDec(DATATABLE_REGISTROS_FACTURAS.Rows(i).Item("monto_total"))
                total_importe_pagado = total_importe_pagado + CDec(DATATABLE_REGISTROS_FACTURAS.Rows(i).Item("importe_pagado"))
                total_importe_saldo = total_importe_saldo + CDec(DATATABLE_REGISTROS_FACTURAS.Rows(i).Item("monto_saldo"))
            Next i
            ' The total is a real row added to the table, and its other columns stay empty. For
            ' example, invoices of 100 and 50 with 60 and 50 paid give TOTAL 150 / 110, and the
            ' balance column is summed the same way.
            Dim dr As DataRow = DATATABLE_REGISTROS_FACTURAS.NewRow
            dr.Item("NOMBRE") = "TOTAL"
            dr.Item("MONTO_TOTAL") = total_importe_total
            dr.Item("IMPORTE_PAGADO") = total_importe_pagado
            dr.Item("MONTO_SALDO") = total_importe_saldo
            DATATABLE_REGISTROS_FACTURAS.Rows.Add(dr)
            ' Only the columns defined in the designer are shown.
            dgFacturas.AutoGenerateColumns = False
            dgFacturas.DataSource = DATATABLE_REGISTROS_FACTURAS

            '--> Ponemos color especial a la fila del total
            dgFacturas.Rows(dgFacturas.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
            dgFacturas.Rows(dgFacturas.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
            ' Moves the current cell to the first invoice, which raises RowEnter and loads that
            ' invoice's receipts.
            dgFacturas.CurrentCell = dgFacturas.Rows(0).Cells(1)
        Else
            dgFacturas.DataSource = Nothing
        End If

        ' The range is stored only after the query and binding finish, so a failed query leaves
        ' the displayed range marked stale.
        fecha_desde_mostrado = txtFecha_desde.Text
        fecha_hasta_mostrado = txtFecha_hasta.Text
    End Sub

    ''' <summary>
    ''' On confirm, the tables are cleared and the dates and filter are taken from the dialog, but
    ''' no query runs. The user must press the screen or print button for new data.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        With frmBuscar_ventas_factura1
            .ShowDialog()
            If Not .CANCELADO Then
                DATATABLE_REGISTROS_FACTURAS.Rows.Clear()
                dtRecibos.Rows.Clear()
                dgFacturas.DataSource = DATATABLE_REGISTROS_FACTURAS
                dgRecibos.DataSource = dtRecibos
                '--> Actualizamos la fecha del filtro, por si ha cambiado
                If .txtFecha_desde.Text <> "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text
                If .txtFecha_hasta.Text <> "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text

                '--> Actualizamos el SQL_WHERE
                SQL_WHERE = .SQL_WHERE

                '--> Titulo del filtro
                If .SQL_WHERE <> CONST_FILTRO_NULO Then
                    With frmTituloFiltro
                        .ShowDialog()
                        If Not .cancelado Then
                            TituloFiltroToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloFiltroToolStripStatusLabel.Text = ""
                        End If
                        ' Disposing the default instance makes the next access create a fresh
                        ' dialog.
                        .Dispose()
                    End With
                Else
                    TituloFiltroToolStripStatusLabel.Text = ""
                End If
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The checks skip the trailing TOTAL row. For example, with 3 invoices plus total there are 4
    ''' rows: indices 0–2 query receipts and index 3 falls through to the clearing below.
    ''' </summary>
    Private Sub dgFacturas_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgFacturas.RowEnter
        If dgFacturas.Rows.Count > 1 Then
            If e.RowIndex < dgFacturas.Rows.Count - 1 Then
                Using Sqlconn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Sqlconn.Open()
                    Dim sSQL As String = "SELECT RECIBOS.*, RECIBOS_FACTURAS.IMPORTE AS PAGO FROM RECIBOS"
                    sSQL = sSQL & " INNER JOIN RECIBOS_FACTURAS ON RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO"
                    sSQL = sSQL & " WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT
                    ' The invoice key comes from the grid columns dgcFactura_numero_local and
                    ' dgcFactura_registro. These must stay bound to the matching fields of the
                    ' invoice query.
                    sSQL = sSQL & " AND RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = " & dgFacturas.Rows(e.RowIndex).Cells("dgcFactura_numero_local").Value.ToString
                    sSQL = sSQL & " AND RECIBOS_FACTURAS.REGISTRO_FACTURA = " & dgFacturas.Rows(e.RowIndex).Cells("dgcFactura_registro").Value.ToString
                    sSQL = sSQL & " AND RECIBOS.ANULADO = 0"
                    sSQL = sSQL & " ORDER BY RECIBOS.FECHA, RECIBOS.NUMERO1, RECIBOS.NUMERO2"
                    Using daRecibos As New SqlClient.SqlDataAdapter(sSQL, Sqlconn)
                        ' Clearing first stops the previous invoice's receipts from piling up.
                        dtRecibos.Rows.Clear()
                        daRecibos.Fill(dtRecibos)
                        dgRecibos.AutoGenerateColumns = False
                        dgRecibos.DataSource = dtRecibos
                        ' Leaving inside Using still disposes the adapter and connection, and it
                        ' skips the clearing block below.
                        Exit Sub
                    End Using
                End Using
            End If
        End If
        ' Reached for the TOTAL row, or when the grid has at most one row. The receipts list is
        ' then emptied and unbound.
        dtRecibos.Rows.Clear()
        dgRecibos.AutoGenerateColumns = False
        dgRecibos.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' The dates are checked here as well as in the screen handler. Without this, a failed check
    ''' there would only exit that handler, and the report would print the stale table.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim fecha_desde As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        Dim fecha_hasta As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Reruns the query so the report matches the dates currently in the boxes.
        PantallaToolStripButton_Click(sender, e)

        Dim cr As New crListados_movimientos_ventas_control_facturas_recibos
        cr.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        ' The report's REGISTROS_FACTURA table is replaced by the in-memory table, TOTAL row
        ' included.
        cr.Database.Tables("REGISTROS_FACTURA").SetDataSource(DATATABLE_REGISTROS_FACTURAS)
        cr.VerifyDatabase()

        ' Both dates are parsed again from the text, which the checks above have already
        ' validated.
        cr.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        cr.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        cr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        frmReportesViewer.crv.ReportSource = cr
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' The viewer is modal, so the report is closed and disposed only after the user shuts the
        ' viewer.
        frmReportesViewer.Dispose()
        cr.Close()
        cr.Dispose()
    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        '--> Ponemos todos los encabezados a sin ordenación
        For Each c As DataGridViewColumn In dgFacturas.Columns
            ' Keeps the SQL ORDER BY sequence and the TOTAL row last, which the total-row
            ' colouring depends on.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next c

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit button reuses the close button's handler.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
