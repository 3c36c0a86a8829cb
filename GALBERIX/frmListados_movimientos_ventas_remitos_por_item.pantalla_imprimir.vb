' Validates a typed date range and, depending on which tab page of tc is selected, either hands
' the text of SUBCONSULTA_SQL() to a per-grouping preview form or builds a detailed and a summary
' Crystal report from it and shows both in one viewer. Both toolbar handlers parse the two date
' boxes first and stop with a message on the failing box, so the report builders can later call
' DateTime.Parse on the same text without failing. The printer path also settles the filter title
' in the status strip, and that title becomes each report's TITULO parameter. Each report builder
' wraps SUBCONSULTA_SQL() as a derived table, fills REGISTROS_VENTAS_REMITOS of a fresh typed
' DataSet and binds that one table to both reports.
Imports Fenix_Datos_GT.mCapaDatos
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix.mVariablesCompartidas

Imports CrystalDecisions.CrystalReports.Engine

Imports System.Data.SqlClient

Partial Public Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' In the MDI layout the form sits at the parent's origin and may open maximized; otherwise it
    ''' gets the shared window size and opens 110 pixels below the menu form's top, aligned to its
    ''' left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_por_item_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Copies the picked date into the text box in day/month/year form, then runs the same
    ''' lost-focus handler a typed date would trigger, so picked and typed dates go through one
    ''' path.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As System.Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    Private Sub dtpDesde_CloseUp(sender As System.Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Preview path: after both dates parse, the selected tab decides which grouping form opens,
    ''' and that form receives the subquery text rather than data.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim _FECHA_DESDE As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, _FECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim _FECHA_HASTA As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, _FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' The match is on the tab page's Name, so renaming a tab page in the designer silently
        ' makes this button do nothing for that tab.
        Select Case Me.tc.TabPages(Me.tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                ' A form type name used as a value refers to its VB default instance; disposing it
                ' after the modal dialog closes means the next click gets a fresh instance.
                Dim frm As frmListados_movimientos_ventas_remitos_por_item_sin_agrupar = frmListados_movimientos_ventas_remitos_por_item_sin_agrupar
                frm.PARAMETRO_SUBCONSULTA = SUBCONSULTA_SQL()
                frm.ShowDialog()
                frm.Dispose()
            Case "TabPageCliente"
                Dim frm As frmListados_movimientos_ventas_remitos_por_item_cliente = frmListados_movimientos_ventas_remitos_por_item_cliente
                ' The grouping form gets the list view itself, not a copy of its checked items, so
                ' it sees whatever the user has checked when it reads it.
                frm.lv = lvClientes
                frm.PARAMETRO_SUBCONSULTA_SQL = SUBCONSULTA_SQL()
                frm.ShowDialog()
                frm.Dispose()
            Case "TabPageFamilia"
                Dim frm As frmListados_movimientos_ventas_remitos_por_item_familia = frmListados_movimientos_ventas_remitos_por_item_familia
                frm.PARAMETRO_SUBCONSULTA_SQL = SUBCONSULTA_SQL()
                frm.lv = lvFamilias
                frm.ShowDialog()
                frm.Dispose()
            Case "TabPageVendedor"
                Dim frm As frmListados_movimientos_ventas_remitos_por_vendedor = frmListados_movimientos_ventas_remitos_por_vendedor
                frm.PARAMETRO_SUBCONSULTA_SQL = SUBCONSULTA_SQL()
                frm.lv = lvVendedores
                frm.ShowDialog()
                frm.Dispose()
            Case "TabPageTiposDestinatario"
                Dim frm As frmListados_movimientos_ventas_remitos_por_item_tipos_destino = frmListados_movimientos_ventas_remitos_por_item_tipos_destino
                frm.lv = lvTiposDestinatario
                frm.PARAMETRO_SUBCONSULTA_SQL = SUBCONSULTA_SQL()
                frm.ShowDialog()
                frm.Dispose()
            Case "TabPageEstablecimiento"
                Dim frm As frmListados_movimientos_ventas_remitos_por_item_establecimiento = frmListados_movimientos_ventas_remitos_por_item_establecimiento
                frm.lv = lvEstablecimiento
                frm.PARAMETRO_SUBCONSULTA_SQL = SUBCONSULTA_SQL()
                frm.ShowDialog()
                frm.Dispose()

            Case "TabPageAlmacen"
                Dim frm As frmListados_movimientos_ventas_remitos_por_item_almacen = frmListados_movimientos_ventas_remitos_por_item_almacen
                frm.lv = lvAlmacen
                frm.PARAMETRO_SUBCONSULTA_SQL = SUBCONSULTA_SQL()
                frm.ShowDialog()
                frm.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Both date boxes share the numeric key filter, which limits what can be typed; the actual
    ''' date check happens only when a toolbar button is clicked.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NumericoConPuntoDecimal)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NumericoConPuntoDecimal)
    End Sub

    ''' <summary>
    ''' Printer path: validates the dates, settles the filter title, then dispatches to the report
    ''' builder for the selected tab.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim _FECHA_DESDE As DateTime
        If Not DateTime.TryParse(txtFecha_desde.Text, _FECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim _FECHA_HASTA As DateTime
        If Not DateTime.TryParse(txtFecha_hasta.Text, _FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        'FILTROS
        If SQL_WHERE_REMITOS <> CONST_FILTRO_NULO Or SQL_WHERE_ITEMS <> CONST_FILTRO_NULO Then
            ' Reached when either filter string differs from the null filter; the user may edit
            ' the suggested title before printing.
            Dim frm As frmTituloFiltro = frmTituloFiltro
            frm.txtTituloFiltro.Text = Me.TituloFiltroToolStripStatusLabel.Text
            frm.ShowDialog()
            ' Cancelling the title dialog prints with an empty title rather than keeping the
            ' previous one.
            If frm.cancelado = False Then
                Me.TituloFiltroToolStripStatusLabel.Text = frm.txtTituloFiltro.Text
            Else
                Me.TituloFiltroToolStripStatusLabel.Text = ""
            End If
            frm.Dispose()
            frm = Nothing
        Else
            ' With no filters active the filter button's font goes back to regular and the title
            ' is cleared, so a stale title never reaches TITULO.
            Me.FiltrosToolStripDropDownButton.Font = New Font(Me.FiltrosToolStripDropDownButton.Font, FontStyle.Regular)
            Me.TituloFiltroToolStripStatusLabel.Text = ""
        End If

        ' Same Name-based dispatch as the preview path; a tab name not listed here prints nothing.
        Select Case Me.tc.TabPages(Me.tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                ImpresoraNoAgrupado()
            Case "TabPageCliente"
                ImpresoraPorCliente()
            Case "TabPageFamilia"
                ImpresoraFamilia()
            Case "TabPageVendedor"
                ImpresoraVendedores()
            Case "TabPageTiposDestinatario"
                ImpresoraTiposDestinatario()
            Case "TabPageEstablecimiento"
                ImpresoraEstablecimiento()

            Case "TabPageAlmacen"
                ImpresoraAlmacen()
        End Select

    End Sub

    Private Sub ImpresoraNoAgrupado()

        ' Grouping on the four key columns collapses repeated subquery rows into one per
        ' combination: rows (R1, A), (R1, A), (R1, B) with the same CUIT and local number come out
        ' as two rows.
        Dim sql1 As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " &
                    "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " &
                    "GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"

        Dim cr As New crListados_movimientos_remitos_por_item_no_agrupado_detallado
        Dim cr2 As New crListados_movimientos_remitos_por_item_resumido
        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        ' The adapter opens and closes the connection itself during Fill; the Using block releases
        ' the adapter when the block ends.
        Using da As New SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER())
            da.Fill(ds.REGISTROS_VENTAS_REMITOS)
        End Using

        ' The connection and logon are set before the DataTable is pushed in, so VerifyDatabase
        ' checks the report against the same server and database the adapter read.
        cr.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        ' The detailed and summary reports are bound to the same DataTable, so both always show
        ' the same set of rows.
        cr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        cr.VerifyDatabase()
        ' These Parse calls repeat the TryParse already done by the calling handler on unchanged
        ' text, so they cannot throw here.
        cr.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        cr.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        cr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        cr.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        cr.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)

        cr2.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr2.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        cr2.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        cr2.VerifyDatabase()
        cr2.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        cr2.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        cr2.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr2.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' One viewer shows both reports, detailed in crv1 and summary in crv2; ShowDialog blocks
        ' until the user closes it.
        Dim frm As frmReportesViewerConResumen = frmReportesViewerConResumen
        frm.crv1.ReportSource = cr
        frm.crv2.ReportSource = cr2
        frm.Text = Me.Text
        frm.ShowDialog()
        frm.Dispose()
        ' The reports are closed and disposed only after the modal viewer returns, since it holds
        ' them as its report sources until then.
        cr.Close()
        cr.Dispose()
        cr2.Close()
        cr2.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the family-grouped reports from the families checked in lvFamilias, querying once per
    ''' checked family.
    ''' </summary>
    Private Sub ImpresoraFamilia()

        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        ' With nothing checked the loop never runs and both reports open over an empty table.
        For Each ele As ListViewItem In Me.lvFamilias.CheckedItems

            Dim sql1 As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " &
                        "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " &
                        "WHERE CODIGO_FAMILIA =  @CODIGO_FAMILIA " &
                        "GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"

            Using da As New SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER())
                ' The second column of each checked row holds the family code, passed as a text
                ' parameter.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", ele.SubItems(1).Text)
                ' Each Fill appends to the same table, so rows from all checked families
                ' accumulate; with two families of 3 and 5 grouped rows the reports receive 8.
                da.Fill(ds.REGISTROS_VENTAS_REMITOS)
            End Using

        Next

        ' Both reports are built only after the loop, so they see the rows for every checked
        ' family.
        Dim cr As New crListados_movimientos_remitos_por_item_familia_detallado
        Dim cr2 As New crListados_movimientos_remitos_por_item_familia_resumido

        cr.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        cr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        cr.VerifyDatabase()
        cr.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        cr.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        cr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        cr.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        cr.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)

        cr2.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr2.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        cr2.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)

        cr2.VerifyDatabase()
        cr2.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        cr2.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        cr2.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr2.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        cr2.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Dim frm As frmReportesViewerConResumen = frmReportesViewerConResumen
        frm.crv1.ReportSource = cr
        frm.crv2.ReportSource = cr2
        frm.Text = Me.Text
        frm.ShowDialog()
        frm.Dispose()
        cr.Close()
        cr.Dispose()
        cr2.Close()
        cr2.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same per-item pattern as the family builder, but each query is filtered by the seller number
    ''' from each checked row of lvVendedores.
    ''' </summary>
    Private Sub ImpresoraVendedores()

        Dim ds As New DataSetListados_movimientos_ventas_remitos_por_item

        For Each ele As ListViewItem In Me.lvVendedores.CheckedItems

            Dim sql1 As String = "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO " &
                        "FROM (" & SUBCONSULTA_SQL() & ") AS SQL " &
                        "WHERE NUMERO_VENDEDOR =  @NUMERO_VENDEDOR " &
                        "GROUP BY REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO"

            Using da As New SqlDataAdapter(sql1, CADENA_CONEXION_SQLSERVER())
                ' The seller number is taken as text from the second column and compared against
                ' NUMERO_VENDEDOR in the subquery's result.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", ele.SubItems(1).Text)
                da.Fill(ds.REGISTROS_VENTAS_REMITOS)
            End Using
        Next

        Dim cr As New crListados_movimientos_remitos_por_item_vendedor_detallado
        Dim cr2 As New crListados_movimientos_remitos_por_item_vendedor_resumido

        cr.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        cr.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        cr.VerifyDatabase()
        cr.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        cr.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        cr.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        cr.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        cr.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)


        cr2.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        cr2.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        cr2.Database.Tables("REGISTROS_VENTAS_REMITOS").SetDataSource(ds.REGISTROS_VENTAS_REMITOS)
        cr2.VerifyDatabase()
        cr2.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        cr2.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        cr2.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        cr2.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        cr2.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Dim frm As frmReportesViewerConResumen = frmReportesViewerConResumen
        frm.crv1.ReportSource = cr
        frm.crv2.ReportSource = cr2
        frm.Text = Me.Text
        frm.ShowDialog()
        frm.Dispose()
        cr.Close()
        cr.Dispose()
        cr2.Close()
        cr2.Dispose()
        ' Restores the default cursor after the viewer closes and the reports have been released.
        Me.Cursor = Cursors.Default

    End Sub

End Class
