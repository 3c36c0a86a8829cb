' Event handlers of the main menu form that open the sales remitos, receipts, cash close, listing
' and master-file screens from menu items, toolbar buttons and a tree view. Most handlers follow
' one order. First comes a permission call, INGRESO or IMPRIMIR, with the user and a four-part
' path. Then any data preconditions are checked. Finally the target form's default instance is
' made an MDI child of this form when oConfiguracionLocal.INTERFAZ_MDI is set, shown and focused.
' Toolbar buttons and tree nodes call the menu handlers directly, so they pass the same checks.
' Several listings first ask before continuing when oCOLA_VENTAS_FACTURAS reports pending queued
' sales vouchers, and the cashier close resolves and validates a cash box number before handing it
' to its form.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Encripta_Lib.mEncriptar_lib
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT
Imports ZenlaNix

Partial Class frmMenu
    Inherits System.Windows.Forms.Form


#Region "MOVIMIENTOS"

    ''' <summary>
    ''' Opens sales remitos only after the permission call passes and at least one vendedor exists.
    ''' RemitosToolStripButton1 and the tree node NodoMovimientos_ventas_remitos both route through
    ''' this handler, so those checks cover every entry point.
    ''' </summary>
    Private Sub Movimientos_ventas_remitosToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Movimientos_ventas_remitosToolStripMenuItem6.Click

        ' INGRESO returning False ends the handler before any form is touched. The four strings
        ' form the path that identifies this option in the permission check, so they must match
        ' what that check expects exactly.
        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then
            Exit Sub
        End If

        'SI NO HAY VENDEDORES, NO CONTINUA
        If oTABLA_VENDEDORES.SELECT_COUNT() = 0 Then
            ' A zero count stops here with an error box, so the remitos form is never opened while
            ' the vendedores table is empty.
            MessageBox.Show("No hay registros en la tabla de vendedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' frmMovimientos_ventas_remitos is used as the form's default instance, so repeated clicks
        ' reuse the same window instead of creating another. Calling Show on an already visible
        ' form keeps it shown, and Focus moves input to it.
        With frmMovimientos_ventas_remitos
            ' The form becomes a child of this form only when INTERFAZ_MDI is True. Otherwise it
            ' opens as a separate top-level window.
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub


    ''' <summary>
    ''' Transportistas master file: the permission call, then the same default-instance,
    ''' MDI-if-configured, show-and-focus sequence used throughout this class.
    ''' </summary>
    Private Sub ArchivosTransportistasToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosTransportistasToolStripMenuItem6.Click

        If INGRESO(USUARIO, "GESTION", "ARCHIVOS", "TRANSPORTISTAS") = False Then
            Exit Sub
        End If

        With frmArchivos_transportistas1
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub


    '******************************************************************************************************************

    Private Sub RemitosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemitosToolStripButton1.Click
        ' Delegates to the menu handler, passing sender and e unchanged, so the toolbar button
        ' goes through the same permission and vendedores checks instead of copying them.
        Movimientos_ventas_remitosToolStripMenuItem6_Click(sender, e)
    End Sub

    '******************************************************************************************************************

    Private Sub ArchivosVendedoresToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosVendedoresToolStripMenuItem6.Click

        ' The vendedores file needs only the permission call. Unlike the sales movement screens,
        ' it is not blocked when the vendedores table is empty.
        If INGRESO(USUARIO, "GESTION", "ARCHIVOS", "VENDEDORES") = False Then
            Exit Sub
        End If

        With frmArchivos_vendedores
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub MovimientosTesoreriaRecibosXToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosTesoreriaRecibosXToolStripMenuItem.Click


        ' Receipts share this handler with RecibosToolStripButton2 and the tree node
        ' NodoMovimientos_ventas_recibosX, all gated by the same permission path.
        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "RECIBOS X") = False Then
            Exit Sub
        End If

        With frmMovimientos_recibos
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub RecibosToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecibosToolStripButton2.Click
        ' Routes to the receipts menu handler so its permission call also runs for the toolbar
        ' button.
        MovimientosTesoreriaRecibosXToolStripMenuItem6_Click(sender, e)
    End Sub

    '******************************************************************************************************************

    Private Sub ArchivosActividadesToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosActividadesToolStripMenuItem6.Click

        ' Actividades table: the permission call, then the standard open sequence.
        If INGRESO(USUARIO, "GESTION", "ARCHIVOS", "ACTIVIDADES") = False Then
            Exit Sub
        End If

        With frmArchivos_tabla_actividades
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub HerramientasComandosImpresoraFiscalToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasComandosImpresoraFiscalToolStripMenuItem6.Click

        ' No INGRESO or IMPRIMIR call runs before this form opens. It is shown modally, and a
        ' modal form cannot be an MDI child, so MdiParent is never set here, whatever INTERFAZ_MDI
        ' holds.
        With frmMovimientos_cierreZ
            .ShowDialog()
            ' Dispose runs once ShowDialog returns. Because this is a default instance, the next
            ' access creates a new form, so each use starts from a fresh window rather than
            ' leftover field values.
            .Dispose()
        End With

    End Sub

#End Region

#Region "LISTADOS"

    '******************************************************************************************************************

    Private Sub ListadosStockMayorizadoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosFaltantesStockMayorizadoToolStripMenuItem.Click

        ' Listing options here mostly use IMPRIMIR rather than INGRESO as their permission call,
        ' with the same contract: False ends the handler before the form is touched.
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE STOCK MAYORIZADO") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_stock
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub FacturacionToolºStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturacionToolStripButton.Click

        ' The facturación toolbar button reuses the facturación menu handler, the same one the
        ' tree node NodoMovimientos_ventas_facturación calls, so whatever checks that handler
        ' makes apply to all three.
        Movimientos_ventas_facturacion_ToolStripMenuItem_Click(sender, e)

    End Sub

    '******************************************************************************************************************

    Private Sub ErrorParametrosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErroresParametrosToolStripButton1.Click
        ' No permission call and no MdiParent assignment, so the diagnostics form always opens as
        ' its own top-level window, regardless of INTERFAZ_MDI.
        With frmHerramientas_diagnostico_parametros
            .Show()
            .Focus()
        End With
    End Sub

    '******************************************************************************************************************

    Private Sub Listados_movimientos_remitos_sin_facturarToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listados_movimientos_remitos_sin_facturarToolStripMenuItem6.Click


        ' Sales remitos without a factura: gated by IMPRIMIR, with no data preconditions before
        ' the form opens.
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "REMITOS DE VENTA SIN FACTURA") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_ventas_remitos_sin_facturar
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6.Click


        ' The permission call runs first, so a user without access never reaches the pending-queue
        ' question below.
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "FACTURAS DE VENTA SIN REMITIR") = False Then
            Exit Sub
        End If

        '********************************************************************************************************************
        'MODIFICACION HECHA EL 20170430
        '********************************************************************************************************************

        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
            ' When SELECT_CANTIDAD_PENDIENTES is above zero the user is asked whether to go on.
            ' The second button is the default, and only a No answer cancels. For example, 2
            ' pending gives the question, and No exits while any other answer opens the listing. A
            ' count of 0 skips the question.
            If MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." &
                           vbCrLf & vbCrLf &
                           "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > VENTAS > FACTURSA SIN REMITIR",
                           MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Reached either with no pending queued vouchers or after the user chose to continue past
        ' them.
        With frmListados_movimientos_ventas_facturas_sin_remitir
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6.Click


        '********************************************************************************************************************
        'MODIFICACION HECHA EL 20170430
        '********************************************************************************************************************

        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
            ' Same pending-queue question as the facturas-sin-remitir listing, with its own title.
            ' No permission call runs before it, so the queue question is the only gate before the
            ' form opens.
            If MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." &
                           vbCrLf & vbCrLf &
                           "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > ALMACENAMIENTO ELECTRONICA DE DUPLICADOS",
                           MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' The RG3685 listing form follows the INTERFAZ_MDI rule like the other listings.
        With frmListados_regimen_almacenamiento_duplicados_RG3685
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub tv_NodeMouseDoubleClick(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs)


        ' Dispatches on the node's Name string, which must match a Case exactly, including the
        ' accent in NodoMovimientos_ventas_facturación. A node whose name matches no Case does
        ' nothing. e is a TreeNodeMouseClickEventArgs, which derives from EventArgs, so it passes
        ' to the handlers' EventArgs parameters as is.
        Select Case e.Node.Name
            Case "NodoArchivosVentasClientes"
                ArchivosVentasClientesToolStripMenuItem_Click(sender, e)
            Case "NodoArchivosComprasProveedores"
                ArchivosComprasProveedoresToolStripMenuItem_Click(sender, e)
            Case "NodoArchivosVentasItemsVenta"
                ArchivosVentasItemsVentaToolStripMenuItem3_Click(sender, e)
            Case "NodoArchivosComprasConceptosGastos"
                ArchivosComprasConceptosGastosToolStripMenuItem_Click(sender, e)
            Case "NodoMovimientos_ventas_facturación"
                Movimientos_ventas_facturacion_ToolStripMenuItem_Click(sender, e)
            Case "NodoMovimientos_ventas_recibosX"
                MovimientosTesoreriaRecibosXToolStripMenuItem6_Click(sender, e)
            Case "NodoMovimientos_ventas_remitos"
                ' Double-clicking this node runs the same permission and vendedores checks as the
                ' remitos menu item, because it calls that handler rather than opening the form
                ' itself.
                Movimientos_ventas_remitosToolStripMenuItem6_Click(sender, e)
            Case "NodoMovimientosStockAsientos"
                MovimientosStockAsientosToolStripMenuItem_Click_1(sender, e)
            Case "NodoMovimientos_tesoreria_asientos_de_tesoreria"
                MovimientosTesoreriaAsientosToolStripMenuItem_Click_1(sender, e)
            Case "NodoMovimientos_tesoreria_conciliacion_bancaria"
                MovimientosTesoreriaConciliacionBancariaToolStripMenuItem_Click(sender, e)
            Case "NodoMovimientosComprasComprobantes"
                MovimientosComprasComprobantesToolStripMenuItem_Click(sender, e)
            Case "NodoMovimientos_compras_ordenes_pago"
                MovimientosTesoreriaOrdenesPagoToolStripMenuItem_Click(sender, e)
            Case "NodoMovimientos_compras_recepcion"
                MovimientosComprasRecepcionCompraToolStripMenuItem_Click(sender, e)
        End Select

    End Sub

    '******************************************************************************************************************

    Private Sub ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7.Click


        ' Purchase remitos without a factura: IMPRIMIR only. Unlike the sales-side listings, the
        ' queued sales vouchers are not checked here.
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "REMITOS DE COMPRA SIN FACTURA") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_compras_remitos_sin_facturar
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With



    End Sub

    '******************************************************************************************************************

    Private Sub ListadosMovimientosVentasRemitosToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosVentasRemitosToolStripMenuItem6.Click


        ' Sales remitos listing: IMPRIMIR, then the standard open, with no queue question.
        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "REMITOS DE VENTA") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_ventas_remitos
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With


    End Sub

    Private Sub HerramientasExtenderLicenciaDeUsoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AyudaExtenderLicenciaDeUsoToolStripMenuItem.Click
        ' The renewal screen of the licence type in use, as Main opens it: only the remote licence
        ' server grants a renewal.
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "FINGERPRINT" Then
            ' The TIPO_CONTOL_LICENCIA comparison is exact and case-sensitive under Visual Basic's
            ' default binary comparison, so any value other than FINGERPRINT in that exact case
            ' takes the Else branch.
            frmHabilitacionLicenciaUsoFingerprint.ShowDialog()
            ' Each licence form is shown modally and then disposed, so its default instance is
            ' rebuilt the next time this item is clicked.
            frmHabilitacionLicenciaUsoFingerprint.Dispose()
        Else
            frmHabilitacionLicenciaUso.ShowDialog()
            frmHabilitacionLicenciaUso.Dispose()
        End If
    End Sub

    '******************************************************************************************************************

    Private Sub Movimientos_ventas_tiquetZToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Movimientos_ventas_tiquetZToolStripMenuItem1.Click

        ' The tiquet Z form opens with no permission call and follows the INTERFAZ_MDI rule like
        ' the other non-modal screens.
        With frmMovimientos_pv_cierre_z
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

#End Region

    '******************************************************************************************************************

    Private Sub MiEstudioContableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiEstudioContableToolStripMenuItem.Click


        '********************************************************************************************************************
        'MODIFICACION HECHA EL 20170430
        '********************************************************************************************************************

        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
            ' Pending-queue question before the estudio contable listing. No permission call runs
            ' first, so this question is the only condition before the form opens.
            If MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." &
                           vbCrLf & vbCrLf &
                           "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > MI ESTUDIO",
                           MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If


        ' Opened only when the queue is empty or the user chose to ignore the pending vouchers.
        With frmListados_DDJJ_email_estudio_contable
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With


    End Sub


    '******************************************************************************************************************

    Private Sub ListadosArchivoAsientosXMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosArchivoAsientosXMLToolStripMenuItem.Click

        ' No permission call: the asientos XML listing opens directly under the INTERFAZ_MDI rule.
        With frmListados_contabilidad_archivos_asientos_xml
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub


    '******************************************************************************************************************


    Private Sub ArchivosContabilidadCuentasToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosContabilidadCuentasToolStripMenuItem1.Click

        ' Cuentas contables file: INGRESO, then the standard open sequence.
        If INGRESO(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS CONTABLES") = False Then
            Exit Sub
        End If

        With frmArchivos_contabilidad_cuentas
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************


    '******************************************************************************************************************

    Private Sub ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1.Click

        ' Uses INGRESO rather than IMPRIMIR, then asks about pending queued sales vouchers. Both
        ' gates must pass, with the permission call first, so a denied user never sees the queue
        ' question.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "CONCEPTOS VENDIDOS POR CLIENTE") = False Then
            Exit Sub
        End If

        '********************************************************************************************************************
        'MODIFICACION HECHA EL 20170430
        '********************************************************************************************************************

        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
            If MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." &
                           vbCrLf & vbCrLf &
                           "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > VENTAS > CONCEPTOS VENDIDOS",
                           MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Reached only after both the permission call and the queue question let the handler
        ' through.
        With frmListados_movimientos_conceptos_por_cliente
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub


    '******************************************************************************************************************


    Private Sub ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1.Click

        ' Proveedor-side counterpart of the conceptos listing. It has only the permission call and
        ' does not consult the sales voucher queue.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "CONCEPTOS COMPRADOS POR PROVEEDOR") = False Then
            Exit Sub
        End If


        With frmListados_movimientos_conceptos_por_proveedor
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With


    End Sub

    '******************************************************************************************************************

    Private Sub MovimientosCierreCajaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosCierreCajaToolStripMenuItem.Click

        ' Administrator cash close needs only the permission call. Unlike the cashier close below,
        ' no box number is resolved or validated before the form opens.
        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (ADMINISTRADORES)") = False Then
            Exit Sub
        End If

        With frmMovimientos_tesoreria_cierres_caja1
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With


    End Sub


    '******************************************************************************************************************

    Private Sub ArchivosContabilidadImputacionesToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosContabilidadImputacionesToolStripMenuItem1.Click

        ' Imputaciones contables file: INGRESO, then the standard open sequence.
        If INGRESO(USUARIO, "GESTION", "ARCHIVOS", "IMPUTACIONES CONTABLES") = False Then
            Exit Sub
        End If

        With frmArchivosImputacionesContables
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub MovimientosPresupuestosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosPresupuestosVentasToolStripMenuItem1.Click


        ' Presupuestos de venta: permission first, then the vendedores precondition gathered as
        ' text below.
        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then
            Exit Sub
        End If

        'SI NO HAY VENDEDORES, NO CONTINUA
        Dim ERROR_DETECTADO As String = ""

        ' Precondition messages accumulate in ERROR_DETECTADO, each followed by two line breaks,
        ' so several failed checks can be reported together in one box.
        If oTABLA_VENDEDORES.SELECT_COUNT() = 0 Then
            ERROR_DETECTADO += "No hay registros en la tabla de vendedores." & vbCrLf & vbCrLf
        End If

        ' Length is an Integer used as a Boolean condition: 0 is False and any positive length is
        ' True. An empty vendedores table adds a message, giving a non-zero length, so the box is
        ' shown and the handler exits. With no message the form opens.
        If ERROR_DETECTADO.Length Then
            MessageBox.Show(ERROR_DETECTADO, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        With frmMovimientos_ventas_presupuestos
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With


    End Sub

    '******************************************************************************************************************

    Private Sub CirreDeCajacajeroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirreDeCajacajeroToolStripMenuItem.Click

        ' Cashier close opens only for a box number that exists and belongs to this local
        ' database. The number is resolved in order from configuration, then the picker, then the
        ' picker again if the box is not found.
        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)") = False Then
            Exit Sub
        End If

        Dim NUMERO_CAJA As Short

        ' Short.MinValue marks a box number not set in oConfiguracionLocalEmpresa. Any other value
        ' is taken as is and still goes through the EXISTE check below.
        If oConfiguracionLocalEmpresa.NUMERO_CAJA <> Short.MinValue Then
            NUMERO_CAJA = oConfiguracionLocalEmpresa.NUMERO_CAJA
        Else
            ' The picker is asked for a box. NUMERO equal to 0 after Buscar is treated as no
            ' selection and ends the handler silently, with no message.
            oBuscar_numero_cajas.Buscar(True, 0)

            If oBuscar_numero_cajas.NUMERO = 0 Then
                Exit Sub
            End If

            NUMERO_CAJA = oBuscar_numero_cajas.NUMERO
        End If

        ' A configured or picked number that EXISTE does not find sends the user to the picker
        ' once more. For example, the configuration holds 3, EXISTE(3) is False and the user picks
        ' 5, so 5 moves on to the local-database check.
        If oTABLA_CAJAS.EXISTE(NUMERO_CAJA) = False Then
            oBuscar_numero_cajas.Buscar(True, 0)

            If oBuscar_numero_cajas.NUMERO = 0 Then
                Exit Sub
            End If

            NUMERO_CAJA = oBuscar_numero_cajas.NUMERO
        End If

        ' The box's number from SELECT_NUMERO_LOCAL must equal P_NUMERO_LOCAL. Otherwise an error
        ' names the other number and nothing opens, so a box registered to another local database
        ' cannot be closed from here. The value is queried a second time to build the message
        ' text.
        If oTABLA_CAJAS.SELECT_NUMERO_LOCAL(NUMERO_CAJA) <> P_NUMERO_LOCAL Then
            oMessageBox.MostrarError(
                "El número de base de datos local de la caja seleccionada (" & oTABLA_CAJAS.SELECT_NUMERO_LOCAL(NUMERO_CAJA) & " no coincide con la base de datos actual.",
                "MOVIMIENTOS > TESORERIA > CIERRE DE CAJA > Cerrar",
                "Los cierres de caja de la caja seleccionada debe realizarse en la respectiva sucursal y/o punto de venta y/o base de datos.",
                Nothing)
            Exit Sub
        End If

        With frmMovimientos_tesoreria_cierres_caja_cajeros
            'Ojo
            .PRAMETRO_NUMERO_CAJA = NUMERO_CAJA
            ' PRAMETRO_NUMERO_CAJA is assigned on the default instance before Show, so the number
            ' is in place when the form is shown.
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub


    '******************************************************************************************************************

    Private Sub MovimientosPedidosVentaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosPedidosVentaToolStripMenuItem1.Click

        ' Pedidos de venta: the permission call, then the same vendedores guard used for remitos.
        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA") = False Then
            Exit Sub
        End If

        'SI NO HAY VENDEDORES, NO CONTINUA
        If oTABLA_VENDEDORES.SELECT_COUNT() = 0 Then
            ' Same empty-vendedores guard as the remitos handler. It shows a direct message box
            ' instead of the accumulated-text pattern of presupuestos.
            MessageBox.Show("No hay registros en la tabla de vendedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmMovimientos_ventas_pedidos
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With

    End Sub


    '******************************************************************************************************************

    Private Sub ListadosMovimientosPedidosPendientesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosPedidosPendientesToolStripMenuItem1.Click

        ' Pedidos sin imputación listing: uses INGRESO as its permission call and has no queue
        ' check.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "LISTADO DE PEDIDOS SIN IMPUTACION") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_ventas_pedidos_sin_imputar
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With


    End Sub

    '******************************************************************************************************************

    Private Sub ListadosYerbaMateResumenDeCuentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosYerbaMateResumenDeCuentaToolStripMenuItem.Click


        ' Resumen de cuenta de productor: INGRESO, then an open that ignores INTERFAZ_MDI.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PRODUCTOR") = False Then
            Exit Sub
        End If

        With frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores
            ' Unlike most handlers in this class, this one sets MdiParent unconditionally, so this
            ' form is an MDI child of this form even when INTERFAZ_MDI is False.
            .MdiParent = Me
            .Show()
            .Focus()
        End With


    End Sub

    '******************************************************************************************************************

    Private Sub ProduccionTiquesDeBásculaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosYerbaMateTiquesDeBásculaToolStripMenuItem.Click


        ' Grouped tiques de báscula listing: INGRESO with its own path string, then an
        ' unconditional MDI open.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA AGRUPADOS") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_compras_tiques_bascula
            ' MdiParent is set without checking INTERFAZ_MDI, like the other báscula listings.
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub TiquesDeBásculaPorMateriaPrimaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem.Click

        ' Tiques de báscula by materia prima: INGRESO, then the same unconditional MDI open.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA") = False Then
            Exit Sub
        End If

        With frmListados_movimientos_compras_materia_prima
            ' Always an MDI child, whatever INTERFAZ_MDI holds.
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    '******************************************************************************************************************

    Private Sub TiquesDeBásculaPorCuadrilleroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem.Click

        ' Tiques de báscula by cuadrillero: INGRESO, then the unconditional MDI open that closes
        ' this class's handler list.
        If INGRESO(USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR CUADRILLERO") = False Then
            Exit Sub
        End If


        With frmListados_movimientos_compras_tiques_bascula_cuadrillero
            ' As in the other báscula listings, MdiParent is assigned without checking
            ' INTERFAZ_MDI.
            .MdiParent = Me
            .Show()
            .Focus()
        End With


    End Sub

End Class
