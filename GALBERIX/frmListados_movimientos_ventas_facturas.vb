' Collects a date range and a grouping choice for sales invoice movements, then opens the matching
' report window as a modal dialog. The constructor registers the column layout for the spreadsheet
' export. The Pantalla toolbar button checks both dates and, for some groupings, that at least one
' list item is checked. It then hands the tab's list view and the result of CONSULTA_SQL to the
' per-grouping form, shows that form and disposes it. The calendar pickers write a dd/MM/yyyy date
' into the text boxes and then run the same lost-focus handlers that typed entries go through.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT
Imports ZenlaNix


Partial Public Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the export column definitions that the constructor registers, one per AgregarCampo
    ''' call.
    ''' </summary>
    Dim oExportarExcel As New ClassExportarHojaExcel

    Dim SQL_WHERE As String = CONST_FILTRO_NULO
    Private lvActualizados As Boolean = False

    Private SaveDlg As New Windows.Forms.SaveFileDialog

#Region "Definicion de Variables o victores globales de la Pantalla"
    Private INCLUIR_TIPO_INTERNO_2 As Boolean = False
#End Region

#Region "Inicializacion de Formularios"
    Public Sub New()

        MyBase.New()

        'Llamada necesaria al Diseñador de Windows Forms.
        InitializeComponent()

        ' Each call pairs a source column with a header, an alignment ("IZQUIERDA" or "DERECHA"),
        ' a flag and a format mask. The text columns pass False and an empty mask. Every amount
        ' column from MONTO_GRAVADO to MONTO_TOTAL passes True and "###,###,##0.00". Read as a
        ' .NET custom numeric format, that mask renders 1234567.5 as 1,234,567.50 and 0 as 0.00.
        oExportarExcel.AgregarCampo("CARACTER_ANULADO", "ANULADO", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("FECHA", "FECHA", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("LETRA", "LETRA", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("NUMERO1", "NUMERO1", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("NUMERO2", "NUMERO_COMPROBANTE", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("NUMERO_CLIENTE", "Nº DE CLIENTE", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("NOMBRE", "NOMBRE", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("DESCRIPCION_TIPO_DOCUMENTO", "DESCRIPCION_TIPO_DOCUMENTO", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("NUMERO_DOCUMENTO", "NUMERO DOCUMENTO", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("CONDICION_IVA", "CONDICION IVA", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("DESCRIPCION_CONDICION_VENTA", "CONDICION DE VENTA", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("DESCRIPCION_TIPO_CONCEPTO_FE", "CONCEPTO", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("MONTO_GRAVADO", "GRAVADO", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_EXENTO", "EXENTO", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_NO_GRAVADO", "NO GRAVADO", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_IVA", "IVA", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_PERCEPCION_IVA", "PERCEPCION IVA", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_PERCEPCION_IIBB", "PERCEPCION IIBB", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_PERCEPCION_MUNICIPAL", "PERCEPCION MUNICIPAL", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_IMPUESTOS_INTERNOS", "IMPUESTOS INTERNOS", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_IMPUESTO_ICLYGN", "IMPUESTO ITC", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_IMPUESTO_TH", "IMPUESTO DIOXIDO CARBONO", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_TASA_FORESTAL", "TASA FORESTAL", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_PERCEPCION_IVA_NO_CATEGORIZADO", "PERCEPCION IVA NO CATEGORIZADO", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_OTROS_TRIBUTOS", "OTROS_TRIBUTOS", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("MONTO_TOTAL", "TOTAL", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("DESCRIPCION", "DESCRIPCION", "IZQUIERDA", False, "")

    End Sub
    ''' <summary>
    ''' In MDI mode the form moves to the parent's origin and is maximized if the local
    ''' configuration asks for it. Otherwise it takes the fixed _HEIGHT_VENTANA by _WIDTH_VENTANA
    ''' size. It is placed 110 pixels below the top of frmMenu and lined up with that form's left
    ''' edge.
    ''' </summary>
    Private Sub frmListadosMovimientosVentasFacturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Selects the whole text on entry, so the next keystrokes replace the old date instead of
    ''' being inserted into it.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha_desde.GotFocus
        Me.txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha_hasta.GotFocus
        Me.txtFecha_hasta.SelectAll()
    End Sub

    ''' <summary>
    ''' Both date boxes send keystroke filtering to the shared KeyPressed routine in EntreroyFecha
    ''' mode, so they accept the same characters.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EntreroyFecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.EntreroyFecha)
    End Sub

    ''' <summary>
    ''' Each date must pass Date.TryParse, which uses the current culture. On failure the user sees
    ''' a message, focus returns to the bad box and nothing opens. The parsed dates are used here
    ''' only as a check; the query text itself comes from CONSULTA_SQL.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
        Dim fechadesde As Date
        If Not Date.TryParse(Me.txtFecha_desde.Text, fechadesde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha_desde.Focus()
            Exit Sub
        End If

        Dim fechahasta As Date
        If Not Date.TryParse(Me.txtFecha_hasta.Text, fechahasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Dispatches on the Name of the selected tab page. Every case but one compares against a
        ' string literal. The month case compares against TabPageMes.Name. If a tab page is
        ' renamed in the designer, its literal case no longer matches and the button silently does
        ' nothing.
        Select Case Me.tc.TabPages(Me.tc.SelectedIndex).Name
            Case "TabPageNoAgrupado"
                ' Works on the form's default instance. Calling Dispose after ShowDialog means the
                ' next access creates a fresh instance. Because of that, the title appended to
                ' .Text does not pile up across repeated clicks.
                With frmListados_movimientos_ventas_facturas_pantalla_no_agrupado
                    .PARAMETRO_SUBCONSULTA_SQL = CONSULTA_SQL()

                    ' Only the ungrouped report adds the " - Conjunto : " prefix before the filter
                    ' title. The other groupings add just " - ", and the title is appended only
                    ' when the status label holds non-blank text.
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - Conjunto : " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageCliente"
                ' The customer, province, seller and business-unit tabs refuse to open with no
                ' checked item. The point-of-sale, VAT-condition, sale-condition, month and
                ' establishment tabs open whatever is checked.
                If Me.lvClientes.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                With frmListados_movimientos_ventas_facturas_pantalla_por_cliente
                    ' Passes the list view itself rather than a copy of its items, so the report
                    ' form reads the checked entries straight from this form's control.
                    .lv = Me.lvClientes
                    .PARAMETRO_SUBCONSULTA_SQL = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPagePuntoVenta"
                With frmListados_movimientos_ventas_facturas_pantalla_por_punto_venta
                    .lv = Me.lvPuntos_de_venta
                    .PARAMETRO_SUBCONSULTA_SQL = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageCondicionIVA"
                With frmListados_movimientos_ventas_facturas_pantalla_por_condicion_iva
                    .lv = Me.lvCondicion_iva
                    ' The VAT-condition, sale-condition, business-unit and establishment forms
                    ' take the query through PARAMETRO_SQL_SUBCONSULTA. The other forms use
                    ' PARAMETRO_SUBCONSULTA_SQL, so the property name must match the target form.
                    .PARAMETRO_SQL_SUBCONSULTA = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageCondicionVenta"
                With frmListados_movimientos_ventas_facturas_pantalla_por_condicion_venta
                    .lv = Me.lvCondicion_venta
                    .PARAMETRO_SQL_SUBCONSULTA = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case Me.TabPageMes.Name
                With frmListados_movimientos_ventas_facturas_pantalla_por_mes
                    .lv = Me.lvPorMes
                    .PARAMETRO_SUBCONSULTA_SQL = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageProvincia"
                If Me.lvPorProvincia.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más provincias.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                With frmListados_movimientos_ventas_facturas_pantalla_por_provincia
                    .lv = Me.lvPorProvincia
                    .PARAMETRO_SUBCONSULTA_SQL = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageVendedor"
                If Me.lvVendedores.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más vendedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                With frmListados_movimientos_ventas_facturas_pantalla_por_vendedor
                    .lv = Me.lvVendedores
                    .PARAMETRO_SUBCONSULTA_SQL = CONSULTA_SQL()
                    If Me.TituloFiltroToolStripStatusLabel.Text.Trim <> "" Then
                        .Text &= " - " & Me.TituloFiltroToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageUnidadNegocio"
                If Me.lvUnidadNegocios.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque una o más unidades de negocio.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                ' The business-unit and establishment reports are opened without the filter title
                ' added to their caption.
                With frmListados_movimientos_ventas_facturas_pantalla_por_unidad_negocio
                    .lv = Me.lvUnidadNegocios
                    .PARAMETRO_SQL_SUBCONSULTA = CONSULTA_SQL()
                    .ShowDialog()
                    .Dispose()
                End With
            Case "TabPageEstablecimiento"
                With frmListados_movimientos_ventas_facturas_pantalla_establecimiento
                    .lv = Me.lvEstablecimiento
                    .PARAMETRO_SQL_SUBCONSULTA = CONSULTA_SQL()
                    .ShowDialog()
                    .Dispose()
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Writes the picked date as dd/MM/yyyy and then calls the text box's LostFocus handler
    ''' directly. Choosing from the calendar does not move focus through the text box, so this call
    ''' is what runs the same processing a typed date gets. The text is set first so the handler
    ''' sees the new value.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpHasta.Value, "dd/MM/yyyy")
        Me.txtFecha_hasta_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Mirrors the handler for the end date: it formats the start picker's value into
    ''' txtFecha_desde, then runs that box's LostFocus handler.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpDesde.Value, "dd/MM/yyyy")
        Me.txtFecha_desde_LostFocus(sender, e)
    End Sub

End Class
