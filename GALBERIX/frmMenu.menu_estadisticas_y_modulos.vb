' Menu click handlers of the main form for statistics listings, price-mode tools, cash sheets and
' other modules, plus two helpers that hide and reveal menu entries by module. Most handlers
' follow one path: ask oSeguridad whether mDB.USUARIO may enter, modify or print a named area,
' stop on False, then show the target form's default instance, as an MDI child only when
' oConfiguracionLocal.INTERFAZ_MDI is True. The tool handlers instead write straight to SQL Server
' through short-lived connections, always filtered by mDB.REGISTRO_CUIT. OcultarOpciones must run
' before MostrarModulo, because OcultarOpciones turns every null Tag into an empty string and
' MostrarModulo reads Tag.ToString without a null check.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the sales-income statistics listing. The statistics listings below all check the same
    ''' INGRESO right on LISTADOS/ESTADISTICAS, so a user allowed into one is allowed into all of
    ''' them.
    ''' </summary>
    Private Sub ListadosEstadisticasVentasIngresosToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosEstadisticasVentasIngresosToolStripMenuItem6.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "ESTADISTICAS") = False Then Exit Sub

        ' With on the form name uses its VB default instance, so repeated clicks reuse the same
        ' window while it is open; Show followed by Focus brings it to the front instead of
        ' opening a second copy.
        With frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas
            ' MdiParent is set only in MDI mode; otherwise the form opens as a separate top-level
            ' window.
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Unlike the listings, the price-update form requires the MODIFICAR right on the sales items
    ''' archive rather than mere entry.
    ''' </summary>
    Private Sub ArchivosVentasActualizacionPreciosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivosVentasActualizacionPreciosToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") = False Then Exit Sub

        With frmArchivos_ventas_actualizacion_precios
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6.Click
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "ESTADISTICAS") = False Then Exit Sub

        With frmListados_movimientos_estadisticas_facturas_compras
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem.Click
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "ESTADISTICAS") = False Then Exit Sub

        With frmListados_movimientos_estadisticas_financiero_balanza_comercial
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6.Click

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "ESTADISTICAS") = False Then Exit Sub

        With frmListados_movimientos_estadisticas_compras_gastos
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Switches every sales-price row of the current company to the interactive update type in one
    ''' statement, with no per-item choice and no confirmation beyond the two gates below.
    ''' </summary>
    Private Sub HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem.Click
        ' First gate: only the user named SUPERVISOR may continue; any other user gets the same
        ' message as a wrong password.
        If mDB.USUARIO <> "SUPERVISOR" Then
            System.Windows.Forms.MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' VB evaluates the two = operators left to right, so this reads (typed text = fixed
        ' password) = False and exits on any mismatch, including Cancel.
        If InputBox("Introduzca la contraseña...", "RESTRINGIDO", "") = "<SUPERVISOR_PASSWORD>" = False Then
            System.Windows.Forms.MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' The connection lives only for this single UPDATE; Using closes it even if Open or
        ' ExecuteNonQuery throws.
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()
            Using oComando As New SqlCommand("UPDATE TABLA_ITEMS_VENTA_PRECIOS SET TIPO_ACTUALIZACION_PRECIO = @TIPO_ACTUALIZACION_PRECIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                oComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' The enum member is passed as the parameter value, so the column receives its
                ' underlying numeric value.
                oComando.Parameters.AddWithValue("@TIPO_ACTUALIZACION_PRECIO", mTiposGeneral.TiposActualizacionPrecioVentaENUM.INTERACTIVO)
                oComando.ExecuteNonQuery()
            End Using
        End Using

        ' The affected-row count from ExecuteNonQuery is discarded, so this message appears even
        ' when the company has no price rows.
        System.Windows.Forms.MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Sets the purchase-price update type to DESATENDIDO on every sales item of the company,
    ''' behind the same user and password gates; note it writes TABLA_ITEMS_VENTA, not the prices
    ''' table.
    ''' </summary>
    Private Sub HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem.Click

        If mDB.USUARIO <> "SUPERVISOR" Then
            System.Windows.Forms.MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        If InputBox("Introduzca la contraseña...", "RESTRINGIDO", "") = "<SUPERVISOR_PASSWORD>" = False Then
            System.Windows.Forms.MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()
            Using oComando As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_ACTUALIZACION_PRECIO_COMPRA = @TIPO_ACTUALIZACION_PRECIO_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                oComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oComando.Parameters.AddWithValue("@TIPO_ACTUALIZACION_PRECIO_COMPRA", mTiposGeneral.TiposActualizacionPrecioCompraENUM.DESATENDIDO)
                oComando.ExecuteNonQuery()
            End Using
        End Using

        System.Windows.Forms.MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    ''' <summary>
    ''' Counterpart of the handler above, writing INTERACTIVO to the same column; running the two in
    ''' turn flips all items between the two modes.
    ''' </summary>
    Private Sub HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem.Click

        If mDB.USUARIO <> "SUPERVISOR" Then
            System.Windows.Forms.MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        If InputBox("Introduzca la contraseña...", "RESTRINGIDO", "") = "<SUPERVISOR_PASSWORD>" = False Then
            System.Windows.Forms.MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()
            Using oComando As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET TIPO_ACTUALIZACION_PRECIO_COMPRA = @TIPO_ACTUALIZACION_PRECIO_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                oComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oComando.Parameters.AddWithValue("@TIPO_ACTUALIZACION_PRECIO_COMPRA", mTiposGeneral.TiposActualizacionPrecioCompraENUM.INTERACTIVO)
                oComando.ExecuteNonQuery()
            End Using
        End Using

        System.Windows.Forms.MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    ''' <summary>
    ''' Cash-flow statistics listing, under the shared statistics entry right.
    ''' </summary>
    Private Sub ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6.Click
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "ESTADISTICAS") = False Then Exit Sub

        With frmListados_movimientos_estadisticas_tesoreria_flujo_fondos
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Starts a new sales invoice from an existing budget: pick the budget, pick the voucher type,
    ''' then hand both to oMovimientosVentasFacturacion.Nuevo.
    ''' </summary>
    Private Sub MovimientosFacturaDePresupuestoToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles FacturacionPresupuestosToolStripMenuItem4.Click
        '------------------------------------------------------------------------------------------------------------------------------------------
        'Fecha:23.03.2023
        'Version: 4.2023.0423.1631
        'Descripcion: Se agrega al menu de Ventas el proceso [Genera Factura de Preupuesto]
        '------------------------------------------------------------------------------------------------------------------------------------------
        'Fecha: 04.01.2025
        'Version 4.2025.0104.1211
        'Descripcion: Corregir undefined en el mensaje de error del catch de MovimientosFacturaDePresupuestoToolStripMenuItem7_Click + MovimientosFacturasVentaNuevoDesdePresupuestoToolStripMenuItem_Click
        '------------------------------------------------------------------------------------------------------------------------------------------


        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then Exit Sub

        ' These resets run before the search so values left by an earlier invoice or order in the
        ' shared oMovimientosVentasFacturacion object do not carry into the new one;
        ' Integer.MinValue marks a record reference as unset.
        oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
        oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue


        Try
            oBuscar_ventas_presupuestos.Buscar()
            ' REGISTRO 0 means the search closed without a selection; at that point only the
            ' resets above have been applied.
            If oBuscar_ventas_presupuestos.REGISTRO = 0 Then Exit Sub

            ' Both the local number and the record of the budget are copied so the new invoice
            ' keeps a link to its source.
            oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = oBuscar_ventas_presupuestos.NUMERO_LOCAL
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = oBuscar_ventas_presupuestos.REGISTRO

            ' Short.MinValue means the voucher-type dialog was cancelled; the budget references
            ' set above then remain on the object until the next reset.
            If oMovimientos_ventas_facturas_dialogo_tipo_comprobante.Buscar() = Short.MinValue Then Exit Sub

            ' Any exception from the search, the dialog or Nuevo lands in the Catch below, which
            ' shows it with a hint about losing the central server connection.
            oMovimientosVentasFacturacion.Nuevo(oMovimientos_ventas_facturas_dialogo_tipo_comprobante.TIPO_COMPROBANTE)

        Catch ex As Exception
            'Fecha: 04.01.2025
            oMessageBox.MostrarExepcion("No se pudo iniciar una nueva factura desde Presupuestos.", "MOVIMIENTOS > VENTAS > FACTURACION > Desde presupuestos", ex, "Es posible que se haya perdido conexión con el Servidor central.")

        End Try

    End Sub

    ''' <summary>
    ''' Delegates the password change entirely to oSeguridad; no permission check is made here.
    ''' </summary>
    Private Sub SeguridadCambiarContraseñaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeguridadCambiarContraseñaToolStripMenuItem.Click
        'Fecha: 14.08.2023
        oSeguridad.CambiarPassword()
    End Sub

    Private Sub VentasToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub HerramientaVentasCanceladasToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub ControlDeCorrelatividadDeComprobantesToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Opens the serial-port driver tool modally; calling Dispose after ShowDialog returns makes
    ''' the next click build a fresh default instance instead of reusing the closed one.
    ''' </summary>
    Private Sub MelriliaSerialPortDriverToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles MelriliaSerialPortDriverToolStripMenuItem7.Click
        'Fecha: 06.01.2017

        With frmHerramientas_impresoras_melrilia_serial_driver
            .ShowDialog()
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Production requirement plan form, gated by its own entry right rather than the statistics
    ''' one.
    ''' </summary>
    Private Sub ListadosMovimientosProduccionPRMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosMovimientosProduccionPRMToolStripMenuItem.Click
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "LISTADOS", "PLAN DE REQUERIMIENTO DE PRODUCTOS") = False Then Exit Sub

        With frmMovimientos_produccion_prm
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Fills CODIGO_ACTIVIDAD on the company's sales-invoice item lines: for each distinct item
    ''' code it looks up the item's family, then the family's first activity code, and writes that
    ''' code to every line carrying the item code.
    ''' </summary>
    Private Sub HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem.Click
        'Fecha: 06.05.2024
        Dim oTabla As New DataTable

        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()

            ' GROUP BY CODIGO returns each item code once, so an item sold on 500 lines costs one
            ' pair of lookups and one UPDATE rather than 500.
            Using oAdaptador As New SqlClient.SqlDataAdapter("SELECT CODIGO FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT GROUP BY CODIGO", oConexion)
                oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' The connection is already open, so Fill leaves it open for the transaction that
                ' follows.
                oAdaptador.Fill(oTabla)
            End Using

            ' All UPDATEs share this transaction and become visible together at Commit; if an
            ' exception escapes the loop, the connection is disposed without Commit and SQL Server
            ' rolls the pending changes back.
            Dim oTransaccion As SqlClient.SqlTransaction = oConexion.BeginTransaction

            For Fila = 0 To oTabla.Rows.Count - 1
                Dim Codigo_ = oTabla.Rows(Fila).Item("CODIGO").ToString

                ' Integer.MinValue is the not-found result: the item has no family, its lines are
                ' left unchanged and an error is shown.
                Dim CodigoFamilia As Integer = oTABLA_ITEMS_VENTA.SELECT_CODIGO_FAMILIA(Codigo_)

                If CodigoFamilia <> Integer.MinValue Then
                    Dim CodigoActividad As String = oTABLA_FAMILIAS_ITEMS.SELECT_CODIGO_ACTIVIDAD1(CodigoFamilia)

                    ' An empty activity code also skips the item; the loop continues with the next
                    ' code either way, so one unmapped family does not stop the rest.
                    If CodigoActividad <> "" Then
                        ' The command is bound to oTransaccion because SqlClient rejects a command
                        ' on a connection with a pending local transaction unless that transaction
                        ' is assigned to it.
                        Using oComando As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET CODIGO_ACTIVIDAD = @CODIGO_ACTIVIDAD WHERE REGISTRO_CUIT = @REGISTRO_CUIT And CODIGO = @CODIGO", oTransaccion.Connection, oTransaccion)
                            oComando.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            oComando.Parameters.AddWithValue("CODIGO", Codigo_)
                            oComando.Parameters.AddWithValue("CODIGO_ACTIVIDAD", CodigoActividad)
                            oComando.ExecuteNonQuery()
                        End Using
                    Else
                        ' Each skipped code raises its own dialog, so a run with many unmapped
                        ' families shows one message per code before the Commit.
                        oMessageBox.MostrarError("Código de familia (" & CodigoFamilia & ") sin código de actividad.", "HERRAMIENTAS > VENTAS > Actuazliar código de actividad", "", Nothing)
                    End If
                Else
                    oMessageBox.MostrarError("Código de item (" & Codigo_ & ") sin código de familia.", "HERRAMIENTAS > VENTAS > Actuazliar código de actividad", "", Nothing)
                End If
            Next

            ' Commit runs even when some codes were skipped; only the codes that resolved to an
            ' activity code are updated.
            oTransaccion.Commit()
        End Using


    End Sub

    ''' <summary>
    ''' Opens the cash sheet for one caja, which is resolved here and passed to the form so the form
    ''' does not ask for it again.
    ''' </summary>
    Private Sub PlanillaDeSaldosCajaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlanillaDeSaldosCajaToolStripMenuItem.Click
        'Fecha: 13.06.2024
        'NO VUELVE A PEDIR CAJA

        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PLANILLA DE CAJA") = False Then Exit Sub

        Dim CAJA As Short
        ' Short.MinValue in the local company configuration means this workstation has no fixed
        ' caja, so the user picks one; a pick of 0 means the search was cancelled.
        If oConfiguracionLocalEmpresa.NUMERO_CAJA <> Short.MinValue Then
            CAJA = oConfiguracionLocalEmpresa.NUMERO_CAJA
        Else
            'Fecha: 18.04.2024
            oBuscar_numero_cajas.Buscar(True, 0)
            If oBuscar_numero_cajas.NUMERO = 0 Then Exit Sub

            CAJA = oBuscar_numero_cajas.NUMERO
        End If

        'Fecha: 23.03.2024
        If oTABLA_CAJAS.EXISTE(CAJA) = False Then
            'Fecha: 18.04.2024
            oBuscar_numero_cajas.Buscar(True, 0)
            ' Second prompt covers a number, configured or just picked, that is not in the cajas
            ' table, e.g. a configured caja 7 after that caja was removed; the number picked here
            ' is not checked against the table again.
            If oBuscar_numero_cajas.NUMERO = 0 Then Exit Sub

            CAJA = oBuscar_numero_cajas.NUMERO
        End If

        ' Each caja belongs to one local database; when its NUMERO_LOCAL differs from
        ' mDB.P_NUMERO_LOCAL the handler stops and the message points the user to that branch or
        ' point of sale.
        If oTABLA_CAJAS.SELECT_NUMERO_LOCAL(CAJA) <> mDB.P_NUMERO_LOCAL Then
            oMessageBox.MostrarError("El número de base de datos local de la caja seleccionada (" & oTABLA_CAJAS.SELECT_NUMERO_LOCAL(CAJA) & " no coincide con la base de datos actual.", "MOVIMIENTOS > TESORERIA > CIERRE DE CAJA > Cerrar", "Los cierres de caja de la caja seleccionada debe realizarse en la respectiva sucursal y/o punto de venta y/o base de datos.", Nothing)
            Exit Sub
        End If


        With frmListados_movimientos_tesoreria_planilla_caja
            ' Set before Show so the caja number is in place when the form appears.
            .PARAMETRO_NUMERO_CAJA = CAJA
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ArchivosImportarTablaIngresosBrutosMisionesToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' From here the listings are gated by the IMPRIMIR right, each under its own area name.
    ''' </summary>
    Private Sub RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7.Click
        'Fecha: 11.10.2022
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE REMITOS INTERNOS POR ITEMS A VALORES DE COMPRA") = False Then Exit Sub

        With frmListados_movimientos_remitos_internos_por_item
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7.Click
        'Fecha: 11.10.2022
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "DDJJ - AGENTES INGRESOS BRUTOS MISIONES") = False Then Exit Sub

        With frmListados_movimientos_agentes_ingresos_brutos_misiones
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Client balances listing; before opening it, the handler warns when sales vouchers are still
    ''' pending in the queue with an unresolved state.
    ''' </summary>
    Private Sub ListadoMovimientosVentasCuentasToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7.Click
        'Fecha 27.04.2019
        '---------------------------------------------------------------------------------------------------------------------------------------------------------
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE SALDOS DE CLIENTES") = False Then Exit Sub

        If oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 Then
            ' Button2 is passed as the default button; a No answer aborts the listing and any
            ' other answer continues to open it.
            If oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos..." & vbNewLine & vbNewLine &
                                            "Ignorar y continuar?",
                                            "LISTADOS > MOVIMIENTOS > VENTAS > SALDOS EN CUENTA CORRIENTE",
                                            Windows.Forms.MessageBoxDefaultButton.Button2,
                                            Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        With frmListados_movimientos_ventas_saldos_cuenta
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub


    ''' <summary>
    ''' Despite the handler name, this opens the supplier balances listing under the
    ''' supplier-balances print right.
    ''' </summary>
    Private Sub ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE SALDOS DE PROVEEDORES") = False Then Exit Sub

        With frmListados_movimientos_compras_saldos_cuenta
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Opens the cost-of-sales update form with the usual MDI rule and no permission check.
    ''' </summary>
    Private Sub MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem.Click
        With frmMovimientos_costos_actaulizar_costo_ventas
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosMovimientoDDJJAgentesIIBBMisionesRG442018ToolStripMenuItem7_Click(sender As Object, e As EventArgs)


    End Sub


    ''' <summary>
    ''' Item price-per-list listing, gated by its own print right.
    ''' </summary>
    Private Sub PreciosPorListaPorFamiliaItemToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ListadosArchivosListasPreciosItemToolStripMenuItem7.Click

        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "PRECIOS POR LISTA DE ITEM") = False Then Exit Sub

        With frmListados_archivos_items_listas_precio
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    ''' <summary>
    ''' Hides every first-level drop-down entry, menu item or separator, whose Tag is not empty,
    ''' leaving entries with an empty or missing Tag visible; only the direct children of each
    ''' top-level menu are examined, deeper submenus keep their visibility.
    ''' </summary>
    Private Sub OcultarOpciones()

        ' The loop variable is typed ToolStripMenuItem, so each top-level entry is cast to that
        ' type as it is read.
        For Each item As System.Windows.Forms.ToolStripMenuItem In MenuPrincipalStrip.Items


            If item.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) Then
                If item.HasDropDownItems = True Then
                    ' First pass: replace a null Tag with an empty string so the second pass and
                    ' MostrarModulo can call Tag.ToString without a null reference.
                    For Each itemDrop In item.DropDownItems

                        ' GetType Is compares the exact runtime type, so subclasses and other
                        ' kinds of drop-down items are left untouched by both passes.
                        If itemDrop.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) Then

                            If DirectCast(itemDrop, System.Windows.Forms.ToolStripMenuItem).Tag Is Nothing Then DirectCast(itemDrop, System.Windows.Forms.ToolStripMenuItem).Tag = ""
                        End If

                        If itemDrop.GetType Is GetType(System.Windows.Forms.ToolStripSeparator) Then

                            If DirectCast(itemDrop, System.Windows.Forms.ToolStripSeparator).Tag Is Nothing Then DirectCast(itemDrop, System.Windows.Forms.ToolStripSeparator).Tag = ""
                        End If


                    Next
                End If
            End If


        Next


        ' Second pass: with every Tag now non-null, any entry tagged with a module name is hidden,
        ' e.g. Tag "PRODUCCION" is hidden while Tag "" stays visible.
        For Each item As System.Windows.Forms.ToolStripMenuItem In MenuPrincipalStrip.Items

            If item.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) Then
                If item.HasDropDownItems = True Then
                    For Each itemDrop In item.DropDownItems

                        If itemDrop.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) Then

                            If DirectCast(itemDrop, System.Windows.Forms.ToolStripMenuItem).Tag.ToString <> "" Then DirectCast(itemDrop, System.Windows.Forms.ToolStripMenuItem).Visible = False

                        End If

                        If itemDrop.GetType Is GetType(System.Windows.Forms.ToolStripSeparator) Then

                            If DirectCast(itemDrop, System.Windows.Forms.ToolStripSeparator).Tag.ToString <> "" Then DirectCast(itemDrop, System.Windows.Forms.ToolStripSeparator).Visible = False
                        End If


                    Next
                End If
            End If


        Next

    End Sub

    ''' <summary>
    ''' Reveals the drop-down entries whose Tag equals NombreModulo and never hides anything, so
    ''' calls for several modules after OcultarOpciones add up: an entry tagged "VENTAS" is hidden
    ''' first and shown again by MostrarModulo("VENTAS").
    ''' </summary>
    Private Sub MostrarModulo(NombreModulo As String)

        For Each item In MenuPrincipalStrip.Items
            If DirectCast(item, System.Windows.Forms.ToolStripMenuItem).HasDropDownItems = True Then
                For Each itemDrop In DirectCast(item, System.Windows.Forms.ToolStripMenuItem).DropDownItems

                    If itemDrop.GetType Is GetType(System.Windows.Forms.ToolStripMenuItem) Then

                        ' Tag.ToString is read without a null check, relying on OcultarOpciones
                        ' having already replaced every null Tag with an empty string.
                        If DirectCast(itemDrop, System.Windows.Forms.ToolStripMenuItem).Tag.ToString = NombreModulo Then DirectCast(itemDrop, System.Windows.Forms.ToolStripMenuItem).Visible = True

                    End If

                    If itemDrop.GetType Is GetType(System.Windows.Forms.ToolStripSeparator) Then

                        If DirectCast(itemDrop, System.Windows.Forms.ToolStripSeparator).Tag.ToString = NombreModulo Then DirectCast(itemDrop, System.Windows.Forms.ToolStripSeparator).Visible = True
                    End If

                Next
            End If
        Next


    End Sub

    ''' <summary>
    ''' Purchase-voucher listing, gated by its own print right.
    ''' </summary>
    Private Sub ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7.Click
        'Fecha 21.02.2017
        '---------------------------------------------------------------------------------------------------------------------------------------------------------
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE VALES DE COMPRA") = False Then Exit Sub

        With frmListados_movimientos_tesoreria_vales_compra
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Shows the version-news page in the built-in browser form; unlike the other forms it is
    ''' always made an MDI child, whatever INTERFAZ_MDI says.
    ''' </summary>
    Private Sub NovedadesDeLaVersiónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NovedadesDeLaVersiónToolStripMenuItem.Click
        With frmWebBrowser
            ' The page address goes through PARAMETRO_ARCHIVO_TXT and is assigned before Show, so
            ' the form has it when displayed.
            .PARAMETRO_ARCHIVO_TXT = "www.softwarehouse.example/archivos/GT/VERSIONES.htm"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens the fiscal printer weekly report tool with the usual MDI rule and no permission check.
    ''' </summary>
    Private Sub ReporteSemanalHasarToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ReporteSemanalHasarToolStripMenuItem7.Click

        With frmHerramientas_Impresoras_fiscales_reporte_semanal_hasar
            If oConfiguracionLocal.INTERFAZ_MDI = True Then .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub
End Class
