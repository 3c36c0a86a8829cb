' Sets up and runs a sales-by-item report screen. The constructor builds dtEncabezadoXLSX, a table
' that lists the result columns for a spreadsheet export with their captions, alignment, totalling
' flag and number format. The user picks a date range in two text boxes, which are filled from
' date pickers, and closing either picker calls PoblarListViews. The screen and print buttons both
' check the two dates and then branch on the name of the selected tab. The screen path hands that
' tab's checked list view and SQL_VISTA to a dialog form for that grouping, while the print path
' calls one Imprimir routine per tab.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this list's events. The business-unit tab reads its
    ''' checked items before opening its report form.
    ''' </summary>
    Private WithEvents lvUnidadNegocios As ListView

    ''' <summary>
    ''' Both WHERE fragments start as CONST_FILTRO_NULO, so they hold a defined filter value before
    ''' anything assigns them.
    ''' </summary>
    Dim SQL_WHERE_VENTAS_FACTURAS As String = CONST_FILTRO_NULO
    Dim SQL_WHERE_ITEMS_VENTA As String = CONST_FILTRO_NULO

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist. The export header table
    ''' is then built once for each form instance, and row order sets column order.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        dtEncabezadoXLSX = New DataTable
        ' Five schema columns describe each export column: source field, caption, alignment,
        ' whether to total it, and an optional format string.
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim row As DataRow = dtEncabezadoXLSX.NewRow
        ' Rows are filled through lower-case keys such as "campo" although the columns were added
        ' in upper case. DataTable column lookup by name ignores case, so these resolve to CAMPO,
        ' LEYENDA and so on.
        row("campo") = "FECHA"
        row("leyenda") = "FECHA"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        ' Text columns like this one leave FORMATO unset, so the field stays DBNull and no format
        ' string applies to it.
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "DESCRIPCION_CORTA_TIPO_COMPROBANTE"
        row("leyenda") = "TIPO DE COMPROBANTE"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "NUMERO1"
        row("leyenda") = "PUNTO DE VENTA"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        ' A zero-padded format keeps the point of sale at five digits, so a value of 3 would read
        ' 00003.
        row("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "NUMERO2"
        row("leyenda") = "NUMERO DE COMPROBANTE"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        ' The voucher number is padded to eight digits the same way, so 125 would read 00000125.
        row("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "NOMBRE"
        row("leyenda") = "NOMBRE"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "NUMERO_CLIENTE"
        row("leyenda") = "NUMERO DE CLIENTE"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "DESCRIPCION_ITEM_VENTA"
        row("leyenda") = "DESCRIPCION"
        row("alineado") = "IZQUIERDA"
        row("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "PRECIO"
        row("leyenda") = "PRECIO"
        row("totaliza") = True
        row("alineado") = "DERECHA"
        row("totaliza") = True
        row("formato") = FORMATO_PRECIO()

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "CANTIDAD"
        row("leyenda") = "CANTIDAD"
        row("totaliza") = True
        row("alineado") = "DERECHA"
        row("totaliza") = True
        row("formato") = FORMATO_CANTIDAD()
        dtEncabezadoXLSX.Rows.Add(row)

        ' TOTALIZA is assigned twice here. The later False replaces the earlier True, so this
        ' column is not totalled.
        row = dtEncabezadoXLSX.NewRow
        row("campo") = "PRECIO_NETO"
        row("leyenda") = "PRECIO NETO"
        row("totaliza") = True
        row("alineado") = "DERECHA"
        row("totaliza") = False
        row("formato") = FORMATO_PRECIO()
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "PORCENTAJE_BONIFICACION"
        row("leyenda") = "% BONIF."
        ' The same double assignment leaves the discount percentage untotalled, since the second
        ' value, False, is the one stored.
        row("totaliza") = True
        row("alineado") = "DERECHA"
        row("totaliza") = False
        ' The grouped format puts thousands separators and two decimals on the value, so 1234.5
        ' would read 1,234.50.
        row("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "IMPORTE_NETO"
        row("leyenda") = "NETO"
        row("totaliza") = True
        row("alineado") = "DERECHA"
        row("totaliza") = True
        ' The net, VAT and total amounts use the same two-decimal grouped format and keep TOTALIZA
        ' True after both assignments.
        row("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(row)

        row = dtEncabezadoXLSX.NewRow
        row("campo") = "IMPORTE_IVA"
        row("leyenda") = "IVA"
        row("totaliza") = True
        row("alineado") = "DERECHA"
        row("totaliza") = True
        row("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(row)

        ' The grand total row sets TOTALIZA only once and closes the export layout as its last
        ' column.
        row = dtEncabezadoXLSX.NewRow
        row("campo") = "IMPORTE_TOTAL"
        row("leyenda") = "TOTAL"
        row("alineado") = "DERECHA"
        row("totaliza") = True
        row("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Window placement depends on the local configuration. In MDI mode the form sits at the origin
    ''' and may be maximized; otherwise it gets a fixed size and is placed relative to frmMenu.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_por_item_Load(sender As Object, e As EventArgs) Handles Me.Load
        '------------------------------------------------------------------------------
        'CONFIGURACION DE PANTALLA (17/06/2019)
        '------------------------------------------------------------------------------
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            ' Outside MDI the form is placed 110 pixels below the menu form's top edge and lined
            ' up with its left edge, so it opens under the menu.
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        '------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' The text box is written before PoblarListViews runs, so box and picker show the same date
    ''' when the lists are refreshed. The dd/MM/yyyy text is what the report buttons later parse.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        PoblarListViews()
    End Sub


    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Both dates must parse before any report form opens. A tab that matches none of the cases
    ''' below, such as the filters tab, opens nothing.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim FECHA_DESDE As Date
        ' Date.TryParse reads the text in the current culture. On failure the focus goes back to
        ' the offending box and the handler stops. The parsed values serve only as this check.
        If Not Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim FECHA_HASTA As Date
        If Not Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------

        Select Case tc.TabPages(tc.SelectedIndex).Name
            ' The tab is identified by comparing page names, so renaming a TabPage in the designer
            ' changes which case matches.
            Case TabPageNoAgrupado.Name
                ' Each branch uses the VB default form instance. After Dispose, the next reference
                ' creates a fresh instance, so each opening starts with clean state. ShowDialog
                ' blocks until that form closes.
                With frmListados_movimientos_ventas_por_item_no_agrupado_pantalla
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With
            Case TabPageFamilia.Name
                ' Grouped reports need at least one checked entry. The list view itself is passed
                ' on, so the child form reads the checks as they are at this moment.
                If Me.lvFamilia.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque una o más familias.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_por_item_por_familia
                    .lv = Me.lvFamilia
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With
            Case TabPagePorCliente.Name
                If lvClientes.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione un cliente.", "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
                    Exit Sub
                End If

                With frmListados_movimientos_ventas_por_item_por_cliente
                    .lv = Me.lvClientes

                    ' The client report form takes the query through PARAMETRO_CONSULTA_SQL, while
                    ' the other grouped forms take it through PARAMETRO_SQL_SUBCONSULTA.
                    .PARAMETRO_CONSULTA_SQL = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With
            Case TabPagePuntoVenta.Name
                If lvPuntos_de_venta.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione uno o más puntos de venta.", "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
                    Exit Sub
                End If

                With frmListados_movimientos_ventas_por_item_por_punto_venta
                    .lv = Me.lvPuntos_de_venta

                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With
            Case TabPageMes.Name
                If lvPorMes.CheckedItems.Count = 0 Then
                    oMessageBox.MostrarError("Seleccione uno o más meses.", "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
                    Exit Sub
                End If

                With frmListados_movimientos_ventas_por_item_por_mes
                    .lv = Me.lvPorMes

                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With
            Case TabPageUnidadNegocio.Name
                ' lvUnidadNegocios is the field declared at the top of this class, and its checked
                ' items decide whether the business-unit report opens.
                If Me.lvUnidadNegocios.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque una o más unidades de negocio.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_por_item_por_unidad_negocio
                    .lv = Me.lvUnidadNegocios
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With
            Case TabPageEstablecimiento.Name
                If Me.lvEstablecimientos.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque una o más establecimientos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_por_item_por_establecimiento
                    .lv = Me.lvEstablecimientos
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With

            Case TabPageAlmacen.Name
                If Me.lvAlmacenes.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque una o más establecimientos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_por_item_por_numero_almacen
                    .lv = Me.lvAlmacenes
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With

            Case TabPageTipoPorcentajeIVA.Name
                If Me.lvTipoPorcentajeIVA.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque un tipo de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' The VAT-rate tab opens a form whose name differs from the other per-item forms,
                ' but it receives the list view and query the same way.
                With frmListados_movimientos_ventas_por_porcentaje_iva
                    .lv = Me.lvTipoPorcentajeIVA
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With

            Case TabPageTipoComprobante.Name
                If Me.lvTipoComprobante.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque un tipo de comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_por_item_por_tipo_comprobante
                    .lv = Me.lvTipoComprobante
                    .PARAMETRO_SQL_SUBCONSULTA = Me.SQL_VISTA

                    .ShowDialog()
                    .Dispose()
                End With

        End Select
    End Sub

    ''' <summary>
    ''' Both date boxes send keystrokes through the same KeyPressed helper in its FECHA mode, so
    ''' they accept input by one rule.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    ''' <summary>
    ''' The dates are checked the same way as for the screen output before any printing starts. The
    ''' wait cursor is set only after both checks pass.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Dim FECHA_DESDE As Date
        If Not Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim FECHA_HASTA As Date
        If Not Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------------
        Me.Cursor = Cursors.WaitCursor

        ' Each tab maps to its own Imprimir routine, and these run synchronously while the wait
        ' cursor shows.
        Select Case tc.TabPages(tc.SelectedIndex).Name
            ' The filters tab is matched by a literal name rather than through a control
            ' reference, and it only shows a message.
            Case "TabPageFiltros"
                oMessageBox.MostrarError("Seleccione alguna de las otras solapas.",
                        "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
            Case TabPageNoAgrupado.Name
                ImprimirNoAgrupado()
            Case TabPageFamilia.Name
                ImprimirPorFamilia()
            Case TabPagePorCliente.Name
                ImprimirPorCliente()
            Case TabPagePuntoVenta.Name
                ImprimirPorPuntoVenta()
            Case TabPageMes.Name
                ImprimirPorMes()
            Case TabPageUnidadNegocio.Name
                ImprimirPorUnidadNegocio()
            Case TabPageEstablecimiento.Name
                ImprimirPorEstablecimiento()
            ' There is no print layout by warehouse; the user is told so, as on the filters tab.
            Case TabPageAlmacen.Name
                oMessageBox.MostrarError("No hay listado impreso por almacén. Use la salida por pantalla o Excel.",
                        "LISTADOS > MOVIMIENTOS > VENTAS POR ITEM", "", Nothing)
            Case TabPageTipoPorcentajeIVA.Name
                ImprimirPorTipoPorcentajeIVA()
            Case TabPageTipoComprobante.Name
                ImprimirPorTipoComprobante()
        End Select

        ' The default cursor comes back once the Select finishes, including on the tabs that only
        ' showed a message.
        Me.Cursor = Cursors.Default
    End Sub

End Class
