' Lets the user pick a raw-material code and a date range, then lists the purchase invoices that
' are linked to matching scale tickets. The checked invoices go either to an on-screen form or to
' two Crystal reports. SQL_TIQUES_BASCULA builds the core ticket-to-invoice query from the form
' fields and from the shared filter SQL_PARAMETROS_BUSCAR. PoblarListView wraps that query in a
' GROUP BY so each invoice appears once. ValidaParametros must pass before the query is built,
' because the query parses the date boxes directly. The invoice record numbers of the checked
' rows, read from the list's second column, become the TABLA_REGISTROS rows that every output
' receives.
Imports System.Data.SqlClient

Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix


Public Class frmListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero

    ''' <summary>
    ''' Extra WHERE condition that SQL_TIQUES_BASCULA appends after a final AND. The value "1 = 1"
    ''' is always true, so there is no extra filtering until the search dialog replaces it. Once
    ''' replaced, the new condition stays in force for every later refresh and output of this form.
    ''' </summary>
    Private SQL_PARAMETROS_BUSCAR As String = "1 = 1"

    Private nombre_modulo As String = "LISTADOS > YERBA MATE > LISTADO DE TIQUES DE BASCULA - POR LIQUIDACION DE COMPRA - POR CUADRILLERO"

    Private REGISTRO_LIQUIDACION_COMPRA As Integer

    ''' <summary>
    ''' Escape reuses the exit button's handler, so both ways of leaving go through the same Close
    ''' call.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' With the MDI interface the window is placed at the top-left and can be maximized. Otherwise
    ''' it gets a fixed size and opens 110 pixels below the main menu's top edge, aligned with its
    ''' left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_materia_prima_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub CLEAR_LISTVIEWS()
        Me.lvLiquidaciones.Items.Clear()
    End Sub

    ''' <summary>
    ''' Screen output runs only after a permission check, a message-showing validation and a check
    ''' that at least one invoice is ticked. The target form receives the material code, the full
    ''' ungrouped ticket SQL and a dataset of the ticked invoice records. It is shown modally and
    ''' disposed afterwards.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        If oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA - POR LIQUIDACION DE COMPRA - POR CUADRILLERO") Then
            If ValidaParametros() = True Then
                If Me.lvLiquidaciones.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione al menos un grupo.", "LISTADOS > TIQUES DE BASCUAL - POR LIQUIDACION DE COMPRA - POR CUADRILLERO > POR PANTALLA", "", Nothing)
                    Exit Sub
                End If
                With frmListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_pantalla
                    .PARAMETRO_CODIGO_MATERIA_PRIMA = Me.txtCodigo_materia_prima.Text
                    .SQL_TIQUES_BASCULA = SQL_TIQUES_BASCULA()

                    Dim ds As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero
                    ds = New DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero

                    ' SubItems(1) holds REGISTRO_COMPRAS_FACTURAS exactly as PoblarListView wrote
                    ' it, because column 0 is the empty checkbox text. Changing the column layout
                    ' there would break this parse.
                    For Each lvi As ListViewItem In lvLiquidaciones.CheckedItems
                        Dim R As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero.TABLA_REGISTROSRow
                        R = ds.TABLA_REGISTROS.NewTABLA_REGISTROSRow
                        R.REGISTRO = Integer.Parse(lvi.SubItems(1).Text)
                        ds.TABLA_REGISTROS.AddTABLA_REGISTROSRow(R)
                    Next

                    .ds = ds
                    .ShowDialog()
                    .Dispose()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The search dialog gets this form's date range and cannot edit it, so its result fits within
    ''' the same range. Only when the dialog is not cancelled does its SQL_WHERE become the extra
    ''' filter and the list reload. A cancelled search leaves both the filter and the list
    ''' unchanged.
    ''' </summary>
    Private Sub BuscarToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
        With frmBuscar_compras_factura1
            .txtFecha_contable_desde.Text = Me.txtFecha_desde.Text
            .txtFecha_contable_hasta.Text = Me.txtFecha_hasta.Text
            .txtFecha_contable_desde.Enabled = False
            .txtFecha_contable_hasta.Enabled = False
            .ShowDialog()
            If .CANCELADO = False Then
                SQL_PARAMETROS_BUSCAR = .SQL_WHERE
                PoblarListView()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validation here shows messages to the user. PoblarListView then validates again silently
    ''' before querying.
    ''' </summary>
    Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click
        If ValidaParametros() = True Then
            PoblarListView()
        End If
    End Sub

    Private Sub PoblarListView()
        ' Validation is silent here because this method is also reached from the search dialog. If
        ' the input is invalid, nothing is queried and the list keeps its previous rows.
        If ValidaParametros(True) = True Then
            Dim dt As New DataTable
            ' Several tickets can belong to one invoice, so the ticket rows are grouped by every
            ' invoice column to give one row per invoice. The rows are sorted by invoice date,
            ' then NUMERO1, letter and NUMERO2.
            Dim sSQL As String = "SELECT REGISTRO_COMPRAS_FACTURAS, " & _
                            "FECHA_COMPRAS_FACTURAS, " & _
                            "NUMERO1_COMPRAS_FACTURAS, " & _
                            "NUMERO2_COMPRAS_FACTURAS, " & _
                            "LETRA_COMPRAS_FACTURAS, " & _
                            "NUMERO_PROVEEDOR, " & _
                            "NOMBRE_PROVEEDOR, " & _
                            "DESCRIPCION_COMPRAS_FACTURAS " & _
                        "FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                        "GROUP BY REGISTRO_COMPRAS_FACTURAS, " & _
                            "FECHA_COMPRAS_FACTURAS, " & _
                            "NUMERO1_COMPRAS_FACTURAS, " & _
                            "NUMERO2_COMPRAS_FACTURAS, " & _
                            "LETRA_COMPRAS_FACTURAS, " & _
                            "NUMERO_PROVEEDOR, " & _
                            "NOMBRE_PROVEEDOR, " & _
                            "DESCRIPCION_COMPRAS_FACTURAS " & _
                        "ORDER BY FECHA_COMPRAS_FACTURAS, " & _
                            "NUMERO1_COMPRAS_FACTURAS, " & _
                            "LETRA_COMPRAS_FACTURAS, " & _
                            "NUMERO2_COMPRAS_FACTURAS"
            ' The adapter opens and closes the connection itself during Fill. If the query fails,
            ' the exception leaves the method before the list is cleared.
            Using da As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.Fill(dt)
            End Using
            lvLiquidaciones.Items.Clear()

            For Each dr As DataRow In dt.Rows
                Dim lvI As ListViewItem = lvLiquidaciones.Items.Add("")
                lvI.SubItems.Add(dr("REGISTRO_COMPRAS_FACTURAS").ToString)
                lvI.SubItems.Add(Format(dr("FECHA_COMPRAS_FACTURAS"), "dd/MM/yyyy"))
                ' The invoice number is shown as NUMERO1 padded to 5 digits, a dash, NUMERO2
                ' padded to 8 digits, a space and the letter. For example, 3, 1234 and "A" become
                ' "00003-00001234 A".
                lvI.SubItems.Add(Format(dr("NUMERO1_COMPRAS_FACTURAS"), "00000") & "-" & Format(dr("NUMERO2_COMPRAS_FACTURAS"), "00000000") & " " & dr("LETRA_COMPRAS_FACTURAS").ToString)
                lvI.SubItems.Add(dr("NUMERO_PROVEEDOR").ToString & " - " & dr("NOMBRE_PROVEEDOR").ToString)
                lvI.SubItems.Add(dr("DESCRIPCION_COMPRAS_FACTURAS").ToString)
                ' Every loaded invoice starts ticked, so by default all of them go to the output
                ' unless the user unticks some.
                lvI.Checked = True

            Next
        End If
    End Sub

    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    ''' <summary>
    ''' Closing the date picker writes its value into the text box as dd/MM/yyyy. ValidaParametros
    ''' and SQL_TIQUES_BASCULA later parse that text.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' The picker returns "" when nothing is chosen, and then the form is left unchanged. After a
    ''' choice, the code gets focus and a TAB is sent so focus moves on, which fires LostFocus and
    ''' reloads the description.
    ''' </summary>
    Private Sub cmdBuscarMateriaPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarMateriaPrima.Click
        Dim Codigo_materia_prima As String
        Codigo_materia_prima = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)
        If Codigo_materia_prima <> "" Then
            Me.txtCodigo_materia_prima.Text = Codigo_materia_prima
            Me.txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(Codigo_materia_prima, Nothing)
            Me.txtCodigo_materia_prima.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_materia_prima_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.GotFocus
        txtCodigo_materia_prima.SelectAll()
    End Sub

    Private Sub txtCodigo_materia_prima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO_ENTERO)
    End Sub

    ''' <summary>
    ''' An unknown code blanks the description, so the description box never shows text for a
    ''' different code.
    ''' </summary>
    Private Sub txtCodigo_materia_prima_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.LostFocus
        If Not oTABLA_ITEMS_VENTA.EXISTE(Me.txtCodigo_materia_prima.Text) Then
            Me.txtDescripcion.Text = ""
            Exit Sub
        End If
        Me.txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo_materia_prima.Text, Nothing)
    End Sub

    ''' <summary>
    ''' Printer output uses the same permission, validation and ticked-row checks as the screen
    ''' output. Both reports are built before the viewer opens and fill its two panes: detailed in
    ''' crv1, summary in crv2.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        If oSeguridad.IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA - POR LIQUIDACION DE COMPRA - POR CUADRILLERO") Then
            If ValidaParametros() = True Then
                If Me.lvLiquidaciones.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("No se han indicado las liquidaciones.", "LISTADOS > TIQUES DE BASCUAL - POR LIQUIDACION DE COMPRA - POR CUADRILLERO > POR PANTALLA", "", Nothing)
                    Exit Sub
                End If
                frmReportesViewerConResumen.crv1.ReportSource = CrearReporteDetallado()
                frmReportesViewerConResumen.crv2.ReportSource = CrearReporteResumido()
                frmReportesViewerConResumen.Text = Me.Text
                frmReportesViewerConResumen.ShowDialog()
                frmReportesViewerConResumen.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the detailed report from a fresh dataset of the ticked invoice records, loaded into
    ''' the report's TABLA_REGISTROS table. The report's first connection is pointed at the current
    ''' server and database with the logon values from mDB. VerifyDatabase runs after the connection
    ''' and data source are set, and before the parameters are filled.
    ''' </summary>
    Private Function CrearReporteDetallado() As cListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_detallado

        Dim ds As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero
        ds = New DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero

        For Each lvi As ListViewItem In lvLiquidaciones.CheckedItems
            Dim R As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero.TABLA_REGISTROSRow
            R = ds.TABLA_REGISTROS.NewTABLA_REGISTROSRow
            R.REGISTRO = Integer.Parse(lvi.SubItems(1).Text)
            ds.TABLA_REGISTROS.AddTABLA_REGISTROSRow(R)
        Next

        Dim cr As New cListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_detallado

        cr.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        cr.Database.Tables("TABLA_REGISTROS").SetDataSource(ds.TABLA_REGISTROS)

        cr.VerifyDatabase()

        cr.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' Date.Parse throws on bad text. This relies on the caller having run ValidaParametros
        ' first.
        cr.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        cr.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        cr.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)

        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return cr

    End Function

    ''' <summary>
    ''' Same steps and parameters as CrearReporteDetallado, with only the report class differing.
    ''' Changes to the parameters must be made in both methods.
    ''' </summary>
    Private Function CrearReporteResumido() As cListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_resumido

        Dim ds As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero
        ds = New DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero

        For Each lvi As ListViewItem In lvLiquidaciones.CheckedItems
            Dim R As DataSetListados_movimientos_tiques_por_liquidacion_y_cuadrillero.TABLA_REGISTROSRow
            R = ds.TABLA_REGISTROS.NewTABLA_REGISTROSRow
            R.REGISTRO = Integer.Parse(lvi.SubItems(1).Text)
            ds.TABLA_REGISTROS.AddTABLA_REGISTROSRow(R)
        Next

        Dim cr As New cListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero_resumido

        cr.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        cr.Database.Tables("TABLA_REGISTROS").SetDataSource(ds.TABLA_REGISTROS)

        cr.VerifyDatabase()

        cr.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        cr.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        cr.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        cr.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("CODIGO_MATERIA_PRIMA", txtCodigo_materia_prima.Text)
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return cr

    End Function

    ''' <summary>
    ''' Stops at the first failure, checking in order: code not empty, code exists, start date
    ''' parses, end date parses. With desactivar_messagebox set, it only returns False without
    ''' messages. The start date is not compared with the end date, so a reversed range passes and
    ''' the query simply returns no rows.
    ''' </summary>
    Private Function ValidaParametros(Optional ByVal desactivar_messagebox As Boolean = False) As Boolean
        If txtCodigo_materia_prima.Text = "" Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Código de materia prima inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) = False Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Código de materia inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If
        Dim fecha_desde As DateTime
        If DateTime.TryParse(Me.txtFecha_desde.Text, fecha_desde) = False Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If
        Dim fecha_hasta As DateTime
        If DateTime.TryParse(Me.txtFecha_hasta.Text, fecha_hasta) = False Then
            If desactivar_messagebox = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Uses the oTIQUES_BASCULA.SQL text as a subquery. Tickets are joined to the link table on
    ''' CUIT and ticket record, and the link table to the invoices on CUIT and invoice record. Rows
    ''' are kept only for the current CUIT, for tickets that are not cancelled, are of the
    ''' cuadrillero-group type, carry the chosen material and have the AL_CIERRE price type, and for
    ''' invoices that are not cancelled. The date range filters the invoice date, not the ticket
    ''' date. Quotes in the material code are doubled before the code is placed in the literal.
    ''' </summary>
    Private Function SQL_TIQUES_BASCULA() As String

        Dim sSQL As String = "SELECT TIQUES_BASCULA.*, " & _
                        "COMPRAS_FACTURAS.REGISTRO AS REGISTRO_COMPRAS_FACTURAS, " & _
                        "COMPRAS_FACTURAS.FECHA AS FECHA_COMPRAS_FACTURAS, " & _
                        "COMPRAS_FACTURAS.NUMERO1 AS NUMERO1_COMPRAS_FACTURAS, " & _
                        "COMPRAS_FACTURAS.NUMERO2 AS NUMERO2_COMPRAS_FACTURAS, " & _
                        "COMPRAS_FACTURAS.LETRA AS LETRA_COMPRAS_FACTURAS, " & _
                        "COMPRAS_FACTURAS.DESCRIPCION AS DESCRIPCION_COMPRAS_FACTURAS, " & _
                        "COMPRAS_FACTURAS.NUMERO_DOCUMENTO AS NUMERO_DOCUMENTO_PROVEEDOR " & _
                    "FROM (" & oTIQUES_BASCULA.SQL & ") AS TIQUES_BASCULA " & _
                        "INNER JOIN COMPRAS_FACTURAS_TIQUES_BASCULA " & _
                            "ON COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT " & _
                                "AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO " & _
                        "INNER JOIN COMPRAS_FACTURAS " & _
                            "ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT " & _
                            "AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO " & _
                    "WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 AND TIQUES_BASCULA.TIPO_COSECHADOR = " & eTipoCompraTiqueBascula.COMPRA_GRUPO_CUADRILLERO & " AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = '" & Replace(txtCodigo_materia_prima.Text, "'", "''") & "' AND TIQUES_BASCULA.TIPO_PRECIO = " & eTipoPrecioTiqueBascula.AL_CIERRE & " AND COMPRAS_FACTURAS.ANULADO = 0 " & _
                    "AND COMPRAS_FACTURAS.FECHA >= ' " & Format(Date.Parse(txtFecha_desde.Text), "yyyyMMdd") & "' " & _
                    "AND COMPRAS_FACTURAS.FECHA <= ' " & Format(Date.Parse(txtFecha_hasta.Text), "yyyyMMdd") & "' " & _
                    "AND " & SQL_PARAMETROS_BUSCAR
        Return sSQL
    End Function

    ''' <summary>
    ''' Both select-all buttons change only the check state and never reload the list.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarTodoToolStripButton.Click
        For Each lvi As ListViewItem In lvLiquidaciones.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeseleccionarTodoToolStripButton.Click
        For Each lvi As ListViewItem In lvLiquidaciones.Items
            lvi.Checked = False
        Next
    End Sub
End Class
