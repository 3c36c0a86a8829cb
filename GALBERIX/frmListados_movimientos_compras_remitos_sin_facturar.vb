' Builds a report of purchase receptions marked as not invoiced that still have lines whose
' accepted quantity differs from the invoiced quantity, within a date range. When focus leaves a
' date box and both dates parse, the supplier list is reloaded from the database with every
' matching supplier checked. The screen button hands the dates, checked suppliers and item filter
' to a detail form. The printer button runs its own queries and feeds the results, plus the
' checked suppliers, to a detailed and a summary report shown in one viewer. The same item filter
' is spliced into every query, so the supplier list, item table and reception set share one item
' restriction.
Imports Fenix_Datos_GT.mCONSTANTES
Imports System
Imports System.Windows.Forms
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Public Class frmListados_movimientos_compras_remitos_sin_facturar
    ''' <summary>
    ''' SQL condition on TABLA_ITEMS_VENTA that is appended after " AND " in each query here and
    ''' passed to the detail form, so it must hold a complete boolean expression. When printing, a
    ''' value other than CONST_FILTRO_NULO is what triggers the request for a subtitle.
    ''' </summary>
    Private filtroSQL_tabla_items_venta As String = CONST_FILTRO_NULO

    ''' <summary>
    ''' In MDI mode the window is pinned to the top-left corner and maximized if configured.
    ''' Standalone mode uses a fixed size and places the window 110 pixels below the top of the menu
    ''' form, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_mayorizado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            'MODO STANDALONE
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Only validates input and passes parameters; the detail form does its own loading. Both dates
    ''' must parse and at least one supplier must be checked, otherwise focus returns to the bad
    ''' field and nothing opens.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim dFechaDesde As Date
        If Not Date.TryParse(txtFecha_desde.Text, dFechaDesde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        Dim dFechaHasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, dFechaHasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The detail form is the My.Forms default instance, so disposing it after ShowDialog makes
        ' the next access build a fresh form with no leftover parameters.
        With My.Forms.frmListados_movimientos_compras_remitos_sin_facturar_detallado_pantalla
            Dim dtREGISTROS_TABLA_PROVEEDORES As New DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_TABLA_PROVEEDORESDataTable
            For Each lviaux As ListViewItem In lvProveedores.CheckedItems
                Dim dra As DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_TABLA_PROVEEDORESRow = dtREGISTROS_TABLA_PROVEEDORES.NewREGISTROS_TABLA_PROVEEDORESRow
                ' Column 1 holds the supplier number and column 2 the name, matching the layout
                ' CargarLv_proveedores builds with an empty first column; Long.Parse depends on
                ' that number text.
                dra.NUMERO = Long.Parse(lviaux.SubItems(1).Text)
                dra.NOMBRE = lviaux.SubItems(2).Text
                dtREGISTROS_TABLA_PROVEEDORES.Rows.Add(dra)
            Next
            .parametro_fecha_desde = dFechaDesde
            .parametro_fecha_hasta = dFechaHasta
            .parametro_dtREGISTROS_TABLA_PROVEEDORES = dtREGISTROS_TABLA_PROVEEDORES
            .parametro_filtroSQL = filtroSQL_tabla_items_venta
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim dFechaDesde As Date
        If Not Date.TryParse(txtFecha_desde.Text, dFechaDesde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        Dim dFechaHasta As Date
        If Not Date.TryParse(txtFecha_hasta.Text, dFechaHasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        If lvProveedores.CheckedItems.Count = 0 Then
            MessageBox.Show("Seleccione los clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A subtitle is requested only when an item filter is active and no subtitle exists yet.
        ' Cancelling that dialog aborts the print. Once set, the label keeps the subtitle for
        ' later prints from this form.
        If filtroSQL_tabla_items_venta <> CONST_FILTRO_NULO And SubtituloToolStripStatusLabel.Text = "" Then
            Dim bCancelarImpresion As Boolean
            With My.Forms.frmTituloFiltro
                .ShowDialog()
                If Not .cancelado Then
                    SubtituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                    bCancelarImpresion = False
                Else
                    bCancelarImpresion = True
                End If
                .Dispose()
            End With
            If bCancelarImpresion Then Exit Sub
        End If

        Dim dtREGISTROS_TABLA_PROVEEDORES As New DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_TABLA_PROVEEDORESDataTable
        For Each lviaux As ListViewItem In lvProveedores.CheckedItems
            Dim dra As DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_TABLA_PROVEEDORESRow = dtREGISTROS_TABLA_PROVEEDORES.NewREGISTROS_TABLA_PROVEEDORESRow
            dra.NUMERO = Long.Parse(lviaux.SubItems(1).Text)
            dra.NOMBRE = lviaux.SubItems(2).Text
            dtREGISTROS_TABLA_PROVEEDORES.Rows.Add(dra)
        Next
        Dim dtREGISTROS_TABLA_ITEMS_VENTA As New DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_TABLA_ITEMS_VENTADataTable
        ' Loads code and description of every item of the current REGISTRO_CUIT that passes the
        ' item filter. This becomes the report's item table.
        Using CN As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim consultaSQL_tabla_items_venta As String = "SELECT CODIGO, DESCRIPCION FROM TABLA_ITEMS_VENTA " & _
                            "WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                            " AND " & Me.filtroSQL_tabla_items_venta
            Using DASQLCmd = New SqlClient.SqlDataAdapter(consultaSQL_tabla_items_venta, CN)
                DASQLCmd.Fill(dtREGISTROS_TABLA_ITEMS_VENTA)
            End Using
        End Using
        Dim dtREGISTROS_COMPRAS_RECEPCION As New DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_COMPRAS_RECEPCIONDataTable
        Using CN As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' A reception qualifies when it is marked SIN_FACTURAR, its date lies within the range
            ' inclusive, and it has a line for a filtered item with a pending quantity. For
            ' example, accepted 10 and invoiced 4 leaves 6, which is kept, while accepted 10 and
            ' invoiced 10 is dropped. GROUP BY REGISTRO lists each reception once even if several
            ' of its lines qualify. Dates are sent as yyyyMMdd literals, a form SQL Server reads
            ' the same way regardless of language settings. Suppliers are not restricted here; the
            ' checked-supplier table reaches the report separately.
            Dim consultaSQL_tabla_compras_recepcion_items As String = "SELECT COMPRAS_RECEPCION_ITEMS.REGISTRO " & _
                        "FROM ((COMPRAS_RECEPCION_ITEMS INNER JOIN COMPRAS_RECEPCION ON COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND " & _
                        "COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO) INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND " & _
                        "TABLA_ITEMS_VENTA.CODIGO = COMPRAS_RECEPCION_ITEMS.CODIGO) " & _
                        "WHERE COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION = " & CONTROL_FACTURACION.SIN_FACTURAR & " AND " & _
                        "COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO <> 0 AND " & _
                        "COMPRAS_RECEPCION.FECHA >= '" & Format(dFechaDesde, "yyyyMMdd") & "' AND " & _
                        "COMPRAS_RECEPCION.FECHA <= '" & Format(dFechaHasta, "yyyyMMdd") & "' AND " & _
                        Me.filtroSQL_tabla_items_venta & _
                        " GROUP BY  COMPRAS_RECEPCION_ITEMS.REGISTRO"
            Using DASQLCmd = New SqlClient.SqlDataAdapter(consultaSQL_tabla_compras_recepcion_items, CN)
                DASQLCmd.Fill(dtREGISTROS_COMPRAS_RECEPCION)
            End Using
        End Using
        ' Both reports are prepared identically. Connection and logon are set on the first data
        ' source, the three in-memory tables replace the report tables by name, and VerifyDatabase
        ' runs after the sources are swapped. The date parameters take the raw text box values, so
        ' the report shows the dates exactly as typed.
        Dim rptListadoDetallado = New crListados_movimientos_compras_remitos_sin_facturar_detallado
        With rptListadoDetallado
            .DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            .DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
            .Database.Tables("REGISTROS_TABLA_PROVEEDORES").SetDataSource(dtREGISTROS_TABLA_PROVEEDORES)
            .Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(dtREGISTROS_TABLA_ITEMS_VENTA)
            .Database.Tables("REGISTROS_COMPRAS_RECEPCION").SetDataSource(dtREGISTROS_COMPRAS_RECEPCION)
            .VerifyDatabase()
            .SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
            .SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)
        End With

        Dim rptListadoResumido = New crListados_movimientos_compras_remitos_sin_facturar_resumido
        With rptListadoResumido
            .DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            .DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
            .Database.Tables("REGISTROS_TABLA_PROVEEDORES").SetDataSource(dtREGISTROS_TABLA_PROVEEDORES)
            .Database.Tables("REGISTROS_TABLA_ITEMS_VENTA").SetDataSource(dtREGISTROS_TABLA_ITEMS_VENTA)
            .Database.Tables("REGISTROS_COMPRAS_RECEPCION").SetDataSource(dtREGISTROS_COMPRAS_RECEPCION)
            .VerifyDatabase()
            .SetParameterValue("FECHA_DESDE", txtFecha_desde.Text)
            .SetParameterValue("FECHA_HASTA", txtFecha_hasta.Text)
            .SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            .SetParameterValue("TITULO", SubtituloToolStripStatusLabel.Text)
        End With

        ' The detailed report goes to crv1 and the summary to crv2 of a single modal viewer. Both
        ' reports are closed and disposed only after the viewer is dismissed, because the viewer
        ' still uses them while it is open.
        My.Forms.frmReportesViewerConResumen.crv1.ReportSource = rptListadoDetallado
        My.Forms.frmReportesViewerConResumen.crv2.ReportSource = rptListadoResumido
        My.Forms.frmReportesViewerConResumen.Text = Me.Text
        My.Forms.frmReportesViewerConResumen.ShowDialog()
        My.Forms.frmReportesViewerConResumen.Dispose()
        rptListadoDetallado.Close()
        rptListadoDetallado.Dispose()
        rptListadoResumido.Close()
        rptListadoResumido.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Calls Date.Parse directly, so callers must first confirm that both date texts parse; the
    ''' LostFocus handlers do this. The query applies the same conditions as the printed reception
    ''' query, adds a join to TABLA_PROVEEDORES, and groups by number and name so each supplier with
    ''' pending lines appears once.
    ''' </summary>
    Private Sub CargarLv_proveedores()
        Me.lvProveedores.Items.Clear()

        Dim dFechaDesde As Date = Date.Parse(txtFecha_desde.Text)
        Dim dFechaHasta As Date = Date.Parse(txtFecha_hasta.Text)

        'LEER LA TABLA PROVEEDORES
        Dim consultaSQL_tabla_compras_recepcion_items As String
        Dim dtTABLA_PROVEEDORES As Data.DataTable
        Using CN As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            consultaSQL_tabla_compras_recepcion_items = "SELECT TABLA_PROVEEDORES.NUMERO, TABLA_PROVEEDORES.NOMBRE " &
                        "FROM COMPRAS_RECEPCION_ITEMS INNER JOIN COMPRAS_RECEPCION ON COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND " &
                        "COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND " &
                        "TABLA_ITEMS_VENTA.CODIGO = COMPRAS_RECEPCION_ITEMS.CODIGO INNER JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_RECEPCION.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_RECEPCION.NUMERO_PROVEEDOR " &
                        "WHERE COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION = " & CONTROL_FACTURACION.SIN_FACTURAR & " AND " &
                        "COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO <> 0 AND " &
                        "COMPRAS_RECEPCION.FECHA >= '" & Format(dFechaDesde, "yyyyMMdd") & "' AND " &
                        "COMPRAS_RECEPCION.FECHA <= '" & Format(dFechaHasta, "yyyyMMdd") & "' AND " &
                        Me.filtroSQL_tabla_items_venta &
                        " GROUP BY TABLA_PROVEEDORES.NUMERO, TABLA_PROVEEDORES.NOMBRE"
            Using DASQLCmd = New SqlClient.SqlDataAdapter(consultaSQL_tabla_compras_recepcion_items, CN)
                dtTABLA_PROVEEDORES = New Data.DataTable
                DASQLCmd.Fill(dtTABLA_PROVEEDORES)
                For Each drProveedores As DataRow In dtTABLA_PROVEEDORES.Rows
                    ' An empty first column is added before the number and name, and every
                    ' supplier starts checked, so printing immediately covers all listed
                    ' suppliers.
                    Dim lviAux As ListViewItem = Me.lvProveedores.Items.Add("")
                    lviAux.SubItems.Add(drProveedores.Item("numero").ToString)
                    lviAux.SubItems.Add(drProveedores.Item("nombre").ToString)
                    lviAux.Checked = True
                Next
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Key filtering is delegated to KeyPressed in Numerico mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' The list is cleared before any parsing, so an unparsable date leaves it empty instead of
    ''' showing suppliers from an earlier range. It reloads only when both dates parse.
    ''' </summary>
    Private Sub txtFecha_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.LostFocus
        Me.lvProveedores.Items.Clear()
        Dim dFechaDesde As Date
        Dim dFechaHasta As Date
        If Date.TryParse(txtFecha_desde.Text, dFechaDesde) AndAlso Date.TryParse(txtFecha_hasta.Text, dFechaHasta) Then CargarLv_proveedores()
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Same behavior as the start-date handler, so changing either end of the range reloads the
    ''' supplier list.
    ''' </summary>
    Private Sub txtFecha_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.LostFocus
        Me.lvProveedores.Items.Clear()
        Dim dFechaDesde As Date
        Dim dFechaHasta As Date
        If Date.TryParse(txtFecha_desde.Text, dFechaDesde) AndAlso Date.TryParse(txtFecha_hasta.Text, dFechaHasta) Then CargarLv_proveedores()
    End Sub

    Private dtEncabezadoXLSX As New DataSetLISTADOS_ENCABEZADOS_XLSX.ENCABEZADODataTable
    ''' <summary>
    ''' Writes the picked date as dd/MM/yyyy, focuses the text box and sends TAB. Focus then leaves
    ''' the box, which fires LostFocus and reloads the supplier list for the new range.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_desde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpFecha_desde.Value, "dd/MM/yyyy")
        Me.txtFecha_desde.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_hasta.CloseUp
        ' Mirrors the start-date picker, so picking an end date also goes through LostFocus and
        ' reloads the supplier list.
        Me.txtFecha_hasta.Text = Format(Me.dtpFecha_hasta.Value, "dd/MM/yyyy")
        Me.txtFecha_hasta.Focus()
        SendKeys.Send("{TAB}")
    End Sub
End Class
