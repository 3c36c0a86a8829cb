' Builds and drives the main menu window. The constructor decides which modules appear from the
' licence option checks in mHARDKeyGT. Load sizes the window, fills the status bar (company, user,
' licence date, server, database version) and hides menu items that don't apply to the company's
' IVA condition or to modules without a licence. With Alt held, KeyDown switches two shared filter
' flags on or off and opens help. Every other handler either forwards to another click handler or
' asks oSeguridad for the current user's permission on a menu path, then opens a form, parented
' here when the MDI interface is configured.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents JalnevikDiegoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Sub New()
        InitializeComponent()

        ' The hardware-key status label appears only when the licence control type is exactly
        ' "HARDKEY"; any other value, including an empty one, hides it.
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            VERIFICAR_HARDKeyToolStripStatusLabel2.Visible = True
        Else
            VERIFICAR_HARDKeyToolStripStatusLabel2.Visible = False
        End If

        ' OcultarOpciones runs before the MostrarModulo calls so that they start from its state.
        ' VENTAS and TIQUEADORA are always passed. Every other module is passed only when its
        ' mHARDKeyGT check returns True.
        OcultarOpciones()
        MostrarModulo("VENTAS")
        If mHARDKeyGT.OPCIONAL_COMPRAS() Then
            MostrarModulo("COMPRAS")
        End If
        If mHARDKeyGT.OPCIONAL_STOCK() Then
            MostrarModulo("STOCK")
        End If
        If mHARDKeyGT.OPCIONAL_TESORERIA() Then
            MostrarModulo("TESORERIA")
        End If
        If mHARDKeyGT.OPCIONAL_CONTABILIDAD() Then
            MostrarModulo("CONTABILIDAD")
        End If
        If mHARDKeyGT.OPCOINAL_YERBA_MATE() Then
            MostrarModulo("YERBA MATE")
        End If
        If mHARDKeyGT.OPCIONAL_COSTOS() Then
            MostrarModulo("COSTOS")
        End If
        MostrarModulo("TIQUEADORA")

        ' Both filter-flag indicators start hidden. Only the Alt+Insert and Alt+Home keys in
        ' frmMenu_KeyDown make them visible.
        CTRLALTINIToolStripStatusLabel3.Visible = False
        CTRLALTNSToolStripStatusLabel4.Visible = False
    End Sub

