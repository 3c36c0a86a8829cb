' Menu handlers for parameters, tools, listings, tax filings, the fiscal printer and certificate
' steps, all sharing this menu form's state. Most handlers first check a permission with INGRESO
' or IMPRIMIR, passing the user, the module, the menu and an option name. They then open a screen
' in one of two ways: Show and Focus, with the screen becoming an MDI child when
' oConfiguracionLocal.INTERFAZ_MDI is set, or ShowDialog followed by Dispose. A few handlers run
' SQL themselves over connections from CADENA_CONEXION_SQLSERVER(Integer.MinValue), limited to the
' shared REGISTRO_CUIT where the statement names it. The X-report handler creates, uses and clears
' the shared oDriverImpresoraFiscal field in a fixed order.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports ZenlaNix
Imports Fenix_Datos_GT.oSEGURIDAD_USUARIOS_GRUPOS
Imports Fenix_Datos_GT.oSQLServerManagement
Imports Fenix_Mensajes_Pantalla
Imports System.Management
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets PORCENTAJE_RECARGO_CTACTE to 5, enables the current account (TIPO_CUENTA_CORRIENTE
    ''' LIMITE, the type the point of sale admits; with no credit amount no limit is checked) and
    ''' stamps F_MODI on every client row of the current REGISTRO_CUIT, then reports how many rows
    ''' changed.
    ''' </summary>
    Private Sub HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7.Click

        ' The second button is the default, so pressing Enter does not run the update. Only a No
        ' answer exits; any other result goes on.
        If oMessageBox.MostrarPregunta("Está por estalbecer el recargo de 5% y habilitar la cuenta corriente en todos y cada uno de los clientes." & vbCrLf & vbCrLf & "Está seguro?", "HERRAMIENTAS > BRIMEREX > Establecer recargo de 5%", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim regs As Integer = 0
        Using oc As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oc.Open()
            ' If ExecuteNonQuery throws, Commit is never reached, and disposing the connection at
            ' End Using rolls the open transaction back, so no rows change.
            Dim tx = oc.BeginTransaction()
            ' tx.Connection is oc itself. The command must also be given tx, because SqlClient
            ' will not run a command on a connection with a pending local transaction unless it is
            ' enlisted.
            Using ord As New SqlCommand("UPDATE TABLA_CLIENTES SET PORCENTAJE_RECARGO_CTACTE = 5, TIPO_CUENTA_CORRIENTE = @TIPO_CUENTA_CORRIENTE, F_MODI = GETDATE() WHERE REGISTRO_CUIT = @REGISTRO_CUIT", tx.Connection, tx)
                ' AddWithValue types an enum by its underlying integer type, so the column
                ' receives the numeric value of LIMITE, not its name.
                ord.Parameters.AddWithValue("@TIPO_CUENTA_CORRIENTE", mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE)
                ord.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' The row count includes clients that already had 5 and LIMITE, because the WHERE
                ' filters only on REGISTRO_CUIT. For example, 120 clients of this company give
                ' 120.
                regs = ord.ExecuteNonQuery()
            End Using
            tx.Commit()
            ' The count is shown after Commit, so it reports rows that were actually saved.
            oMessageBox.MostrarInformacion("La operación devolvio " & regs.ToString & " registros.")
        End Using

    End Sub

    ''' <summary>
    ''' Sets the surcharge to 0 on every client of the current REGISTRO_CUIT, leaving
    ''' TIPO_CUENTA_CORRIENTE as it is.
    ''' </summary>
    Private Sub HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7.Click

        ' The same confirmation rule applies: Button2 is the default, and only No stops the
        ' update.
        If oMessageBox.MostrarPregunta("Está por estalbecer el recargo de 0% en todos y cada uno de los clientes sin tocar el tipo de cuenta corriente." & vbCrLf & vbCrLf & "Está seguro?", "HERRAMIENTAS > BRIMEREX > Establecer recargo de 5%", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim regs As Integer = 0
        Using oc As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oc.Open()
            Dim tx = oc.BeginTransaction()
            ' TIPO_CUENTA_CORRIENTE is not in the SET list. Running this after the 5% handler
            ' leaves those accounts enabled as LIMITE with a 0% surcharge.
            Using ord As New SqlCommand("UPDATE TABLA_CLIENTES SET PORCENTAJE_RECARGO_CTACTE = 0, F_MODI = GETDATE() WHERE REGISTRO_CUIT = @REGISTRO_CUIT", tx.Connection, tx)
                ord.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' As above, clients already at 0 are counted too, because nothing but
                ' REGISTRO_CUIT is filtered.
                regs = ord.ExecuteNonQuery()
            End Using
            tx.Commit()
            oMessageBox.MostrarInformacion("La operación devolvio " & regs.ToString & " registros.")
        End Using

    End Sub

    Private Sub PuntoVentaConsumidorFinalToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PuntoVentaConsumidorFinalToolStripButton1.Click
        ' The toolbar button reuses the menu handler, so both take the same hide, show and dispose
        ' path.
        CajaConsumidorFinalToolStripMenuItem8_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the point-of-sale menu modally while this menu is hidden, the counterpart of the
    ''' point-of-sale menu's "Acceso a GT Central"; that option is hidden here so the two menus do
    ''' not open each other again.
    ''' </summary>
    Private Sub CajaConsumidorFinalToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CajaConsumidorFinalToolStripMenuItem8.Click
        ' ShowDialog blocks until the point-of-sale menu closes, so Me.Show only runs after that.
        ' Only one of the two menus is visible at a time.
        Me.Hide()

        With frmPV_Menu
            ' This is set on every open. Dispose below discards the default instance, and the next
            ' access to frmPV_Menu builds a new form with its designer defaults.
            .MovimientosGTCentralToolStripMenuItem.Visible = False
            .ShowDialog()
            .Dispose()
        End With

        Me.Show()
    End Sub

    Private Sub AuditoriaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub HerramientasRecuperarComprobanteFiscalToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasRecuperarComprobanteFiscalToolStripMenuItem7.Click
        If Not INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "COLA DE FACTURAS") Then
            Exit Sub
        End If

        With frmHerramientas_recuperar_tique_fiscal
            ' With INTERFAZ_MDI off, the screen opens as a top-level window. Because the default
            ' instance is reused, Show plus Focus on a screen that is already open brings it
            ' forward instead of opening a second copy.
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PedidosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PedidosToolStripButton1.Click
        ' The toolbar button delegates to the menu handler for orders.
        MovimientosPedidosVentaToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub PresupuestosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresupuestosToolStripButton1.Click
        ' The toolbar button delegates to the menu handler for quotes.
        MovimientosPresupuestosToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasVentasControlCorrelatividadToolStripMenuItem7.Click
        ' Opens the same way as the other modeless screens: an MDI child only when INTERFAZ_MDI is
        ' set.
        With frmHerramientasVentasCorrelatividadComprobanes
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub


    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasVentasVentasCanceladasToolStripMenuItem8.Click


        ' The option name checked here is "VENTAS CANCELADAS", under HERRAMIENTAS.
        If Not INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "VENTAS CANCELADAS") Then
            Exit Sub
        End If

        With frmHerramientas_ventas_canceladas
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HerramientasVentasVentasPorItemToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasVentasVentasPorItemToolStripMenuItem7.Click

        ' The sales-by-item entry checks option "AUDITORIA". The purchases audit entry below
        ' checks the same option, so a single grant opens both.
        If Not INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "AUDITORIA") Then
            Exit Sub
        End If

        With frmHerramientas_auditoria_ventas_facturas
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ALTERINDEXREBUILDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasAlterIndexAllRebuildToolStripMenuItem.Click
        ' Button2 is the default here as well. The rebuild covers the whole database, not only
        ' this company's rows.
        If oMessageBox.MostrarPregunta("Se va a reconstruir los índices de toda la base de datos.", "ATENCION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' ALTER_INDEX_ALL_REBUILD is called directly on the UI thread, so the menu stays
        ' unresponsive until it returns. The wait cursor is set on this form only.
        Me.Cursor = Cursors.WaitCursor
        Call ALTER_INDEX_ALL_REBUILD()
        Me.Cursor = Cursors.Default
        oMessageBox.MostrarInformacion("El proceso ha concluído.", "HERRAMIENTAS > Reconstruir índices.")
    End Sub

    Private Sub ListadoDeControlDiarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeControlStockDiarioToolStripMenuItem.Click
        With frmListados_movimientos_control_diario_stock
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem.Click
        ' The level-100 change runs on the database named by NOMBRE_BASE_DATOS without any
        ' confirmation or permission check first.
        COMPATIBILITY_LEVEL(NOMBRE_BASE_DATOS, 100)
        oMessageBox.MostrarInformacion("El proceso ha concluído.", "HERRAMIENTAS > Compatibilidad con SQL Server 2008.")
    End Sub

    Private Sub ArchivosParametrosLocalesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosParametrosLocalesToolStripMenuItem1.Click

        ' The local, point-of-sale and general parameter screens all check the same option,
        ' "PARAMETROS", so a single permission opens all three.
        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "PARAMETROS") Then
            Exit Sub
        End If

        With frmArchivos_parametros_local
            .ShowDialog()
            .Dispose()
            ' RefreshBarraEstado runs after the modal dialog has closed, so the status bar shows
            ' whatever parameters were saved in it.
            Call RefreshBarraEstado()
        End With
    End Sub
    Private Sub ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7.Click

        ' This is the same "PARAMETROS" option as the local and general parameter screens.
        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "PARAMETROS") Then
            Exit Sub
        End If

        With frmPV_Archivos_parametros
            .ShowDialog()
            .Dispose()
            Call RefreshBarraEstado()
        End With
    End Sub

    Private Sub ArchivosParametrosGeneralesToolStripMenuItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosParametrosGeneralesToolStripMenuItem.Click

        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "PARAMETROS") Then Exit Sub

        With frmArchivos_parametros_generales
            .ShowDialog()
            .Dispose()
            ' The status bar is refreshed after the modal closes, as for the other parameter
            ' screens.
            Call RefreshBarraEstado()
        End With
    End Sub

    Private Sub VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem.Click

        ' Active sale items of this company are loaded first, ordered by CODIGO, so the item
        ' reported below is the lowest code with a missing family.
        Dim dt As New DataTable
        ' Given a connection string, the adapter opens and closes its own connection inside Fill.
        ' The loop below uses a separate connection.
        Using oda As New SqlClient.SqlDataAdapter("SELECT CODIGO, CODIGO_FAMILIA FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND ACTIVO = 1 ORDER BY CODIGO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oda.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oda.Fill(dt)
        End Using

        ' A single open connection serves every per-item COUNT, instead of one connection per
        ' item.
        Using oc As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oc.Open()
            For a = 0 To dt.Rows.Count - 1
                Dim drv As DataRow = dt.Rows(a)
                ' The family is searched within the same REGISTRO_CUIT, so a family code that
                ' exists only under another company still counts as missing.
                Using ordr As New SqlCommand("SELECT COUNT(*) FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", oc)
                    ordr.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ordr.Parameters.AddWithValue("@CODIGO", drv("CODIGO_FAMILIA").ToString)
                    Dim registros As Integer = CInt(ordr.ExecuteScalar)
                    ' The check stops at the first item whose family is missing. For items 10, 20
                    ' and 30 with 20 missing, only 20 is reported and 30 is never checked.
                    If registros = 0 Then
                        oMessageBox.MostrarExclamacion("El código de familia del Item de venta código " & drv("CODIGO").ToString & " no se encuentra.", "HERRAMIENTAS > VENTAS > Integridad de código de familia.")
                        Exit Sub
                    End If
                End Using
            Next
        End Using

        ' This line is reached only when every active item's family was found, which includes the
        ' case of no active items at all.
        oMessageBox.MostrarExclamacion("No se encontraron inconsitencias.", "HERRAMIENTAS > VENTAS > Integridad de código de familia.")

    End Sub

    Private Sub ArchivosSupermercadosToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosSupermercadosToolStripMenuItem2.Click

    End Sub

    Private Sub WelrazoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WelrazoToolStripMenuItem1.Click
        ' The screen opens modally and is disposed on close, so each use starts with a fresh
        ' default instance.
        With frmHerramientasWelrazo
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub JalnevikDiegoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JalnevikDiegoToolStripMenuItem.Click
        ' Access here depends on EXISTE with the group "SUPERVISORES" rather than on a per-option
        ' INGRESO check.
        If Not EXISTE(USUARIO, "SUPERVISORES") Then
            oMessageBox.MostrarError("Acceso solo para usuarios SUPERVISORES", "HERRAMIENTAS > ESPECIALES CLIENTES > JALNEVIK DIEGO > Establecer el código de lista de pecios inicial 1.", "", Nothing)
            Exit Sub
        End If

        ' This confirmation uses the plain MessageBox, again with the second button as the
        ' default.
        If MessageBox.Show("Está seguro que quiere ejecutar establecer el código de lista de precios 1 para campos nulos?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Using oc As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oc.Open()
            ' The UPDATE has no REGISTRO_CUIT filter, so null price lists of every company in the
            ' database become 1. Rows that already have a list keep it.
            Using ord As New SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET CODIGO_LISTA_PRECIOS = 1 WHERE CODIGO_LISTA_PRECIOS IS NULL", oc)
                ord.ExecuteNonQuery()
            End Using
        End Using

        oMessageBox.MostrarInformacion("Proceso concluido." & vbCrLf & "El sistema será cerrado, vuelva a ingresar.", "HERRAMIENTAS > ESPECIALES CLIENTES > JALNEVIK DIEGO > Establecer el código de lista de pecios inicial 1.")
    End Sub

    Private Sub HerramientasFingerprintToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasFingerprintToolStripMenuItem1.Click
        ' Opens as a modal dialog and is disposed when it closes.
        With frmAyudaFingerprint
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub ArchviosYerbaMateOperadoresProductorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchviosYerbaMateOperadoresProductorToolStripMenuItem1.Click
        ' Unlike most entries, this one sets MdiParent whether or not INTERFAZ_MDI is set.
        If INGRESO(USUARIO, "GESTION", "ARCHIVOS", "OPERADORES PRODUCTOR") Then
            With frmArchivos_operadores_productor
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub ImportarProductosDesdeCsvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarProductosDesdeCsvToolStripMenuItem.Click
        ' The option checked is "IMPORTAR DESDE TABLA PROVEEDOR". MdiParent is set regardless of
        ' INTERFAZ_MDI, as in the entry above.
        If INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "IMPORTAR DESDE TABLA PROVEEDOR") Then
            With frmHerramientasImportarIProductosProveedorCSV
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub ListadosGenerarArchivosQendraDeSystelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosGenerarArchivosQendraDeSystelToolStripMenuItem.Click
        ' The permission option name is "GENERAR ARCHIVOS ITEGRA", under LISTADOS.
        If Not INGRESO(USUARIO, "GESTION", "LISTADOS", "GENERAR ARCHIVOS ITEGRA") Then
            Exit Sub
        End If

        With frmListados_archivos_generar_qendra
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosStockValorizadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosStockValorizadoToolStripMenuItem.Click
        ' Listings are gated by IMPRIMIR instead of INGRESO, so print permission on the named
        ' listing is what counts.
        If Not IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE STOCK VALORIZADO") Then
            Exit Sub
        End If

        With frmListados_archivos_stock_valorizado_por_almacen
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ArchivosCotizacionesToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosCotizacionesToolStripMenuItem7.Click
        ' The option checked is "COTIZACION DE MONEDAS", under ARCHIVOS.
        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "COTIZACION DE MONEDAS") Then
            Exit Sub
        End If

        With frmArchivos_tesoreria_cotizaciones
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TablaDeBancosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TablaDeBancosToolStripMenuItem.Click
        ' The bank list is common to all companies and has no screen of its own: its search shows it.
        oBuscar_tabla_bancos.Buscar()
    End Sub

    Private Sub ArchivosEstablecerFechaContableToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosEstablecerFechaContableToolStripMenuItem7.Click
        ' Passing the check opens a modal dialog on the default instance, which is disposed right
        ' after it closes.
        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "ESTABLECER FECHA CONTABLE") Then
            Exit Sub
        End If

        frmArchivos_establecer_fecha_contable.ShowDialog()
        frmArchivos_establecer_fecha_contable.Dispose()
    End Sub

    Private Sub ArchivosVentasEstadosComprobanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivosVentasEstadosComprobanteToolStripMenuItem.Click
        ' The option checked is the full name "TABLA DE ESTADOS DE COMPROBANTE DE VENTA".
        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "TABLA DE ESTADOS DE COMPROBANTE DE VENTA") Then
            Exit Sub
        End If

        With frmArchivos_tabla_estados_ventas_facturas
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub RodadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RodadosToolStripMenuItem.Click
        ' The option checked is "RODADOS", under ARCHIVOS.
        If Not INGRESO(USUARIO, "GESTION", "ARCHIVOS", "RODADOS") Then
            Exit Sub
        End If

        With frmArchivos_rodados
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosDeStockPorAlmacenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosDeStockPorAlmacenToolStripMenuItem.Click
        ' The stock-per-warehouse listing is gated by the print option "LISTADO DE STOCK
        ' MAYORIZADO".
        If Not IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE STOCK MAYORIZADO") Then
            Exit Sub
        End If

        With frmListados_movimientos_stock_por_almacen
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub NuevoMayorDeTesoreriakassabToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoMayorDeTesoreriakassabToolStripMenuItem1.Click
        ' The treasury ledger listing checks the print option "MAYORES DE TESORERIA".
        If Not IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "MAYORES DE TESORERIA") Then
            Exit Sub
        End If

        With frmListados_movimientos_tesoreria_mayor2
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem.Click
        ' Opens directly with the usual MDI rule; no permission call comes before it.
        With frmListados_movimientos_recibos_por_comisionista
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem.Click
        ' Opens directly with the usual MDI rule.
        With frmListados_movimientos_compras_tiques_bascula_para_imputacion
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub AgentesAFIPToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentesAFIPToolStripMenuItem7.Click
        ' Opens directly with the usual MDI rule.
        With frmListados_ddjj_agentes_afip
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7.Click
        ' Opens directly with the usual MDI rule.
        With frmListados_movimientos_DDJJ_SF160
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosDDJJConvenioToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosDDJJConvenioToolStripMenuItem7.Click
        ' The gross-income agreement listing checks the print option "INGRESOS BRUTOS CONVENIO
        ' MULTILATERAL".
        If Not IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "INGRESOS BRUTOS CONVENIO MULTILATERAL") Then
            Exit Sub
        End If

        With frmListados_movimientos_ddjj_iibb_cm
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ListadosIVADigitalToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadosIVADigitalToolStripMenuItem7.Click
        ' Opens as a modal dialog, which is then disposed, so each use starts fresh.
        frmListados_ddjj_iva_digital.ShowDialog()
        frmListados_ddjj_iva_digital.Dispose()
    End Sub

    Private Sub HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7.Click
        ' The option is "AUDITORIA", the same one the sales-by-item entry checks.
        If Not INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "AUDITORIA") Then
            Exit Sub
        End If

        With frmHerramientas_auditoria_compras_facturas
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem.Click
        ' Opens as a modal dialog, which is disposed when it closes.
        frmHerramientasTesoreriaCambiarCodigoCuentaTesoreria.ShowDialog()
        frmHerramientasTesoreriaCambiarCodigoCuentaTesoreria.Dispose()
    End Sub

    Private Sub CambiarCódigoDeMedioDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarCódigoDeMedioDePagoToolStripMenuItem.Click
        ' Opens as a modal dialog, which is disposed when it closes.
        frmHerramientasTesoreriaCambiarCodigoMedioPago.ShowDialog()
        frmHerramientasTesoreriaCambiarCodigoMedioPago.Dispose()
    End Sub

    Private Sub ConsultaAlWebSericeFecredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaAlWebSericeFecredToolStripMenuItem.Click
        ' The option checked is "CONSULTAS AL WEB SERVICE", under HERRAMIENTAS.
        If Not INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "CONSULTAS AL WEB SERVICE") Then
            Exit Sub
        End If

        With frmHerramientas_consultas_WS_MiPyME
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HerramientasActualizarBaseDatosLocalesToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HerramientasActualizarBaseDatosLocalesToolStripMenuItem8.Click
        ' Sends the central tables to the branch databases listed in TABLA_LOCALES.
        frmArchivos_subir_tablas_por_apareo.ShowDialog()
        frmArchivos_subir_tablas_por_apareo.Dispose()
    End Sub

    Private Sub ImpresoraHASAR2GToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraHASAR2GToolStripMenuItem.Click
        ' Opens as a modal dialog, which is disposed when it closes.
        frmHerramientas_impresoras_hasar2G.ShowDialog()
        frmHerramientas_impresoras_hasar2G.Dispose()
    End Sub

    Private Sub ReporteSemanalEpsonToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporteSemanalEpsonToolStripMenuItem7.Click
        ' Opens as a modeless screen under the usual MDI rule.
        With frmHerramientas_impresoras_fiscales_reporte_semanal_epson
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Prints an X report on the station's fiscal printer, as the point-of-sale menu's Cierre X does.
    ''' </summary>
    Private Sub CierreXToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreXToolStripMenuItem7.Click
        ' The reminder appears before any printer work, even when creating the driver fails just
        ' after.
        oMessageBox.MostrarInformacion("Recuerde que este reporte no cuenta como cierre Z.")

        Try
            ' The driver is kept in the shared field oDriverImpresoraFiscal. If creating it
            ' throws, the method returns without touching the printer.
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo inicializar el controlador de la impresora fiscal.", "CierreX", ex, Nothing)
            Return
        End Try

        Try
            ' All three calls share one Try and run in this order, so a failure in any of them
            ' skips the ones after it.
            oDriverImpresoraFiscal.Comenzar()
            oDriverImpresoraFiscal.CancelarTodo()
            oDriverImpresoraFiscal.CierreX()
        Catch ex As Exception
            ' On failure, Finalizar is called and the method returns before the Dispose below, so
            ' the field keeps the driver object.
            oDriverImpresoraFiscal.Finalizar()
            oMessageBox.MostrarExepcion("No se pudo realizar el cierre X.", "CierreX", ex, Nothing)
            Return
        End Try

        ' On success, the driver is disposed and the shared field is cleared, so the next use must
        ' call GetObjectImpresoraFiscal again.
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing

        oMessageBox.MostrarInformacion("Proceso concluido.", "HERRAMIENTAS > CIERRE X")
    End Sub

    ''' <summary>
    ''' First step of AFIP's certificate procedure: the company's key and its signing request (.csr).
    ''' </summary>
    Private Sub GenerarPedidocsrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerarPedidocsrToolStripMenuItem.Click
        With frmHerramientas_certificado_x509_pedido_csr
            ' Opens as a modeless screen, an MDI child only when INTERFAZ_MDI is set.
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Last step: the certificate AFIP returned (.crt) and the request's key made into the .pfx the program signs with.
    ''' </summary>
    Private Sub ConvertirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertirToolStripMenuItem.Click
        With frmHerramientas_certificado_x509_convertir
            ' Opens as a modeless screen, an MDI child only when INTERFAZ_MDI is set.
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

End Class
