' Handles the main window's menu and toolbar clicks, mostly by checking the current user's right
' for a "GESTION" section and option, then opening the matching child form. Report options ask
' oSeguridad.IMPRIMIR for the print right. File-maintenance, movement, help and security options
' ask INGRESO for the entry right. Before most sales-based reports open, the count of pending
' sales vouchers in the queue is read, and the user must confirm continuing when it is above zero.
' Child forms are attached to this window only when the local configuration selects the MDI
' interface, then shown and focused.
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#Region "MENU --> LISTADOS"
    ''' <summary>
    ''' Sales VAT book report. Everything depends on the print right for option "LIBRO IVA VENTAS".
    ''' When IMPRIMIR returns False the handler ends without showing a form or a message of its own.
    ''' </summary>
    Private Sub ListadosVentasLibroIVAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasLibroIVAToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LIBRO IVA VENTAS") Then
            ' The queue count is read on every click, so it reflects vouchers still unresolved at
            ' that moment. With 0 the prompt is skipped and the form opens at once. With, say, 3
            ' pending vouchers the user is asked first.
            If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
                ' Button2 is the default, so pressing Enter picks the second button rather than
                ' the first. Only a No result aborts. Any other DialogResult falls through and
                ' opens the report anyway.
                If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine & "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > LIBRO IVA", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' The same block shape recurs in nearly every handler below: optionally set the MDI
            ' parent, then Show and Focus.
            With frmListados_movimientos_ventas_libro_iva
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    ' When the flag is on, this window must be an MDI container, since WinForms
                    ' rejects an MdiParent that is not one. When the flag is off the form opens as
                    ' a separate top-level window.
                    .MdiParent = Me
                End If
                ' Show on a form object that is already visible does not open a second window.
                ' Together with Focus, a repeated click on the menu item brings the existing
                ' window forward.
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Maintenance screens ask INGRESO, the entry right, under section "ARCHIVOS" instead of the
    ''' print right used by reports. Granting one right does not grant the other.
    ''' </summary>
    Private Sub ArchivosComprasProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosComprasProveedoresToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "PROVEEDORES") Then
            With frmArchivos_proveedores
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Payment-order entry screen, gated by the entry right under section "MOVIMIENTOS" rather than
    ''' "ARCHIVOS".
    ''' </summary>
    Private Sub MovimientosTesoreriaOrdenesPagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosTesoreriaOrdenesPagoToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PAGO") Then
            With frmMovimientos_ordenes_pago
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Asks the version web service for the latest published version, without a permission check.
    ''' Every failure, including network or endpoint errors, is caught below and shown to the user.
    ''' </summary>
    Private Sub ControlDeVersionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlDeVersionesToolStripMenuItem.Click
        Try
            ' A new proxy is built on each click, so a changed wsVERSION setting takes effect
            ' without restarting.
            Dim oVersion As New wsVERSIONES.VERSIONES

            ' The Url is taken from local configuration before VersionGT is read, so the answer
            ' comes from the configured endpoint.
            oVersion.Url = ZenlaNix.oConfiguracionLocal.wsVERSION
            MessageBox.Show("Última versión publicada " & oVersion.VersionGT, "Respuesta de Fénix Web Service", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Only the exception message is shown and nothing is rethrown, so a failed call leaves
            ' the main window usable.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub ArchivosSalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosSalirToolStripMenuItem.Click
        ' Closes the main window through the normal WinForms close sequence, so any closing
        ' handlers attached to it still run.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Purchase-invoice report. Unlike the sales reports it does not consult the pending sales
    ''' queue, since purchases are not held in that queue.
    ''' </summary>
    Private Sub ListadosMovimientosCompraFacturasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosCompraFacturasToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "FACTURAS DE COMPRA") Then
            With frmListados_movimientos_compras_facturas
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Purchase invoices grouped by expense concept, gated by the print right "FACTURAS DE COMPRA
    ''' POR CONCEPTO".
    ''' </summary>
    Private Sub ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "FACTURAS DE COMPRA POR CONCEPTO") Then
            With frmListados_movimientos_compras_por_concepto
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Expense-concept maintenance. It needs the entry right, while the matching printed listing
    ''' further down needs the print right.
    ''' </summary>
    Private Sub ArchivosComprasConceptosGastosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosComprasConceptosGastosToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "CONCEPTOS DE GASTO") Then
            With frmArchivos_compras_conceptos_gastos
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Purchase VAT book. It opens without any queue prompt, in contrast to the sales VAT book
    ''' above.
    ''' </summary>
    Private Sub ListadosComprasLibroIVAToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosComprasLibroIVAToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LIBRO IVA COMPRAS") Then
            With frmListadosMovimientosComprasLibroIVA
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Supplier debt summary, gated by the print right "RESUMEN DE DEUDA DE PROVEEDORES".
    ''' </summary>
    Private Sub ListadosComprasResumenDeudaProveedoresToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosComprasResumenDeudaProveedoresToolStripMenuItem2.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "RESUMEN DE DEUDA DE PROVEEDORES") Then
            With frmListados_movimientos_compras_resumen_deuda
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Supplier listing. It uses the print right, while the supplier maintenance screen above uses
    ''' the entry right for "PROVEEDORES".
    ''' </summary>
    Private Sub ListadosArchivosProveedoresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosArchivosProveedoresToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE PROVEEDORES") Then
            With frmListados_archivos_proveedores
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sales invoices by sale item. Because it reads sales data it repeats the pending-queue
    ''' confirmation before opening.
    ''' </summary>
    Private Sub ListadosVentasFacturasPorItemToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasFacturasPorItemToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE FACTURAS POR ITEMS DE VENTA") Then
            If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
                ' The prompt caption differs per report, so the user can tell which option raised
                ' the warning. The message text and the default button stay the same.
                If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine & "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > LISTADO DE FACTURAS POR ITEM", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            With frmListados_movimientos_ventas_por_item
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Printed list of expense concepts, paired with the maintenance screen reached through
    ''' ArchivosComprasConceptosGastosToolStripMenuItem.
    ''' </summary>
    Private Sub ListadosComprasArchivosConceptos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosComprasArchivosConceptos.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE CONCEPTOS DE GASTO") Then
            With frmListados_archivos_conceptos_gasto
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Supplier account statement, gated by the print right "RESUMEN DE CUENTA DE PROVEEDORES".
    ''' </summary>
    Private Sub ListadosComprasResumenCuentaProveedoresToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosComprasResumenCuentaProveedoresToolStripMenuItem3.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PROVEEDORES") Then
            With frmListados_movimientos_compras_resumen_cuenta
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Customer maintenance screen, gated by the entry right for "CLIENTES".
    ''' </summary>
    Private Sub ArchivosVentasClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosVentasClientesToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "CLIENTES") Then
            With frmArchivos_clientes
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sale-item maintenance screen, gated by the entry right for "ITEMS DE VENTA".
    ''' </summary>
    Private Sub ArchivosVentasItemsVentaToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosVentasItemsVentaToolStripMenuItem3.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") Then
            With frmArchivos_items_venta
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Customer debt summary. It is built from sales data, so the pending-queue confirmation runs
    ''' first.
    ''' </summary>
    Private Sub ListadosVentasResumenDeudaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasResumenDeudaToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "RESUMEN DE DEUDA DE CLIENTES") Then
            If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
                If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine & "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > VENTAS > RESUMEN DE DEUDA", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            With frmListados_movimientos_ventas_resumen_deuda
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Customer account statement, with the same queue confirmation as the other sales reports.
    ''' </summary>
    Private Sub ListadosMovimientosVentasResumenCuentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosVentasResumenCuentaToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE CLIENTES") Then
            If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
                If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine & "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > VENTAS > RESUMEN DE CUENTA", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            With frmListados_movimientos_ventas_resumen_cuenta
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Third-party cheque report. The form is reached through the name ending in 1, not through a
    ''' name matching the menu item.
    ''' </summary>
    Private Sub ListadosTesoreriaChequesTercerosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosTesoreriaChequesTercerosToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE CHEQUES DE TERCEROS") Then
            With frmListados_movimientos_tesoreria_cheques_terceros1
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Own-cheque report, gated by the print right "LISTADO DE CHEQUES PROPIOS".
    ''' </summary>
    Private Sub ListadosTesoreriaChequesPropiosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosTesoreriaChequesPropiosToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE CHEQUES PROPIOS") Then
            With frmListados_movimientos_tesoreria_cheques_propios
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' The method name mentions a movements sheet, but its Handles clause binds it to the treasury
    ''' journal item. The permission key is "DIARIO DE TESORERIA".
    ''' </summary>
    Private Sub ListadosTesoreriaPlanillaMovimientosToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "DIARIO DE TESORERIA") Then
            With frmListados_movimientos_tesoreria_diario
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Treasury ledgers report, gated by the print right "MAYORES DE TESORERIA".
    ''' </summary>
    Private Sub ListadosTesoreriaMayoresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosTesoreriaMayoresToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "MAYORES DE TESORERIA") Then
            With frmListados_movimientos_tesoreria_mayor
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sales invoice listing. The queue is checked after the permission, so a user without the
    ''' right never sees the prompt.
    ''' </summary>
    Private Sub ListadosVentasFacturasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasFacturasToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE FACTURAS DE VENTA") Then
            If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
                If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine & "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > VENTAS > FACTURAS", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            With frmListados_movimientos_ventas_facturas
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Receipts report. It opens without the pending sales-queue confirmation, unlike the
    ''' invoice-based sales reports.
    ''' </summary>
    Private Sub ListadosVentasRecibosXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosVentasRecibosXToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE RECIBOS X") Then
            With frmListados_movimientos_ventas_recibos
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Payment-order listing. It uses the print right, while entering payment orders uses the entry
    ''' right under "MOVIMIENTOS".
    ''' </summary>
    Private Sub ListadosComprasOrdenesPagoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosComprasOrdenesPagoToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE ORDENES DE PAGO") Then
            With frmListados_movimientos_compras_ordenes_pago
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, decides the trigger: this runs for the DDJJ
    ''' gross-income item under the print right "DDJJ - INGRESOS BRUTOS".
    ''' </summary>
    Private Sub IngresosBrutosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosDDJJIngresosBrutosToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "DDJJ - INGRESOS BRUTOS") Then
            With frmListados_movimientos_ingresos_brutos
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button forwards to the purchase-vouchers menu handler, so the button and the
    ''' menu item share one code path.
    ''' </summary>
    Private Sub ComprobantesCompraToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprobantesCompraToolStripButton1.Click
        MovimientosComprasComprobantesToolStripMenuItem_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Maintenance of VAT perception regimes, gated by the entry right under "ARCHIVOS". The form
    ''' is reached through the name ending in 1.
    ''' </summary>
    Private Sub ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "REGIMENES DE PERCEPCION DE IVA") Then
            With frmArchivos_compras_regimenes_percepcionIVA1
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' The permission key is "DDJJ - IVA F731", while the form and the prompt caption refer to
    ''' F.2002. A user needs the right granted under the F731 key to open it.
    ''' </summary>
    Private Sub ListadosMovimientosIVAF2002ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosIVAF2002ToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "DDJJ - IVA F731") Then
            If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES > 0 Then
                If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine & "Ignorar y continuar?", "LISTADOS > MOVIMIENTOS > VENTAS > F.2002", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            With frmListados_ddjj_movimientos_IVA_F2002
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Download dialog, gated by the entry right under section "AYUDA". ShowDialog blocks the main
    ''' window until it closes, and no MdiParent is set because a modal form cannot be an MDI child.
    ''' </summary>
    Private Sub AyudaDescargarActualizaciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaDescargarActualizaciónToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "AYUDA", "DESCARGAR ACTUALIZACION") Then
            frmDescargaSetup.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Same web-service query as the version-control item, but it also shows ResumenVersionGT on a
    ''' second line under the version text.
    ''' </summary>
    Private Sub AyudaUltimaVersionToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaUltimaVersionToolStripMenuItem3.Click
        Try
            Dim oVersion As New wsVERSIONES.VERSIONES

            oVersion.Url = ZenlaNix.oConfiguracionLocal.wsVERSION
            ' Both values are read inside the Try, so a failure on either one shows only the error
            ' box and no partial version text.
            MessageBox.Show("Última versión publicada " & oVersion.VersionGT & vbNewLine & oVersion.ResumenVersionGT, "Respuesta del Web Service Fénix", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Page-numbering tool. It never gets an MdiParent, whatever INTERFAZ_MDI says, so it always
    ''' opens as a top-level window.
    ''' </summary>
    Private Sub ListadosHerramientaNumeracionHojasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosHerramientaNumeracionHojasToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "HERRAMIENTA DE NUMERACION DE HOJAS") Then
            With frmListados_numerar_hojas
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' It carries no Handles clause, so it runs only when wired with AddHandler or called directly.
    ''' When it runs it forwards to the pending-CAE recovery handler.
    ''' </summary>
    Private Sub RecuperarCAEToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RecuperarCAEPendienteToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' No permission check and no form: the item only shows a notice pointing the user to the DDJJ
    ''' IVA Digital option.
    ''' </summary>
    Private Sub ListadosDDJJRG3685ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ListadosRegimenInformativoRG3685ToolStripMenuItem3.Click
        Fenix_Mensajes_Pantalla.oMessageBox.MostrarExclamacion("Ingresar por la opción DDJJ -IVA Digital", "MENU > LISTADOS > DDJJ - RG 3685")
    End Sub

    ''' <summary>
    ''' Report cross-checking receipts against invoices, gated by the print right "CONTROL DE
    ''' RECIBOS X POR FACTURA". It skips the queue prompt.
    ''' </summary>
    Private Sub ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "CONTROL DE RECIBOS X POR FACTURA") Then
            With frmListados_movimientos_ventas_control_facturas_recibos
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
#End Region

#Region "MENU --> MOVIMIENTOS"
    ''' <summary>
    ''' Sales invoicing screen. Once the entry right is granted, it also refuses to open while the
    ''' vendor table is empty, because an invoice is expected to name a vendor.
    ''' </summary>
    Private Sub Movimientos_ventas_facturacion_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Movimientos_ventas_facturacion_ToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            ' Problems are collected into one message so more checks can be appended and reported
            ' together. Right now only the vendor check feeds it.
            Dim mMENSAJE As String = ""

            ' Example: SELECT_COUNT returns 0, so the message gets the empty-table text, the error
            ' box is shown and the form never opens. Any count of 1 or more leaves the message
            ' empty.
            If Fenix_Datos_GT.oTABLA_VENDEDORES.SELECT_COUNT = 0 Then
                mMENSAJE = mMENSAJE & "No hay registros en la tabla de vendedores." & vbNewLine & vbNewLine
            End If

            ' An empty message means every precondition passed. Any text means at least one
            ' failed, and the handler stops before the form is touched.
            If mMENSAJE.Length <> 0 Then
                MessageBox.Show(mMENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            With frmMovimientos_ventas_facturacion
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
#End Region

#Region "MENU --> LISTADOS"
    ''' <summary>
    ''' This sits in the listings region but opens item-family maintenance, so it asks the entry
    ''' right under "ARCHIVOS", not the print right.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") Then
            With frmArchivos_familias
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' The method name mentions rubros, but the Handles clause binds it to the family-of-items
    ''' listing, gated by the print right "LISTADO DE FAMILIA DE ITEMS".
    ''' </summary>
    Private Sub ListadosArchivosRubrosToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosArchivosFamiliasItemsVentaToolStripMenuItem5.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.IMPRIMIR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE FAMILIA DE ITEMS") Then
            With frmListados_archivos_familia_items_venta
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Price-list maintenance, gated by the entry right for "LISTAS DE PRECIOS".
    ''' </summary>
    Private Sub ArchivosListasPrecioToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosListasPreciosToolStripMenuItem5.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") Then
            With frmArchivos_listas_precios
                'Si es SDI debo setear el Parent
                If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
#End Region

#Region "MENU --> SEGURIDAD"
    Private Sub SeguridadAdministracionDeUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguridadAdministracionDeUsuariosToolStripMenuItem.Click
        ' User administration runs inside the security component only after the entry right for
        ' "ADMINISTRACION" under "SEGURIDAD" is granted.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.INGRESO(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "SEGURIDAD", "ADMINISTRACION") Then
            Fenix_Seguridad_SQLServer_GT.oSeguridad.AbmUsuarios()
        End If
    End Sub
    Private Sub SeguridadLoginToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguridadLoginToolStripMenuItem.Click
        ' Login starts from the user name stored in local configuration, not from the user
        ' currently shown in the status bar.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.Login(ZenlaNix.oConfiguracionLocal.USUARIO) Then
            ' The status label is refreshed from mDB.USUARIO only when Login returns True. A
            ' failed or cancelled login leaves the previous name on screen.
            UsuarioToolStripStatusLabel.Text = Fenix_Datos_GT.mDB.USUARIO
        End If
    End Sub
#End Region

#Region "MENU --> AYUDA"
    ''' <summary>
    ''' The method name speaks of system information, but the Handles clause binds it to the licence
    ''' item. It opens with no permission check.
    ''' </summary>
    Private Sub AyudaInformaciónDelSistemaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaLicenciaToolStripMenuItem.Click
        With frmAyudaInformacionSistema
            ' ShowDialog blocks until the dialog closes, so the Dispose on the next line runs only
            ' after the user is done with it.
            .ShowDialog()
            ' WinForms does not dispose a form closed after ShowDialog, so it is released here
            ' explicitly. The disposed object must not be shown again.
            .Dispose()
        End With
    End Sub
#End Region


#End Region

End Class