#Region "Load"
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The width is always the configured menu constant. In MDI mode the window is maximized
        ' and the height branches are skipped.
        Me.Width = mCONSTANTES._WIDTH_MENU
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.WindowState = FormWindowState.Maximized
        Else
            If oConfiguracionLocal.LOAD_MAXIMIZED = True Then
                ' Outside MDI, LOAD_MAXIMIZED chooses the configured menu height. Otherwise the
                ' window gets a fixed height of 113 pixels.
                Me.Height = mCONSTANTES._HEIGHT_MENU
            Else
                Me.Height = 113
            End If
        End If
        Me.Text = Application.ProductName & " - " & Application.ProductVersion

        ' The company name and user come from the CUIT record and user stored in mDB, so both must
        ' be set before this form loads.
        EmpresaToolStripStatusLabel.Text = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
        UsuarioToolStripStatusLabel.Text = mDB.USUARIO

        ' The licence date is shown as day/month/year. It stays black through the expiry day
        ' itself, because the comparison is >=, and turns red from the next day on.
        LicenciaToolStripStatusLabel3.Text = Format(oDatosLicencia.FECHA_LICENCIA(), "dd/MM/yyyy")
        If oDatosLicencia.FECHA_LICENCIA() >= Date.Today() Then
            LicenciaToolStripStatusLabel3.ForeColor = Color.Black
        Else
            LicenciaToolStripStatusLabel3.ForeColor = Color.Red
        End If

        '*** VERIFICAR PARAMTROS
        If CHECK_ERRORES_PARAMETROSDataTable().Rows.Count > 0 Then
            ' The parameter-errors button appears only when the check returns at least one row. An
            ' empty table hides it.
            ErroresParametrosToolStripButton1.Visible = True
        Else
            ErroresParametrosToolStripButton1.Visible = False
        End If

        ' The two branches set most IVA items in opposite ways. ToolStripSeparator33,
        ' ToolStripSeparator31 and ListadosRegimenInformativoRG3685ToolStripMenuItem3 are set only
        ' in the monotributista branch. For any other company they keep whatever
        ' visibility they already had.
        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) <> TiposCondicionIvaEmpresasENUM.MONOTRIBUTISTA Then
            ' The non-monotributista branch hides only the monotributista sales book and shows the
            ' standard IVA book, IVA movements, page numbering and perception-regime items.
            ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Visible = False
            ListadosComprasLibroIVAToolStripMenuItem1.Visible = True
            ToolStripSeparator23.Visible = True
            ListadosHerramientaNumeracionHojasToolStripMenuItem.Visible = True
            ListadosMovimientosIVAF2002ToolStripMenuItem.Visible = True
            ToolStripRegimenesRetencionPercepcionSeparator11.Visible = True
            ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem.Visible = True
        Else
            ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Visible = True
            ToolStripSeparator33.Visible = False
            ListadosComprasLibroIVAToolStripMenuItem1.Visible = False
            ToolStripSeparator23.Visible = False
            ToolStripSeparator31.Visible = False
            ListadosHerramientaNumeracionHojasToolStripMenuItem.Visible = False
            ListadosMovimientosIVAF2002ToolStripMenuItem.Visible = False
            ToolStripRegimenesRetencionPercepcionSeparator11.Visible = False
            ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem.Visible = False
            ListadosRegimenInformativoRG3685ToolStripMenuItem3.Visible = False
        End If


        '*** OPCIONAL COMPRAS ***
        If mHARDKeyGT.OPCIONAL_COMPRAS() = False Then
            ' Each optional block below only hides items when its licence check returns False.
            ' When the check returns True, nothing is changed and the items keep their current
            ' visibility. These are the same checks the constructor used to pick modules.
            ArchivosComprasToolStripMenuItem1.Visible = False
            MovimientosComprasToolStripMenuItem1.Visible = False
            MovimientosComprasSeparadorToolStripSeparator.Visible = False
            ListadosComprasToolStripMenuItem.Visible = False
            ComprobantesCompraToolStripButton1.Visible = False
            ComprobantesCompraSeparadorToolStripSeparator27.Visible = False
        End If

        '*** OPCIONAL YERBA MATE ***
        If mHARDKeyGT.OPCOINAL_YERBA_MATE() = False Then
            ' Without the yerba mate option, the production movements item is hidden along with
            ' that module's files, listings and separator.
            ArchivosYerbaMateToolStripMenuItem1.Visible = False
            ListadosYerbaMateToolStripMenuItem1.Visible = False
            ToolStripSeparator57.Visible = False
            MovimientosProduccionToolStripMenuItem2.Visible = False
        End If

        '*** OPCIONAL CONTABILIDAD ***
        If mHARDKeyGT.OPCIONAL_CONTABILIDAD() = False Then
            ArchivosContabilidadToolStripMenuItem1.Visible = False
            ListadosContabilidadToolStripMenuItem1.Visible = False
        End If

        '*** OPCIONAL STOCK ***
        If mHARDKeyGT.OPCIONAL_STOCK() = False Then
            ArchivosStockToolStripMenuItem1.Visible = False
            MovimientosStockToolStripMenuItem1.Visible = False
            MovimientosStockToolStripSeparator.Visible = False
            ListadosStockToolStripMenuItem.Visible = False
        End If

        '*** OPCIONAL TESORERIA ***
        If mHARDKeyGT.OPCIONAL_TESORERIA() = False Then
            ArchivosTesoreriaToolStripMenuItem1.Visible = False
            MovimientosTesoreriaToolStripSeparator11.Visible = False
            MovimientosTesoreriaToolStripMenuItem1.Visible = False
            ListadosTesoreriaToolStripMenuItem.Visible = False
        End If

        '*** OPCIONAL COSTOS ***
        If mHARDKeyGT.OPCIONAL_COSTOS() = False Then
            ' Without the costs option, the production-costs files, movements, separator and
            ' listing items are hidden.
            ArchivosCostosProduccionToolStripMenuItem2.Visible = False
            MovimientosCostosProduccionToolStripMenuItem1.Visible = False
            MovimientosCostosProduccionToolStripSeparator11.Visible = False
            ListadosMovimientosCostosToolStripMenuItem1.Visible = False
        End If

        ' The consumer point-of-sale button is shown or hidden from a per-company setting, not a
        ' per-machine one.
        If oConfiguracionLocalEmpresa.BOTON_PUNTO_VENTA = True Then
            PuntoVentaConsumidorFinalToolStripButton1.Visible = True
        Else
            PuntoVentaConsumidorFinalToolStripButton1.Visible = False
        End If

        ' The text has the form server\instance (database). For example, server A, instance B and
        ' database C give "A\B (C)".
        NombreBaseDatosToolStripStatusLabel2.Text = oConfiguracionLocal.SERVIDOR_SQLSERVER & "\" & oConfiguracionLocal.INSTANCIA_SQLSERVER & " (" & oConfiguracionLocal.NOMBRE_BASE_DATOS & ")"
        ' The database version is zero-padded to six digits, so version 90 is shown as "VER:
        ' 000090".
        VersionBaseDatosToolStripStatusLabel3.Text = "VER: " & Format(oVERSION.SELECT_VERSION(), "000000")

        ' RefreshBarraEstado runs after the status labels above have been filled.
        RefreshBarraEstado()

        ' The comparison is between strings, which works here because both sides are zero-padded
        ' to four digits. For example, "0090" < "0099" is true. The new value is saved before the
        ' message appears, so the notice shows only once per machine configuration.
        If oConfiguracionLocal.NOVEDADES_VERSION < "0099" Then
            oConfiguracionLocal.NOVEDADES_VERSION = "0099"
            oConfiguracionLocal.Grabar()

            oMessageBox.MostrarInformacion("Instaló una nueva versión." & vbNewLine & vbNewLine & "A continuación se abrirá el navegador para que ud. pueda leer las novedades.")
            System.Diagnostics.Process.Start("www.vendor.example/archivos/gt/VERSION 90.htm")
        End If

        ' Company settings can only turn these shared flags on here. They are never cleared in
        ' Load. Turning them off is left to Alt+End and Alt+Page Down.
        If oConfiguracionLocalEmpresa.PUBLIC_FLAG_COMPROBANTES_1001 = True Then
            PUBLIC_FLAG_COMPROBANTES_1001 = True
        End If
        If oConfiguracionLocalEmpresa.PUBLIC_FLAG_TIPO_INTERNO_2 = True Then
            PUBLIC_FLAG_TIPO_INTERNO_2 = True
        End If

        ' The pending-invoice-queue label appears only when at least one queued invoice is
        ' pending. A count of zero hides it.
        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 Then
            ColaVentasFacturasToolStripStatusLabel5.Visible = True
        Else
            ColaVentasFacturasToolStripStatusLabel5.Visible = False
        End If

    End Sub
