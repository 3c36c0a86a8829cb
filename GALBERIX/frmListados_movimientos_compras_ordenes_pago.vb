' Lists payment orders from the ORDENES_PAGO table for a date range and sends them to a screen
' form, a Crystal Reports viewer or an Excel workbook. The first tab lists every order in the
' range. The second tab lists orders for the suppliers checked in lvProveedores, and CargaLV
' refills that list whenever the dates, the filter or the selected tab change. Every query ANDs
' the shared FiltroSelect condition onto the range check on REGISTRO_CUIT and dates. The Excel
' exports take their column order, headings, alignment, totals and number formats from
' dtEncabezadoXLSX, which the constructor fills.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Microsoft.Office.Interop


Public Class frmListados_movimientos_compras_ordenes_pago
    ''' <summary>
    ''' Column map for the Excel exports, one row per sheet column. The row order sets the column
    ''' order, and CAMPO names the result column whose value goes into that sheet column.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable
    ''' <summary>
    ''' SQL condition appended after "AND" in every query on this form. It must therefore always
    ''' hold a complete boolean expression. It starts as the no-filter constant and is replaced only
    ''' by the parametrized search form.
    ''' </summary>
    Dim FiltroSelect As String = mCONSTANTES.CONST_FILTRO_NULO
    ''' <summary>
    ''' One dialog is reused by both exports. Each export sets its filter, default extension, file
    ''' name and starting folder again before showing it.
    ''' </summary>
    Private SaveDlg As SaveFileDialog = New SaveFileDialog()


    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The rows below use lowercase names such as "campo". DataRow lookup by name falls back to
        ' a case-insensitive match, so they resolve to these uppercase columns.
        dtEncabezadoXLSX = New DataTable()
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        ' Each CAMPO value must match a column returned by oORDENES_PAGO.SQL, because the export
        ' reads values by that name and an unknown name throws. Rows that never set "formato" keep
        ' DBNull, whose ToString is "", so the format step skips them.
        Dim dr As DataRow = dtEncabezadoXLSX.NewRow
        dr("campo") = "CARACTER_ANULADO"
        dr("leyenda") = "ANULADO"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "FECHA"
        dr("leyenda") = "FECHA"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO1"
        dr("leyenda") = "PUNTO DE VENTA"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        ' Pads to five digits, so 12 becomes 00012.
        dr("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO2"
        dr("leyenda") = "NUMERO DE COMPROBANTE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        ' Pads to eight digits, so 345 becomes 00000345.
        dr("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NOMBRE"
        dr("leyenda") = "NOMBRE"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO_PROVEEDOR"
        dr("leyenda") = "NUMERO DE PROVEEDOR"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "DESCRIPCION_TIPO_DOCUMENTO"
        dr("leyenda") = "TIPO DE DOCUMENTO"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "NUMERO_DOCUMENTO"
        dr("leyenda") = "NUMERO DE DOCUMENTO"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)

        ' Money columns are right-aligned, totalled and use a grouped two-decimal format, so
        ' 1234.5 displays as 1,234.50 under the workbook's separators.
        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "MONTO_FACTURAS"
        dr("leyenda") = "IMPORTE FACTURAS"
        dr("totaliza") = True
        dr("alineado") = "DERECHA"
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "MONTO_OTROS"
        dr("leyenda") = "IMPORTE OTROS"
        dr("alineado") = "DERECHA"
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)


        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "MONTO_TOTAL"
        dr("leyenda") = "TOTAL"
        dr("alineado") = "DERECHA"
        dr("totaliza") = True
        dr("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dr)

        dr = dtEncabezadoXLSX.NewRow
        dr("campo") = "DESCRIPCION"
        dr("leyenda") = "DESCRIPCION"
        dr("alineado") = "IZQUIERDA"
        dr("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dr)
    End Sub


    ''' <summary>
    ''' In MDI mode the form is pinned to the top-left corner and maximized when configured.
    ''' Otherwise it takes the fixed window size and opens 110 pixels below the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_ordenes_pago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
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
    ''' Passes each key to the shared KeyPressed helper in date mode, the same way as the "hasta"
    ''' box.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Sends the listing to a screen form. Both dates are checked first, then the selected tab
    ''' decides between the ungrouped form and the per-supplier form.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        Dim dValue As DateTime

        ' The parsed value is thrown away here; this only checks that the text parses. The dates
        ' are parsed again with Date.Parse when they are handed on.
        If Not DateTime.TryParse(txtFecha_desde.Text, dValue) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not DateTime.TryParse(txtFecha_hasta.Text, dValue) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Exit Sub
        End If


        Select Case tc.SelectedIndex
            Case 0
                ' This is the My.Forms default instance. Disposing it after ShowDialog makes the
                ' next access create a fresh form, so no values from a previous run carry over.
                With My.Forms.frmListados_movimientos_compras_ordenes_pantalla_pago_no_agrupado
                    .CadenaWhere = FiltroSelect
                    .fecha_desde = Date.Parse(txtFecha_desde.Text)
                    .fecha_hasta = Date.Parse(txtFecha_hasta.Text)
                    ' The title is copied only when one is set, so the target form keeps its own
                    ' label text otherwise.
                    If TituloToolStripStatusLabel.Text <> "" Then
                        .TituloToolStripStatusLabel.Text = TituloToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With

            Case 1
                ' The per-supplier listing needs at least one checked supplier.
                If lvProveedores.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If

                Dim dtProveedores As New DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.PROVEEDORESDataTable
                Dim dr As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.PROVEEDORESRow

                ' Copies each checked item into a typed PROVEEDORES table for the target form.
                ' SubItems 1 to 4 are the columns CargaLV added after the empty main text. The
                ' "OTROS NO REGISTRADOS" entry carries an empty NUMERO.
                For Each lviCliente As ListViewItem In lvProveedores.CheckedItems
                    dr = dtProveedores.NewPROVEEDORESRow

                    dr.NUMERO = lviCliente.SubItems(1).Text
                    dr.NOMBRE = lviCliente.SubItems(2).Text
                    dr.DESCRIPCION_TIPO_DOCUMENTO = lviCliente.SubItems(3).Text
                    dr.NUMERO_DOCUMENTO = lviCliente.SubItems(4).Text

                    dtProveedores.Rows.Add(dr)
                Next

                With My.Forms.frmListados_movimientos_compras_ordenes_pago_por_proveedor

                    .dtProveedores = dtProveedores
                    .CadenaWhere = FiltroSelect
                    .fecha_desde = Date.Parse(txtFecha_desde.Text)
                    .fecha_hasta = Date.Parse(txtFecha_hasta.Text)
                    If TituloToolStripStatusLabel.Text <> "" Then
                        .TituloToolStripStatusLabel.Text = TituloToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Writes the picked date in dd/MM/yyyy form and then calls the LostFocus handler directly. The
    ''' supplier list reloads even though the text box never gained or lost focus.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As System.Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    Private Sub dtpDesde_CloseUp(sender As System.Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Prints through Crystal Reports, using the same date checks as the screen button, then
    ''' dispatches on the selected tab.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim dValue As DateTime

        If Not DateTime.TryParse(txtFecha_desde.Text, dValue) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Exit Sub
        End If


        If Not DateTime.TryParse(txtFecha_hasta.Text, dValue) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Exit Sub
        End If


        Select Case tc.SelectedIndex
            Case 0
                ImprimirSinAgrupar()
            Case 1
                ImprimirPorCliente()

        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the supplier list for the second tab only; on any other tab it does nothing. It
    ''' quietly returns when either date is invalid, because the callers include focus and tab
    ''' events that must not show errors.
    ''' </summary>
    Private Sub CargaLV()
        If Not IsDate(txtFecha_desde.Text) OrElse Not IsDate(txtFecha_hasta.Text) Then
            Exit Sub
        End If

        Select Case tc.SelectedIndex
            Case 1
                Dim mostroOTROS As Boolean = False

                '··· En este datatable se van a guardar los nombres de los proveedores
                '··· que tienen registros aunque luego en el programa principal no esten registrado
                '··· Muchas veces es util para ver aquellos que estan mal escritos o deberian
                '··· se registrados
                Dim dtProveedores As New DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.PROVEEDORESDataTable

                ' The Using block closes the connection even if the query throws.
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()

                    ' Groups the orders in range by supplier number, name, document type and
                    ' document number, so each supplier appears once. The LEFT JOINs keep orders
                    ' whose supplier or document type has no match, with NULL in the joined
                    ' columns. Dates are sent as yyyyMMdd literals, which SQL Server reads the
                    ' same way under any language setting.
                    Dim SQL As String = "SELECT ORDENES_PAGO.NUMERO_PROVEEDOR AS NUMERO, TABLA_PROVEEDORES.NOMBRE, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_PROVEEDORES.NUMERO_DOCUMENTO " &
                                        "FROM (ORDENES_PAGO LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = ORDENES_PAGO.NUMERO_PROVEEDOR) " &
                                        "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = ORDENES_PAGO.TIPO_DOCUMENTO " &
                                        "WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.FECHA >= '" & Format(CDate(txtFecha_desde.Text), "yyyyMMdd") & "' AND ORDENES_PAGO.FECHA <= '" & Format(CDate(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & FiltroSelect & " " &
                                        "GROUP BY ORDENES_PAGO.NUMERO_PROVEEDOR, TABLA_PROVEEDORES.NOMBRE, TIPOS_DOCUMENTO.DESCRIPCION, TABLA_PROVEEDORES.NUMERO_DOCUMENTO " &
                                        "ORDER BY TABLA_PROVEEDORES.NOMBRE"

                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        da.Fill(dtProveedores)
                    End Using
                End Using

                ' Clearing first stops entries from piling up on repeated reloads. Every rebuilt
                ' item starts checked, so earlier unchecks are lost on each reload.
                lvProveedores.Items.Clear()
                Dim lviCliente As ListViewItem

                For Each proveedoRow As DataSetListados_movimientos_compras_ordenes_pago_por_proveedor.PROVEEDORESRow In dtProveedores.Rows
                    ' Rows whose NUMERO is empty are merged into one "OTROS NO REGISTRADOS" entry
                    ' with an empty number column. mostroOTROS keeps it to a single entry. Later
                    ' queries turn that empty number into NUMERO_PROVEEDOR IS NULL.
                    If proveedoRow.NUMERO <> "" Then
                        ' The empty main text keeps column 0 for the checkbox. The supplier fields
                        ' land at SubItems 1 to 4, which the other methods read by those indexes.
                        lviCliente = lvProveedores.Items.Add("")
                        lviCliente.SubItems.Add(proveedoRow.NUMERO)
                        lviCliente.SubItems.Add(proveedoRow.NOMBRE)
                        lviCliente.SubItems.Add(proveedoRow.DESCRIPCION_TIPO_DOCUMENTO)
                        lviCliente.SubItems.Add(proveedoRow.NUMERO_DOCUMENTO)
                        lviCliente.Checked = True
                    Else
                        If Not mostroOTROS Then
                            lviCliente = lvProveedores.Items.Add("")
                            lviCliente.SubItems.Add("")
                            lviCliente.SubItems.Add("OTROS NO REGISTRADOS")
                            lviCliente.SubItems.Add("")
                            lviCliente.SubItems.Add("")
                            lviCliente.Checked = True

                            mostroOTROS = True
                        End If
                    End If
                Next
        End Select


    End Sub

    ''' <summary>
    ''' Loads every order in the range that passes the filter into the typed REGISTROS_ORDENES_PAGO
    ''' table, sorted by date and then by record. It then binds that table to the ungrouped report
    ''' and shows it modally.
    ''' </summary>
    Private Sub ImprimirSinAgrupar()

        Dim dsDatos As New DataSetListados_movimientos_compras_ordenes_pago_registros

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Dim SQL As String = "SELECT ORDENES_PAGO.REGISTRO_CUIT, ORDENES_PAGO.REGISTRO, ORDENES_PAGO.TIPO_DOCUMENTO, ORDENES_PAGO.NUMERO_DOCUMENTO, ORDENES_PAGO.NOMBRE " &
                                "FROM ORDENES_PAGO " &
                                "WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & FiltroSelect & " " &
                                "ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.REGISTRO"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                da.Fill(dsDatos.REGISTROS_ORDENES_PAGO)
            End Using
        End Using

        Dim crReporte As New crListados_movimientos_compras_ordenes_pago_no_agrupado

        ' Points the report's first connection at the configured server, database and credentials
        ' from mDB. It then feeds the report table the rows just loaded, so the report prints what
        ' this form queried.
        crReporte.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        crReporte.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        crReporte.Database.Tables("REGISTROS_ORDENES_PAGO").SetDataSource(dsDatos.REGISTROS_ORDENES_PAGO)
        crReporte.VerifyDatabase()

        ' These parameter names must match the ones defined in the report.
        crReporte.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        crReporte.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        crReporte.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        crReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The viewer is disposed after it closes, so the next print gets a new instance.
        With frmReportesViewer
            .crv.ReportSource = crReporte
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Runs one query per checked supplier, and every Fill adds its rows to the same table. The
    ''' detailed and summary reports both read that combined table. Rows arrive in the order the
    ''' suppliers are checked, and within each supplier by date and record.
    ''' </summary>
    Private Sub ImprimirPorCliente()
        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los grupos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' The wait cursor covers the queries and the report setup, and is put back after the
        ' viewer closes.
        Me.Cursor = Cursors.WaitCursor

        Dim crReporteDetallado As New crListados_movimientos_compras_ordenes_pago_por_proveedor_detallado
        Dim crReporteResumido As New crListados_movimientos_compras_ordenes_pago_por_proveedor_resumido
        Dim dsDatos As New DataSetListados_movimientos_compras_ordenes_pago_registros

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Dim SQL As String

            For Each lviProveedor As ListViewItem In lvProveedores.CheckedItems
                ' An empty number column marks the "OTROS NO REGISTRADOS" entry. That entry
                ' selects orders with no supplier number (IS NULL) instead of comparing against a
                ' number.
                If lviProveedor.SubItems(1).Text <> "" Then
                    SQL = "SELECT ORDENES_PAGO.REGISTRO_CUIT, ORDENES_PAGO.REGISTRO " &
                                    "FROM ORDENES_PAGO " &
                                    "WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND ORDENES_PAGO.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND ORDENES_PAGO.NUMERO_PROVEEDOR = " & lviProveedor.SubItems(1).Text & " AND " & FiltroSelect & " " &
                                    "ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.REGISTRO"
                Else
                    SQL = "SELECT ORDENES_PAGO.REGISTRO_CUIT, ORDENES_PAGO.REGISTRO " &
                                    "FROM ORDENES_PAGO " &
                                    "WHERE ORDENES_PAGO.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND ORDENES_PAGO.FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND ORDENES_PAGO.NUMERO_PROVEEDOR IS NULL AND " & FiltroSelect & " " &
                                    "ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO.REGISTRO"
                End If

                Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                    da.Fill(dsDatos.REGISTROS_ORDENES_PAGO)
                End Using
            Next
        End Using

        ' Both reports get the same connection, table and parameters, so the detailed and summary
        ' views show the same rows.
        crReporteDetallado.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        crReporteDetallado.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        crReporteDetallado.Database.Tables("REGISTROS_ORDENES_PAGO").SetDataSource(dsDatos.REGISTROS_ORDENES_PAGO)
        crReporteDetallado.VerifyDatabase()

        crReporteDetallado.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        crReporteDetallado.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        crReporteDetallado.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        crReporteDetallado.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        crReporteResumido.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        crReporteResumido.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        crReporteResumido.Database.Tables("REGISTROS_ORDENES_PAGO").SetDataSource(dsDatos.REGISTROS_ORDENES_PAGO)
        crReporteResumido.VerifyDatabase()

        crReporteResumido.SetParameterValue("FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
        crReporteResumido.SetParameterValue("FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
        crReporteResumido.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
        crReporteResumido.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The viewer shows the detailed report in crv1 and the summary in crv2.
        With frmReportesViewerConResumen
            .crv1.ReportSource = crReporteDetallado
            .crv2.ReportSource = crReporteResumido
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the supplier list only when both dates parse, so typing a partial date does nothing.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Date.TryParse(txtFecha_desde.Text, fecha_desde) AndAlso Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            CargaLV()
        End If
    End Sub

    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Date.TryParse(txtFecha_desde.Text, fecha_desde) AndAlso Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            CargaLV()
        End If
    End Sub

    ''' <summary>
    ''' Checks every supplier entry; only the second tab has a list to act on.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 1
                For Each lvi As ListViewItem In lvProveedores.Items
                    lvi.Checked = True
                Next
        End Select
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        Select Case tc.SelectedIndex
            Case 1
                For Each lvi As ListViewItem In lvProveedores.Items
                    lvi.Checked = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Validates the dates with IsDate, then exports the listing for the selected tab.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        If Not IsDate(txtFecha_desde.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not IsDate(txtFecha_hasta.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Select Case tc.SelectedIndex
            Case 0
                Excel_no_agrupado()
            Case 1
                Excel_por_proveedor()
        End Select
    End Sub

    ''' <summary>
    ''' Builds one worksheet per checked supplier, each with a header block, a row of column
    ''' headings, the supplier's orders and a totals row. It then saves the workbook to the chosen
    ''' path and opens it.
    ''' </summary>
    Private Sub Excel_por_proveedor()

        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los proveedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' Set to False only when SaveAs fails. If an error is thrown earlier, the Finally block
        ' runs and the exception leaves the method before the file would be opened.
        Dim Grabo_archivo As Boolean = True
        Dim archivo As String = ""

        archivo = "ORDENES DE PAGO POR PROVEEDOR"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = archivo

        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        ' Any result other than Cancel goes ahead with the export.
        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim xlsApp As New Excel.Application
            Dim libro As Excel.Workbook
            Dim hoja As Excel.Worksheet

            ' A new workbook already holds however many sheets Excel is set to create. Those
            ' sheets are reused before new ones are added.
            libro = xlsApp.Workbooks.Add
            Try
            ' With alerts off, SaveAs overwrites an existing file and Close discards changes
            ' without asking the user.
            xlsApp.DisplayAlerts = False


            ' Worksheet i + 1 belongs to the i-th checked item, in the order CheckedItems returns
            ' them.
            For i As Integer = 0 To lvProveedores.CheckedItems.Count - 1
                '··· Cada proveedor, una hoja

                Dim lviCliente As ListViewItem = lvProveedores.CheckedItems.Item(i)

                ' For a workbook that starts with one sheet and three checked suppliers: i = 0
                ' reuses sheet 1, i = 1 adds a sheet after sheet 1, and i = 2 adds one after sheet
                ' 2. Extra default sheets beyond the supplier count are left as they are.
                If libro.Worksheets.Count >= i + 1 Then
                    hoja = libro.Worksheets(i + 1)
                Else
                    hoja = libro.Worksheets.Add(, libro.Worksheets(i))
                End If

                With hoja
                    ' Each sheet is named by its 1-based position, such as "1", "2" or "3".
                    .Name = (i + 1).ToString


                    ' Rows 1 to 3 hold the name, the address line and the CUIT returned for
                    ' mDB.REGISTRO_CUIT. The leading apostrophe makes Excel keep row 3 as text.
                    .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                    .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                    .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                    .Cells(5, 1) = "LISTADO DE ORDENES_PAGO (POR PROVEEDOR)"
                    .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                    .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                    ' Row 7 holds the filter title when one is set and stays empty otherwise.
                    If TituloToolStripStatusLabel.Text <> "" Then
                        .Cells(7, 1) = TituloToolStripStatusLabel.Text
                    End If

                    ' Row 8 names the supplier. For the unregistered entry it reads "PROVEEDOR:  -
                    ' OTROS NO REGISTRADOS".
                    .Cells(8, 1) = "PROVEEDOR: " & lviCliente.SubItems(1).Text & " - " & lviCliente.SubItems(2).Text

                    ' Row 9 holds the column headings and data starts at row 10. Every later
                    ' position is computed from y and the record count.
                    Dim y As Integer = 9
                    Dim x As Integer

                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        .Cells(y, x + 1) = dtEncabezadoXLSX.Rows(x)("leyenda")
                    Next

                    '··· Ponendo una linea simple arriba y abajo
                    Dim Rango As Excel.Range = .Range(.Cells(y, 1), .Cells(y, dtEncabezadoXLSX.Rows.Count))
                    ' A single line above and below the heading row.
                    Rango.VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                    With Rango

                        With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With

                        With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                            .LineStyle = Excel.XlLineStyle.xlContinuous
                            .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                        End With
                    End With

                    Dim dtRegistros As New DataTable

                    ' The adapter opens and closes the connection itself, so it is never opened
                    ' here. oORDENES_PAGO.SQL must end where a WHERE clause can follow, because
                    ' the condition is appended to it.
                    Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        Dim SQL As String

                        ' Same split as the printed report: an empty number column selects orders
                        ' whose NUMERO_PROVEEDOR IS NULL.
                        If lviCliente.SubItems(1).Text <> "" Then
                            SQL = oORDENES_PAGO.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.NUMERO_PROVEEDOR = " & lviCliente.SubItems(1).Text & " AND FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & FiltroSelect & " ORDER BY FECHA, REGISTRO"
                        Else
                            SQL = oORDENES_PAGO.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ORDENES_PAGO.NUMERO_PROVEEDOR IS NULL AND FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & FiltroSelect & " ORDER BY FECHA, REGISTRO"
                        End If

                        Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                            da.Fill(dtRegistros)
                        End Using
                    End Using

                    ' Record r goes to row y + 1 + r, so three records fill rows 10 to 12. Each
                    ' value comes from the result column named by that map row's CAMPO.
                    For r As Integer = 0 To dtRegistros.Rows.Count - 1
                        For c As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                            .Cells(y + 1 + r, c + 1) = dtRegistros.Rows(r).Item(dtEncabezadoXLSX.Rows(c)("campo").ToString)
                        Next
                    Next

                    '··· Totalizadores
                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' The total goes one row below the data, using relative R1C1 references.
                        ' With three records, row 13 gets =SUM(R[-3]C:R[-1]C), which adds rows 10
                        ' to 12. With no records the cell is set to =0 instead of a range that
                        ' would reach the heading row.
                        If dtEncabezadoXLSX.Rows(x)("totaliza") Then
                            .Range(.Cells(y + dtRegistros.Rows.Count + 1, x + 1), .Cells(y + dtRegistros.Rows.Count + 1, x + 1)).FormulaR1C1 = If(dtRegistros.Rows.Count = 0, "=0", "=SUM(R[-" & dtRegistros.Rows.Count & "]C:R[-1]C)")
                            ' Every totalled column also has a format, so the total shows like the
                            ' values above it.
                            .Range(.Cells(y + dtRegistros.Rows.Count + 1, x + 1), .Cells(y + dtRegistros.Rows.Count + 1, x + 1)).NumberFormat = dtEncabezadoXLSX.Rows(x)("formato").ToString
                        End If
                    Next

                    '··· Formatos
                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' Applies each column's number format from the first to the last data row.
                        ' Columns without a format keep Excel's default.
                        If dtEncabezadoXLSX.Rows(x)("formato").ToString <> "" Then
                            .Range(.Cells(y + 1, x + 1), .Cells(y + dtRegistros.Rows.Count, x + 1)).NumberFormat = dtEncabezadoXLSX.Rows(x)("formato").ToString
                        End If
                    Next

                    '··· Alineados
                    For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        ' Right-aligns the heading and data cells of DERECHA columns, from row y
                        ' to the last data row.
                        If dtEncabezadoXLSX.Rows(x)("alineado").ToString = "DERECHA" Then
                            .Range(.Cells(y, x + 1), .Cells(y + dtRegistros.Rows.Count, x + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        End If
                    Next

                    ' A line under the last data row, or under the heading row when there is no
                    ' data, sets the totals apart.
                    With .Range(.Cells(y + dtRegistros.Rows.Count, 1), .Cells(y + dtRegistros.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With


                    ' Autofits every sheet column over the heading, data and totals rows. This
                    ' runs after all values and formats are written, so the widths match the shown
                    ' text.
                    .Range(.Cells(y, 1), .Cells(y + dtRegistros.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
                End With
            Next

            Me.Cursor = Cursors.Default

            ' A failed save is reported and clears Grabo_archivo, so the file is not opened.
            Try
                libro.SaveAs(archivo)
                Grabo_archivo = True
            Catch ex As Exception
                Grabo_archivo = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try

            Finally
            ' Closes the workbook and quits Excel whether or not building the sheets succeeded, so
            ' no Excel process is left running from this export.
            Me.Cursor = Cursors.Default
            libro.Close()
            xlsApp.Quit()
            xlsApp = Nothing
            End Try

            If Grabo_archivo Then
                ' Opens the saved file with the program Windows associates with .xlsx.
                Process.Start(archivo)
            End If

            ' The title is cleared after each export, so later output carries none until a filter
            ' sets it again.
            TituloToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same layout as the per-supplier export, but everything goes on the workbook's first sheet. A
    ''' single query covers all orders in range that pass the filter, with no supplier condition.
    ''' </summary>
    Private Sub Excel_no_agrupado()
        Dim Grabo_archivo As Boolean = True
        Dim archivo As String = ""

        archivo = "ORDENES DE PAGO NO AGRUPADO"

        SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
        SaveDlg.DefaultExt = "XLSX"
        SaveDlg.FileName = archivo

        SaveDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        If SaveDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            archivo = SaveDlg.FileName
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            Me.Cursor = Cursors.WaitCursor

            Dim xlsApp As New Excel.Application
            Dim libro As Excel.Workbook
            Dim hoja As Excel.Worksheet

            libro = xlsApp.Workbooks.Add
            Try
            xlsApp.DisplayAlerts = False
            ' Only the first sheet is used; any other default sheets stay empty.
            hoja = libro.Sheets(1)

            With hoja
                .Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
                .Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(mDB.REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(mDB.REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT))
                .Cells(3, 1) = "'CUIT: " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)

                .Cells(5, 1) = "LISTADO DE ORDENES DE PAGO"
                .Range(.Cells(5, 1), .Cells(5, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                .Cells(6, 1) = "DESDE: " & txtFecha_desde.Text & " - HASTA: " & txtFecha_hasta.Text
                .Range(.Cells(6, 1), .Cells(6, 1)).Font.Underline = Excel.XlUnderlineStyle.xlUnderlineStyleSingle

                If TituloToolStripStatusLabel.Text <> "" Then
                    .Cells(7, 1) = TituloToolStripStatusLabel.Text
                End If

                Dim y As Integer = 9
                Dim x As Integer

                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    .Cells(y, x + 1) = dtEncabezadoXLSX.Rows(x)("leyenda")
                Next

                '··· Ponendo una linea simple arriba y abajo
                Dim Rango As Excel.Range = .Range(.Cells(y, 1), .Cells(y, dtEncabezadoXLSX.Rows.Count))
                Rango.VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                With Rango

                    With .Borders(Excel.XlBordersIndex.xlEdgeTop)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With

                    With .Borders(Excel.XlBordersIndex.xlEdgeBottom)
                        .LineStyle = Excel.XlLineStyle.xlContinuous
                        .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                    End With
                End With

                Dim dtRegistros As New DataTable

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    Dim SQL As String


                    ' Shared filter and date range, ordered by date and record. The rows are
                    ' placed by the same CAMPO lookup as in the per-supplier export.
                    SQL = oORDENES_PAGO.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND FECHA >= '" & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' AND FECHA <= '" & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' AND " & FiltroSelect & " ORDER BY FECHA, REGISTRO"


                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        da.Fill(dtRegistros)
                    End Using
                End Using

                For r As Integer = 0 To dtRegistros.Rows.Count - 1
                    For c As Integer = 0 To dtEncabezadoXLSX.Rows.Count - 1
                        .Cells(y + 1 + r, c + 1) = dtRegistros.Rows(r).Item(dtEncabezadoXLSX.Rows(c)("campo").ToString)
                    Next
                Next

                '··· Totalizadores
                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(x)("totaliza") Then
                        ' With n records the total row is y + n + 1 and the SUM spans n rows
                        ' upward. When n is 0 the cell gets =0.
                        .Range(.Cells(y + dtRegistros.Rows.Count + 1, x + 1), .Cells(y + dtRegistros.Rows.Count + 1, x + 1)).FormulaR1C1 = If(dtRegistros.Rows.Count = 0, "=0", "=SUM(R[-" & dtRegistros.Rows.Count & "]C:R[-1]C)")
                        .Range(.Cells(y + dtRegistros.Rows.Count + 1, x + 1), .Cells(y + dtRegistros.Rows.Count + 1, x + 1)).NumberFormat = dtEncabezadoXLSX.Rows(x)("formato").ToString
                    End If
                Next

                '··· Formatos
                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(x)("formato").ToString <> "" Then
                        .Range(.Cells(y + 1, x + 1), .Cells(y + dtRegistros.Rows.Count, x + 1)).NumberFormat = dtEncabezadoXLSX.Rows(x)("formato").ToString
                    End If
                Next

                '··· Alineados
                For x = 0 To dtEncabezadoXLSX.Rows.Count - 1
                    If dtEncabezadoXLSX.Rows(x)("alineado").ToString = "DERECHA" Then
                        .Range(.Cells(y, x + 1), .Cells(y + dtRegistros.Rows.Count, x + 1)).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    End If
                Next

                With .Range(.Cells(y + dtRegistros.Rows.Count, 1), .Cells(y + dtRegistros.Rows.Count, dtEncabezadoXLSX.Rows.Count)).Borders(Excel.XlBordersIndex.xlEdgeBottom)
                    .LineStyle = Excel.XlLineStyle.xlContinuous
                    .ColorIndex = Excel.XlColorIndex.xlColorIndexAutomatic
                End With


                ' Autofits over the heading, data and totals rows once all writing is done.
                .Range(.Cells(y, 1), .Cells(y + dtRegistros.Rows.Count + 1, .Columns.Count)).Columns.AutoFit()
            End With

            Me.Cursor = Cursors.Default

            Try
                libro.SaveAs(archivo)
                Grabo_archivo = True
            Catch ex As Exception
                Grabo_archivo = False
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try

            Finally
            Me.Cursor = Cursors.Default
            libro.Close()
            xlsApp.Quit()
            xlsApp = Nothing
            End Try

            If Grabo_archivo Then
                Process.Start(archivo)
            End If

            TituloToolStripStatusLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reloads the supplier list when the tab changes; this has effect only on the second tab.
    ''' </summary>
    Private Sub tc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tc.SelectedIndexChanged
        CargaLV()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Wired to the parametrized search menu item. When the search is accepted, its dates and WHERE
    ''' condition replace this form's own, and the supplier list is rebuilt.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        Dim f As frmBuscar_orden_pago = My.Forms.frmBuscar_orden_pago

        f.ShowDialog()
        If Not f.cancelado Then
            ' A date is copied only when the search form's box holds something other than the
            ' blank pattern "  /  /". A left-blank date keeps the current value.
            If f.txtFecha_desde.Text <> "  /  /" Then
                txtFecha_desde.Text = f.txtFecha_desde.Text
            End If
            If f.txtFecha_hasta.Text <> "  /  /" Then
                txtFecha_hasta.Text = f.txtFecha_hasta.Text
            End If
            ' The new condition replaces the old one, so filters do not stack. It is set before
            ' CargaLV so the reload uses it.
            FiltroSelect = f.SQL_WHERE
            CargaLV()

            ' A real filter asks the user for a title, and cancelling that prompt clears it. Going
            ' back to the no-filter constant also clears the title.
            If f.SQL_WHERE <> mCONSTANTES.CONST_FILTRO_NULO Then
                With frmTituloFiltro
                    .ShowDialog()
                    If Not .cancelado Then
                        TituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                    Else
                        TituloToolStripStatusLabel.Text = ""
                    End If
                    .Dispose()
                End With
            Else
                TituloToolStripStatusLabel.Text = ""
            End If
        End If

        ' Disposing the default instance makes the next search open a fresh form.
        f.Dispose()
        f = Nothing
    End Sub

    ''' <summary>
    ''' Sets both dates to today and reloads the supplier list.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        txtFecha_desde.Text = Format(Date.Today, "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(Date.Today, "dd/MM/yyyy")

        CargaLV()
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        ' DayOfWeek counts Sunday as 0, so the range runs from Sunday to Saturday. DateSerial
        ' carries out-of-range days into the next or previous month. On a Tuesday the 1st, Day − 2
        ' = −1, which resolves to two days before the 1st.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "dd/MM/yyyy")

        CargaLV()
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "dd/MM/yyyy")
        ' Day 0 of the next month is the last day of the current month. For month 12,
        ' DateSerial(year, 13, 0) gives the last day of December.
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "dd/MM/yyyy")

        CargaLV()
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        ' Sets the range to the whole current calendar year and reloads the supplier list.
        txtFecha_desde.Text = Format(DateSerial(Date.Today.Year, 1, 1), "dd/MM/yyyy")
        txtFecha_hasta.Text = Format(DateSerial(Date.Today.Year, 12, 31), "dd/MM/yyyy")

        CargaLV()
    End Sub


    ''' <summary>
    ''' Closes the form, the same as the toolbar exit button.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dtpHasta_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpHasta.ValueChanged

    End Sub
End Class
