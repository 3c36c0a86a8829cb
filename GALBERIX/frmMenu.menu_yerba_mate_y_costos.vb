' Menu handlers that open the yerba mate, purchasing, stock, treasury, cost, production and sales
' forms from the main window. Most handlers first ask oSeguridad whether mDB.USUARIO may use a
' named option under "GESTION" and a section such as "LISTADOS", "ARCHIVOS" or "MOVIMIENTOS", and
' do nothing unless the answer is True. Several handlers open their form with no such check. Each
' target form is reached through its VB default instance, so a repeat click reuses the same window
' while it is open. That window is made an MDI child of this form either always or only when
' oConfiguracionLocal.INTERFAZ_MDI is True, then shown and focused. RefreshBarraEstado separately
' writes the configured warehouse and cash-register numbers into the status bar.
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Private Sub TiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem.Click

        ' The fourth argument names the option being checked, and it must match the permission
        ' name exactly. When INGRESO returns anything but True, the click has no visible effect
        ' and no message is shown here.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA - POR LIQUIDACION DE COMPRA - POR CUADRILLERO") = True Then
            ' Referring to the form by its class name uses VB's default instance. The same window
            ' comes back on each click while it stays open, and a fresh one is created after it
            ' has been closed and disposed.
            With frmListados_movimientos_compras_tiques_por_liquidacion_por_cuadrillero
                ' This assignment is unconditional, so this listing opens inside the main window
                ' regardless of INTERFAZ_MDI. Setting MdiParent only succeeds when frmMenu is an
                ' MDI container.
                .MdiParent = Me
                .Show()
                ' Show leaves an already open form as it is, so Focus is what moves input back to
                ' an existing window on a repeat click.
                .Focus()
            End With
        End If

    End Sub

    Private Sub YerbaMateListadosTiquesBásculaParaLiquidarComprasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem.Click

        ' Same gate-then-open sequence as above, checked against the option "LISTADO DE TIQUES DE
        ' BASCULA PARA LIQUIDAR COMPRAS", with the form always nested in this window.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA PARA LIQUIDAR COMPRAS") = True Then
            With frmListados_movimientos_compras_tiques_bascula_para_liquidacion
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub YerbaMateMateriaPrimaToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateMateriaPrimaToolStripMenuItem.Click

        ' Each of the three materia prima listings below has its own option name, so a user can be
        ' allowed one listing and refused another.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE MATERIA PRIMA") = True Then
            With frmListados_archivos_materia_prima
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub YerbaMateListadosMateriaPrimaPorProductorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE MATERIA PRIMA POR PRODUCTOR") = True Then
            With frmListados_archivos_materia_prima_por_productor
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub YerbaMateListadosProductoresPorMateriaPrimaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE PRODUCTORES POR MATERIA PRIMA") = True Then
            With frmListados_archivos_proveedores_por_materia_prima
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3.Click

        ' No oSeguridad call is made before this listing opens, so the form opens for anyone who
        ' can click the menu item.
        With frmListados_movimientos_compras_control_facturas_pago

            ' When INTERFAZ_MDI is False, MdiParent is left unset and the form opens as a separate
            ' top-level window. When it is True, the form is nested inside this one.
            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If

            .Show()
            .Focus()

        End With

    End Sub

    Private Sub YerbaMateListadosMovimientosResumenDeudaCuadrillerosToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3.Click

        ' The option checked here is "RESUMEN DE DEUDA DE CUADRILLERO", while the next handler
        ' checks "RESUMEN DE CUENTA DE CUADRILLERO". This lets the debt summary and the account
        ' summary be granted independently.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "RESUMEN DE DEUDA DE CUADRILLERO") = True Then
            With frmYerba_mate_listados_movimientos_compras_resumen_deuda_cuadrilleros

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With

        End If

    End Sub

    Private Sub YerbaMateListadosResumenCuentaCuadrillerosToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3.Click
        ' Identical flow to the debt summary above, differing only in the option name and the form
        ' opened.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE CUADRILLERO") = True Then
            With frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With

        End If

    End Sub


    Private Sub YerbaMateArchivosCuadrillerosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosYerbaMateCuadrillerosToolStripMenuItem.Click

        ' The ARCHIVOS entries for cuadrilleros, chacras and básculas are checked under the
        ' "ARCHIVOS" section and always open as MDI children, without consulting INTERFAZ_MDI.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "CUADRILLEROS") = True Then
            With frmArchivos_cuadrilleros
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub ArchivosYerbaMateChacrasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosYerbaMateChacrasToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "CHACRAS") = True Then
            With frmArchivos_chacras
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub ArchivosYerbaMateBásculasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosYerbaMateBásculasToolStripMenuItem.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "BASCULAS") = True Then
            With frmArchivos_basculas
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If

    End Sub

    Private Sub MovimientosComprasComprobantesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovimientosComprasComprobantesToolStripMenuItem.Click

        ' Unlike the yerba mate file forms above, purchase vouchers open nested only when
        ' INTERFAZ_MDI is True.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") = True Then
            With frmMovimientos_compras_facturas

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub MovimientosComprasRecepcionCompraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub MovimientosStockAsientosToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles MovimientosStockAsientosToolStripMenuItem.Click

        ' Stock entries are gated by INGRESO under "MOVIMIENTOS" with the option "ASIENTOS DE
        ' STOCK".
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE STOCK") = True Then
            With frmMovimientos_stock_transacciones

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub MovimientosTesoreriaAsientosToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles MovimientosTesoreriaAsientosToolStripMenuItem.Click

        ' Treasury entries follow the same pattern as stock entries, with the option "ASIENTOS DE
        ' TESORERIA".
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE TESORERIA") = True Then
            With frmMovimientos_tesoreria_transacciones

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub MovimientosTesoreriaConciliacionBancariaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovimientosTesoreriaConciliacionBancariaToolStripMenuItem.Click
        ' This handler consults IMPRIMIR rather than INGRESO, so opening the bank reconciliation
        ' form depends on the user's print right for "CONCILIACION BANCARIA" under MOVIMIENTOS.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CONCILIACION BANCARIA") = True Then

            With frmMovimientos_tesoreria_conciliacion_banco
                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub ArchivosCuentasTesoreriaToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles ArchivosCuentasTesoreriaToolStripMenuItem.Click

        ' Treasury accounts are checked under "ARCHIVOS", and MDI nesting follows INTERFAZ_MDI.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "CUENTAS DE TESORERIA") = True Then
            With frmArchivos_cuentas_tesoreria

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub MovimientosAsientosDeCostoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovimientosAsientosDeCostoToolStripMenuItem.Click

        ' Cost entries open with no permission check, but MDI attachment still follows
        ' INTERFAZ_MDI.
        With frmMovimientos_costos_asientos

            If oConfiguracionLocal.INTERFAZ_MDI = True Then
                .MdiParent = Me
            End If

            .Show()
            .Focus()

        End With

    End Sub

    Private Sub ArchivosCostosCuentasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosCostosCuentasToolStripMenuItem.Click

        ' The cost accounts, cost centers, purchase orders, cost listings and F404 listing below
        ' skip both the permission check and the INTERFAZ_MDI test. They always open as MDI
        ' children.
        With frmArchivos_cuentas_costos
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ArchivosCostosCentrosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosCostosCentrosToolStripMenuItem.Click

        With frmArchivos_costos_centros_costo
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub MovimientosComprasOrdenesDeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovimientosComprasOrdenesDeToolStripMenuItem.Click

        With frmMovimientos_compras_ordenes_compra
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub SalirToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton1.Click

        ' Closing this form also closes the MDI child forms nested in it, because Windows Forms
        ' closes MDI children along with their parent.
        Me.Close()

    End Sub

    Private Sub ListadosMovimientosCostosCostoTotalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem.Click

        ' The total cost report opens directly, with no oSeguridad call.
        With frmListados_movimientos_costos_costo_total
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ListadosArchivosCostosCuentasToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ListadosArchivosCostosCuentasToolStripMenuItem1.Click

        With frmListados_archivos_costos_cuentas
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ListadosArchivosCentrosCostosToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ListadosArchivosCentrosCostosToolStripMenuItem1.Click

        With frmListados_archivos_costos_centros
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1.Click

        ' The F404 listing follows the same unchecked, always-nested pattern as the cost listings
        ' above.
        With frmListados_movimientos_ddjj_F404
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub ArchivosStockAlmacenesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosStockAlmacenesToolStripMenuItem.Click


        ' Warehouses are gated under "ARCHIVOS" with the option "ALMACENES", and MDI nesting
        ' depends on INTERFAZ_MDI.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "ALMACENES") = True Then

            With frmArchivos_almacenes
                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem.Click

        ' Access to the supplier due-date listing is decided by IMPRIMIR, not INGRESO, for
        ' "LISTADO DE VENCIMIENTOS DE PROVEEDORES".
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE VENCIMIENTOS DE PROVEEDORES") = True Then
            With frmListados_movimientos_tesoreria_vencimientos_proveedores

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With

        End If

    End Sub

    Private Sub ArchivosCajasToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosCajasToolStripMenuItem1.Click

        ' Cash registers and payment methods, in the next two handlers, each have their own option
        ' under "ARCHIVOS", so they can be granted separately.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "CAJAS") = True Then
            With frmArchivos_tesoreria_cajas

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub ArchivosMediosPagoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosMediosPagoToolStripMenuItem1.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "MEDIOS DE PAGO") = True Then
            With frmArchivos_tesoreria_medios_pago

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub ListadosGenerarArchivosItegraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosGenerarArchivosItegraToolStripMenuItem.Click

        ' The iTegra file generation form is reached through the "LISTADOS" section even though it
        ' generates files, so its permission is stored under that section name.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "GENERAR ARCHIVOS ITEGRA") = True Then
            With frmListados_archivos_generar_iTegra

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem.Click

        ' Item departments are gated by the option "DEPARTAMENTOS DE ITEMS" under "ARCHIVOS".
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "DEPARTAMENTOS DE ITEMS") = True Then
            With frmArchivos_supermercados_departamentos_items

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    ''' <summary>
    ''' The Handles clause binds this method to MovimientosComprasRecepcionCompraToolStripMenuItem,
    ''' so this is the code that runs when the purchase reception item is clicked.
    ''' </summary>
    Private Sub MovimientosRecepciónDeComprasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovimientosComprasRecepcionCompraToolStripMenuItem.Click
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") = True Then
            With frmMovimientos_compras_recepcion
                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Although the method name mentions lots, the Handles clause binds it to the stock-by-code
    ''' item and it opens the por_codigo listing. The gate is the print right for "LISTADO DE STOCK
    ''' MAYORIZADO".
    ''' </summary>
    Private Sub ListadosMovimientosStockPorLoteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListadosMovimientosStockPorCodigoToolStripMenuItem.Click

        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE STOCK MAYORIZADO") = True Then

            With frmListados_movimientos_stock_por_codigo
                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()
            End With

        End If

    End Sub

    ''' <summary>
    ''' The two status labels change only when this method runs, and it reads
    ''' oConfiguracionLocalEmpresa at the moment of the call. Later configuration changes do not
    ''' appear until it is called again.
    ''' </summary>
    Private Sub RefreshBarraEstado()
        ' A value of -32768 is treated as "not set", and the label then shows "?" instead of a
        ' number.
        If oConfiguracionLocalEmpresa.NUMERO_ALMACEN <> -32768 Then
            ' Format with "0000" pads to at least four digits without truncating. For example, 7
            ' becomes "0007", 12345 stays "12345", and -5 becomes "-0005".
            NumeroAlmacenToolStripStatusLabel4.Text = Format(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, "0000")
        Else
            NumeroAlmacenToolStripStatusLabel4.Text = "?"
        End If

        ' The cash-register number uses the same rule on a separate label, so one label can show
        ' "?" while the other shows a number.
        If oConfiguracionLocalEmpresa.NUMERO_CAJA <> -32768 Then
            NumeroCajaToolStripStatusLabel3.Text = Format(oConfiguracionLocalEmpresa.NUMERO_CAJA, "0000")
        Else
            NumeroCajaToolStripStatusLabel3.Text = "?"
        End If
    End Sub

    Private Sub MovimientosProduccionOrdenesProduccionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MovimientosProduccionOrdenesProduccionToolStripMenuItem.Click

        ' Production orders are gated by INGRESO under "MOVIMIENTOS", and MDI nesting depends on
        ' INTERFAZ_MDI.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ORDENES DE PRODUCCION") = True Then
            With frmMovimientos_ordenes_produccion

                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub ListadosVentasRemitosPorItemToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ListadosVentasRemitosPorItemToolStripMenuItem2.Click

        ' The sales delivery-note listing is gated by IMPRIMIR for "LISTADO DE REMITOS POR ITEMS
        ' DE VENTA", so users without that print right cannot open it.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE REMITOS POR ITEMS DE VENTA") = True Then

            With frmListados_movimientos_ventas_remitos_por_item
                If oConfiguracionLocal.INTERFAZ_MDI = True Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()
            End With
        End If

    End Sub

End Class