#End Region

#Region "Eventos Generales"
    Private Sub frmMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only the Alt modifier is tested. Each recognised key sets e.Handled so the keystroke
        ' goes no further. Any other key falls through untouched.
        If e.Alt = True Then
            If e.KeyCode = Keys.Insert Then
                '*** MEZCLADO DE NOTAS DE DEBITO Y CREDITO EN COMPROBANTES DE TIPO PEDIDO
                PUBLIC_FLAG_COMPROBANTES_1001 = True
                Me.CTRLALTNSToolStripStatusLabel4.Visible = True
                MessageBox.Show("El filtro de tipo externo 1001 ha sido desactivado." & vbNewLine & "Pulse CTRL + ALT + FIN para restablecer el filtro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Handled = True
            ElseIf e.KeyCode = Keys.End Then
                ' Alt+End undoes Alt+Insert: it clears the 1001 flag and hides its status
                ' indicator.
                PUBLIC_FLAG_COMPROBANTES_1001 = False
                Me.CTRLALTNSToolStripStatusLabel4.Visible = False
                MessageBox.Show("El filtro de tipo externo 1001 ha sido reactivado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Home Then
                '*** FE DE COMP CTA CTE
                PUBLIC_FLAG_TIPO_INTERNO_2 = True
                Me.CTRLALTINIToolStripStatusLabel3.Visible = True
                MessageBox.Show("El filtro de tipo interno 2 ha sido desactivado." & vbNewLine & "Pulse CTRL + ALT + AV PAGE para restablecer el filtro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Next Then
                ' Keys.Next is the Page Down key. Alt+Page Down undoes Alt+Home: it clears the
                ' internal-type-2 flag and hides its indicator.
                PUBLIC_FLAG_TIPO_INTERNO_2 = False
                Me.CTRLALTINIToolStripStatusLabel3.Visible = False
                MessageBox.Show("El filtro de tipo interno 2 ha sido reactivado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Handled = True
            ElseIf e.KeyCode = Keys.F1 Then
                ' The help form's default instance is shown modally and disposed when it closes.
                ' Because it is disposed, the next Alt+F1 gets a fresh instance.
                Dim oForm As FormHelp1 = FormHelp1

                oForm.ShowDialog()
                oForm.Dispose()

                e.Handled = True
            End If
        End If
    End Sub
#End Region

#Region "Herramientas"
    Private Sub ConsultaAlWebSericeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaAlWebSericeToolStripMenuItem.Click
        ' The tool opens only when the permission check returns True. It also needs a web service
        ' type other than NINGUNO for the current CUIT; otherwise the handler shows an error and
        ' returns before creating any form.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "HERRAMIENTAS", "CONSULTAS AL WEB SERVICE") = True Then
            If oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(mDB.REGISTRO_CUIT) = TiposWebServicesEnum.NINGUNO Then
                MessageBox.Show("No ha configurado el Tipo de Web Service. Diríjase a Archivos->Parámetros->URL del Web Service", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim oForm As frmHerramientas_consultas_web_service

            ' Assigning the form's default instance reuses a window that is already open instead
            ' of creating a second one. Setting oForm to Nothing afterwards only drops the local
            ' reference and leaves the form open.
            oForm = frmHerramientas_consultas_web_service
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                ' A form becomes an MDI child only in MDI mode. Otherwise it opens as a separate
                ' top-level window.
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing
        End If
    End Sub
#End Region

#Region "Tesoreria"
    ''' <summary>
    ''' Clicking OrdenesPagoToolStripButton3 runs the payment-orders menu handler with the same
    ''' sender and arguments, so the button gets that handler's permission check and form.
    ''' </summary>
    Private Sub AsientosTesoreriaToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdenesPagoToolStripButton3.Click
        MovimientosTesoreriaOrdenesPagoToolStripMenuItem_Click(sender, e)
    End Sub
#End Region

#Region "Facturación"
    Private Sub MovimientosFacturacionListaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosVentasFacturasPorListaToolStripMenuItem.Click
        ' Menu paths passed to oSeguridad have the form system, section, option. Movements and
        ' tools are checked with INGRESO.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURACION POR LISTA") = True Then
            Dim oForm As frmMovimientos_ventas_facturas_listas

            oForm = frmMovimientos_ventas_facturas_listas
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing

        End If
    End Sub

    Private Sub RecuperarCAEPendienteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecuperarCAEPendienteToolStripMenuItem.Click
        ' CAE recovery is permission-checked under HERRAMIENTAS even though it sits in the
        ' invoicing region.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "HERRAMIENTAS", "RECUPERACION DE CAE") = True Then
            Dim oForm As frmHerramientas_recuperar_fe

            oForm = frmHerramientas_recuperar_fe
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing
        End If
    End Sub

    Private Sub ListadosVentasLibroVentasMonotributistasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Click
        ' Listing handlers check permission with IMPRIMIR rather than INGRESO, using the LISTADOS
        ' section of the menu path.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LIBRO DE VENTAS (SOLO MONOTRIBUTO)") = True Then
            Dim oForm As frmListados_movimientos_ventas_libro_ventas_monotributistas

            oForm = frmListados_movimientos_ventas_libro_ventas_monotributistas
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing

        End If
    End Sub
#End Region

#Region "Archivos"
    Private Sub ClientesToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripButton1.Click
        ' The customers toolbar button reuses the customers menu handler, so both entry points
        ' share one permission check and one form.
        ArchivosVentasClientesToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub ArchivosListasFacturacionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosListasFacturacionToolStripMenuItem1.Click
        ' The billing-lists form opens only when INGRESO returns True. If it is already open, its
        ' default instance is brought forward.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE FACTURACION") = True Then
            Dim oForm As frmArchivos_listas_facturacion

            oForm = frmArchivos_listas_facturacion
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing
        End If
    End Sub
#End Region

#Region "Listados"
    Private Sub ListadosVentasItemsVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasItemsVentaToolStripMenuItem.Click
        ' The items-of-sale listing follows the same pattern as the other listings: IMPRIMIR
        ' check, default instance, optional MDI parent, then show and focus.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE ITEMS DE VENTA") = True Then
            Dim oform As frmListados_archivos_items_venta

            oform = frmListados_archivos_items_venta
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oform.MdiParent = Me
            End If
            oform.Show()
            oform.Focus()
            oform = Nothing
        End If
    End Sub
    Private Sub ListadosVentasClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasClientesToolStripMenuItem.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE CLIENTES") = True Then
            Dim oForm As frmListados_archivos_clientes

            oForm = frmListados_archivos_clientes
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing
        End If
    End Sub
#End Region

#Region "Items de venta"
    Private Sub ItemsVentaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemsVentaToolStripButton.Click
        ' The items-of-sale toolbar button forwards to the files menu handler for items of sale,
        ' passing its own sender and arguments.
        ArchivosVentasItemsVentaToolStripMenuItem3_Click(sender, e)
    End Sub


    Private Sub ListadosTesoreriaCuentasTesoreriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosTesoreriaCuentasTesoreriaToolStripMenuItem.Click
        ' The treasury accounts listing is checked with IMPRIMIR under LISTADOS. It opens whether
        ' or not the treasury option is licensed, but Load hides its parent menu when that option
        ' is missing.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE CUENTAS DE TESORERIA") = True Then
            Dim oForm As frmListados_archivos_tesoreria_cuentas

            oForm = frmListados_archivos_tesoreria_cuentas
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                oForm.MdiParent = Me
            End If
            oForm.Show()
            oForm.Focus()
            oForm = Nothing
        End If
    End Sub

#End Region

End Class
