' Main point-of-sale menu form: it routes function keys, toolbar buttons and menu items to
' handlers that open the sales, cash-closing, file-maintenance, listing and tool forms. Most
' handlers follow a fixed order: the hardware-key check, then an oSeguridad permission test for
' the user in mDB.USUARIO, then data checks, and only then the target form. Forms open either
' modally with ShowDialog followed by Dispose, or as non-modal windows that get this form as MDI
' parent when oConfiguracionLocal.INTERFAZ_MDI is set. Shared configuration uses Short.MinValue
' and Integer.MinValue to mean "not set" or "not found", and search dialogs report 0 when the user
' cancels.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports EvriRex

Partial Public Class frmPV_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain function keys, with neither Alt nor Ctrl held, call the same handlers as the matching
    ''' menu items, so a shortcut runs the same hardware-key, permission and data checks as a click.
    ''' With Alt held the Ctrl state is not tested, and only Alt+Insert and Alt+F1 do anything.
    ''' </summary>
    Private Sub frmPV_Menu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not e.Alt Then
            If Not e.Control Then
                ' Keys not listed here fall through with no action. The KeyEventArgs is passed on
                ' as the handlers' EventArgs, and none of the called handlers reads it.
                Select Case e.KeyValue
                    Case Keys.F2    'Movimientos de facturas
                        MovimientosFacturaPrespuestoToolStripMenuItem4_Click(sender, e)
                    Case Keys.F4    'Movimientos de tiques
                        MovimientosVentasConsumidorFinalToolStripMenuItem_Click(sender, e)
                    Case Keys.F5    'Facturas
                        FacturasToolStripMenuItem1_Click(sender, e)
                    Case Keys.F9    'Contravale de vales de compra
                        MovimientosGenerarContraValeToolStripMenuItem_Click(sender, e)
                    Case Keys.F11   'Cierre Z
                        MovimientosCierreZToolStripMenuItem1_Click(sender, e)
                    Case Keys.F12   'Transmitir al servidor
                        TransmitirServidorCentralToolStripMenuItem6_Click(sender, e)
                End Select
            End If
        Else
            ' Alt+Insert only raises the global PUBLIC_FLAG_COMPROBANTES_1001 flag for other code
            ' to read. The Return ends the handler so nothing else runs for this key press.
            If e.KeyCode = Keys.Insert Then
                mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = True
                Return
            End If

            If e.KeyCode = Keys.F1 Then
                ' Alt+F1 opens the price-lookup terminal maximized and modal. Disposing the VB
                ' default form instance afterwards means the next use builds a new instance, so no
                ' state carries over from the previous lookup.
                With frmTerminalConsultaPrecios
                    .WindowState = FormWindowState.Maximized
                    .ShowDialog()
                    .Dispose()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Z closing is opened with no hardware-key or permission check here. The F11 key and
    ''' CierreZToolStripButton1 both reach the form through this method.
    ''' </summary>
    Private Sub MovimientosCierreZToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MovimientosCierreZToolStripMenuItem1.Click
        With frmMovimientos_cierreZ
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts consumer-final (tique) sales. The steps run in this order, and any failure returns
    ''' before the sales form opens: hardware key, AGREGAR permission on "FACTURAS DE VENTA",
    ''' optional clock comparison, at least one cash box, a ticket price list for the CUIT, a valid
    ''' box number, a seller, a sales profile, payment methods for the box, and a stock warehouse.
    ''' </summary>
    Private Sub MovimientosVentasConsumidorFinalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimientosVentasConsumidorFinalToolStripMenuItem.Click
        If Not VerificarConexionHARDKey() Then
            Return
        End If
        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            Return
        End If

        'VERIFICACION DE FECHA Y HORA
        If oConfiguracionLocal.TIPO_CONTROL_RTC = "SERVIDOR_SQLSERVER_CENTRAL" Then
            ' The clock check runs only when TIPO_CONTROL_RTC names the central SQL Server.
            ' DateTime.MinValue from FechaHoraServidorLAN is treated as "server time could not be
            ' read".
            Dim aHora As DateTime = FechaHoraServidorLAN()
            If aHora <> DateTime.MinValue Then
                ' The difference is taken in whole minutes and made absolute, so a PC clock that
                ' is fast and one that is slow are treated alike. For example, PC 10:00 against
                ' server 10:16 gives 16 and raises the question, while 10:00 against 09:50 gives
                ' 10 and passes silently.
                If Math.Abs(DateDiff(DateInterval.Minute, DateTime.Now, aHora)) > 15 Then
                    ' Button2 is the default button, and only an explicit No aborts the sale. Any
                    ' other answer continues with the mismatched clock.
                    If oMessageBox.MostrarPregunta("La fecha y hora de su PC " & Format(DateTime.Now, "dd/MM/yyyy HH:mm") & " comparada con " & vbNewLine _
                         & "la fecha y hora de su servidor de red " & Format(aHora, "dd/MM/yyyy HH:mm") & vbNewLine _
                         & "no coinciden." & vbNewLine & vbNewLine _
                         & "Se sugiere cerrar el sistema y corregir el problema antes de continuar." & vbNewLine & vbNewLine _
                         & "Ignorar y continuar?", "Control de hora de PC", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                        Return
                    End If
                End If
            Else
                ' If the server time cannot be read, only an error is shown and the sale setup
                ' still continues.
                oMessageBox.MostrarError("No fue posible obtener la hora del Servidor de red " & mDB.SERVIDOR_SQLSERVER & ".", "Control de hora de PC", "", Nothing)
            End If
        End If
        If oTABLA_CAJAS.SELECT_COUNT() = 0 Then
            oMessageBox.MostrarError("No se encontraron cajas.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES CONSUMIDOR FINAL", "Ingrese a la opción Cajas en el menú Archivos e ingrese al menos una caja.", Nothing)
            Return
        End If
        ' The activity type is fixed to commercialization before the sales form opens, and it is
        ' handed to that form as PARAMETRO_TIPO_ACTIVIDAD.
        TIPO_ACTIVIDAD = TiposActividadENUM.COMERCIALIZACION
        ' Integer.MinValue means the CUIT in mDB.REGISTRO_CUIT has no ticket price-list code
        ' configured.
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el código de lista de precios.", "PUNTO DE VENTAS > TIQUES", "Ingrese a los parámetros generales y establezca el código de lista de precios de venta a consumdor final.", Nothing)
            Return
        End If
        Dim aNumeroCaja As Short
        ' A box number configured on this PC is used directly. Otherwise the box search dialog
        ' asks for one, and a result of 0 (cancelled) abandons the sale.
        If oConfiguracionLocalEmpresa.NUMERO_CAJA <> Short.MinValue Then
            aNumeroCaja = oConfiguracionLocalEmpresa.NUMERO_CAJA
        Else
            oBuscar_numero_cajas.Buscar(True, 0)
            If oBuscar_numero_cajas.NUMERO = 0 Then Return
            aNumeroCaja = oBuscar_numero_cajas.NUMERO
        End If
        ' A number that does not exist in the table, whether configured or chosen, stops the sale
        ' with an error and is not asked for again.
        If Not oTABLA_CAJAS.EXISTE(aNumeroCaja) Then
            oMessageBox.MostrarError("Número de caja " & aNumeroCaja & " inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > Tiques consumidor final", "Ingrese a los parámetros en Archivos y establezca un número de caja válido.", Nothing)
            Return
        End If
        Dim aNumeroVendedor As Integer
        ' The seller is looked up from the logged-in user. If no seller is linked to that user,
        ' the seller search dialog asks for one, and 0 cancels.
        aNumeroVendedor = oTABLA_VENDEDORES.SELECT_NUMERO(mDB.USUARIO)
        If aNumeroVendedor = Integer.MinValue Then
            oBuscar_tabla_vendedores.Buscar(0, True, False)
            If oBuscar_tabla_vendedores.NUMERO = 0 Then Return
            aNumeroVendedor = oBuscar_tabla_vendedores.NUMERO
        End If
        Dim aRegistroPerfil As Integer
        ' The sales profile comes from the seller's record. BuscarTablaPerfilesVentas is used only
        ' when the seller has none, and its 0 result cancels.
        aRegistroPerfil = oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(aNumeroVendedor)
        If aRegistroPerfil = Integer.MinValue Then
            aRegistroPerfil = BuscarTablaPerfilesVentas(0)
            If aRegistroPerfil = 0 Then Return
        End If
        oTABLA_PERFILES_VENTA.SELECT_TIPO_CONTROL_ENTREGA_FACTURAS(aRegistroPerfil)

        'Verificaciones
        If oTABLA_CAJAS_MEDIOS_PAGO.SELECT_COUNT(aNumeroCaja) = 0 Then
            ' A box with zero payment-method rows cannot take payments, so the sale is stopped
            ' before the sales form opens.
            oMessageBox.MostrarError("No se encontró medios de pago.", "Iniciar punto de venta.", "Ingrese a la tabla de medios de pago en GT y agregue el registro.", Nothing)
            Exit Sub
        End If
        ' The warehouse number is needed because sales deduct stock from it. Short.MinValue means
        ' it was never configured on this PC.
        If oConfiguracionLocalEmpresa.NUMERO_ALMACEN = Short.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de almacén para la descarga del stock en ventas.", "PUNTO DE VENTAS > TIQUES.", "Ingrese a los parámetros y actualice el Número de almacén para actualización de stock.", Nothing)
            Exit Sub
        End If

        ' The parameters are set before ShowDialog so the sales form can read them when it loads.
        ' The menu is hidden while selling and shown again only after the sales form is closed and
        ' disposed.
        With frmPV_Movimientos_punto_de_venta
            .PARAMETRO_NUMERO_VENDEDOR = aNumeroVendedor
            .PARAMETRO_NUMERO_CAJA = aNumeroCaja
            .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
            Me.Hide()
            .ShowDialog()
            .Dispose()
            Me.Show()
            'Forzado para garantizar que reinicie el driver IF al salir de consumidor final
            oDriverImpresoraFiscal = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Toolbar buttons only delegate to the matching menu handlers, so the checks stay in one
    ''' place.
    ''' </summary>
    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        SalirToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Delegates to the Z-closing menu handler, the same one the F11 key uses.
    ''' </summary>
    Private Sub CierreZToolStripButton1_Click(sender As Object, e As EventArgs) Handles CierreZToolStripButton1.Click
        MovimientosCierreZToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub TiqueToolStripButton3_Click(sender As Object, e As EventArgs) Handles TiqueToolStripButton3.Click
        MovimientosVentasConsumidorFinalToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub FacturasToolStripButton2_Click(sender As Object, e As EventArgs) Handles FacturasToolStripButton2.Click
        FacturasToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub TransmitirServidorToolStripButton1_Click(sender As Object, e As EventArgs) Handles TransmitirServidorToolStripButton1.Click
        TransmitirServidorCentralToolStripMenuItem6_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a new sales invoice after the hardware-key check and the AGREGAR permission test on
    ''' "FACTURAS DE VENTA".
    ''' </summary>
    Private Sub FacturasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FacturasToolStripMenuItem1.Click
        If Not VerificarConexionHARDKey() Then
            Return
        End If
        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            Return
        End If

        ' The budget, invoice and order references are reset before each new invoice so it is not
        ' linked to a document from an earlier invoice. 0 marks no local number and
        ' Integer.MinValue marks no record.
        oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = 0
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = Integer.MinValue
        oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
        oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue

        ' The comprobante-type dialog returns Short.MinValue when cancelled, and then nothing
        ' happens. Any other result starts a new invoice with the TIPO_COMPROBANTE the dialog
        ' kept.
        Select Case oMovimientos_ventas_facturas_dialogo_tipo_comprobante.Buscar()
            Case Short.MinValue
            Case Else
                oMovimientosVentasFacturacion.Nuevo(oMovimientos_ventas_facturas_dialogo_tipo_comprobante.TIPO_COMPROBANTE)
        End Select
    End Sub

    ''' <summary>
    ''' Opens the cash-closing form after the hardware-key check. This path tests INGRESO
    ''' permission, while the toolbar path in CierreCajaToolStripButton1_Click opens a different
    ''' cashier form with extra box checks.
    ''' </summary>
    Private Sub MovimientosCierresCajaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MovimientosCierresCajaToolStripMenuItem1.Click
        If Not VerificarConexionHARDKey() Then
            Return
        End If
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)") Then
            Return
        End If
        With frmMovimientos_tesoreria_cierres_caja1
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub DescargarTablasToolStripButton1_Click(sender As Object, e As EventArgs) Handles DescargarTablasToolStripButton1.Click
        ImportarItemsDeVentaToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ArchivosCajasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ArchivosCajasToolStripMenuItem1.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "CAJAS") Then
            Return
        End If
        With frmArchivos_tesoreria_cajas
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub SeguridadAdministracionUsuariosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeguridadAdministracionUsuariosToolStripMenuItem.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "SEGURIDAD", "ADMINISTRACION") Then
            Return
        End If
        oSeguridad.AbmUsuarios()
    End Sub

    ''' <summary>
    ''' Opens the invoice explorer non-modally. Missing data is collected into aMENSAJE so that
    ''' every problem is shown in one box, and any non-empty text aborts. At present the only check
    ''' is that the seller table has rows.
    ''' </summary>
    Private Sub ExploradorFacturasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ExploradorFacturasToolStripMenuItem1.Click
        If Not VerificarConexionHARDKey() Then
            Return
        End If
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            Return
        End If

        Dim aMENSAJE As String = ""
        If oTABLA_VENDEDORES.SELECT_COUNT() = 0 Then
            aMENSAJE += "No hay registros en la tabla de vendedores." & vbNewLine & vbNewLine
        End If
        If aMENSAJE.Length <> 0 Then
            MessageBox.Show(aMENSAJE, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmMovimientos_ventas_facturacion
            ' In MDI mode the form becomes a child of this menu. In both modes Show keeps the menu
            ' usable, and Focus brings the form to the front if it was already open.
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show() : .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Client maintenance follows the same non-modal, optionally MDI pattern, gated only by INGRESO
    ''' permission.
    ''' </summary>
    Private Sub ClientesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesToolStripMenuItem.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "CLIENTES") Then
            Return
        End If
        With frmArchivos_clientes
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show() : .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Sale items, payment methods, boxes and sellers are maintained in modal forms that are
    ''' disposed on close, so each opening starts from a fresh default instance.
    ''' </summary>
    Private Sub ItemsDeVentaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ItemsDeVentaToolStripMenuItem1.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "ITEMS DE VENTA") Then
            Return
        End If
        With frmArchivos_items_venta
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub MediosDePagoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MediosDePagoToolStripMenuItem.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "MEDIOS DE PAGO") Then
            Return
        End If
        With frmArchivos_tesoreria_medios_pago
            .ShowDialog()
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Updates the status bar from the current user and the local company settings. Box and
    ''' warehouse numbers are padded to four digits, so 7 shows as "0007", and an unset value
    ''' (Short.MinValue) shows as "?".
    ''' </summary>
    Private Sub RefreshBarraEstado()
        UsuarioToolStripStatusLabel.Text = mDB.USUARIO
        If oConfiguracionLocalEmpresa.NUMERO_ALMACEN <> Short.MinValue Then
            NumeroAlmacenToolStripStatusLabel4.Text = Format(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, "0000")
        Else
            NumeroAlmacenToolStripStatusLabel4.Text = "?"
        End If
        If oConfiguracionLocalEmpresa.NUMERO_CAJA <> Short.MinValue Then
            NumeroCajaToolStripStatusLabel3.Text = Format(oConfiguracionLocalEmpresa.NUMERO_CAJA, "0000")
        Else
            NumeroCajaToolStripStatusLabel3.Text = "?"
        End If
    End Sub

    ''' <summary>
    ''' Opens delivery notes non-modally after the hardware key, INGRESO permission on "REMITOS DE
    ''' VENTA" and a non-empty seller table.
    ''' </summary>
    Private Sub RemitoToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles RemitoToolStripMenuItem2.Click
        If Not VerificarConexionHARDKey() Then
            Return
        End If
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") Then
            Return
        End If

        If oTABLA_VENDEDORES.SELECT_COUNT() = 0 Then
            MessageBox.Show("No hay registros en la tabla de vendedores.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmMovimientos_ventas_remitos
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show() : .Focus()
        End With

    End Sub

    Private Sub RemitosToolStripButton1_Click(sender As Object, e As EventArgs) Handles RemitosToolStripButton1.Click
        RemitoToolStripMenuItem2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Login is called with an empty string. RefreshBarraEstado runs whether or not the login
    ''' succeeds, and it also rewrites the user label, so the status bar always shows the current
    ''' mDB.USUARIO.
    ''' </summary>
    Private Sub SeguridadLoguinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeguridadLoguinToolStripMenuItem.Click
        If oSeguridad.Login("") Then
            UsuarioToolStripStatusLabel.Text = mDB.USUARIO
        End If
        Call RefreshBarraEstado()
    End Sub

    Private Sub VendedoresToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VendedoresToolStripMenuItem2.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "VENDEDORES") Then
            Return
        End If
        With frmArchivos_vendedores
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Cashier cash closing from the toolbar. The box comes from local configuration or the search
    ''' dialog, and 0 from the search means cancel.
    ''' </summary>
    Private Sub CierreCajaToolStripButton1_Click(sender As Object, e As EventArgs) Handles CierreCajaToolStripButton1.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)") Then
            Return
        End If
        Dim aNumeroCaja As Short
        If oConfiguracionLocalEmpresa.NUMERO_CAJA <> Short.MinValue Then
            aNumeroCaja = oConfiguracionLocalEmpresa.NUMERO_CAJA
        Else
            oBuscar_numero_cajas.Buscar(True, 0)
            If oBuscar_numero_cajas.NUMERO = 0 Then Return
            aNumeroCaja = oBuscar_numero_cajas.NUMERO
        End If
        If Not oTABLA_CAJAS.EXISTE(aNumeroCaja) Then
            ' A configured box number that is missing from the table leads to a new search here
            ' instead of an error, unlike the tique flow.
            oBuscar_numero_cajas.Buscar(True, 0)
            If oBuscar_numero_cajas.NUMERO = 0 Then Return
            aNumeroCaja = oBuscar_numero_cajas.NUMERO
        End If
        ' A box is closed only in the database it belongs to. Its stored local number must equal
        ' mDB.P_NUMERO_LOCAL, and any other value stops the closing.
        If oTABLA_CAJAS.SELECT_NUMERO_LOCAL(aNumeroCaja) <> mDB.P_NUMERO_LOCAL Then
            Call oMessageBox.MostrarError("El número de base de datos local de la caja seleccionada (" & oTABLA_CAJAS.SELECT_NUMERO_LOCAL(aNumeroCaja) & " no coincide con la base de datos actual.", "MOVIMIENTOS > TESORERIA > CIERRE DE CAJA > Cerrar", "Los cierres de caja de la caja seleccionada debe realizarse en la respectiva sucursal y/o punto de venta y/o base de datos.", Nothing)
            Exit Sub
        End If

        ' OrElse short-circuits, so the question is asked only when the sales queue has pending
        ' entries. With 0 pending, the form opens directly. With, for example, 3 pending, it opens
        ' unless the user answers No.
        If Not oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 OrElse oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos ..." & vbNewLine _
                & "Se recomienda resolver antes de continuar o de lo contrario los valores del cierre podría resultar con incompletos." & vbNewLine & vbNewLine _
                & "Ignorar y continuar ?", "PUNTO DE VENTA > CIERRE DE CAJA", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> DialogResult.No Then
            With frmMovimientos_tesoreria_cierres_caja_cajeros
                .PRAMETRO_NUMERO_CAJA = aNumeroCaja
                .ShowDialog()
                .Dispose()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Sales profiles are opened with no hardware-key or permission check.
    ''' </summary>
    Private Sub PerfileslVentasToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PerfileslVentasToolStripMenuItem2.Click
        With frmArchivos_parametros_perfiles_ventas1
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' The cost-entries form needs only the hardware key and opens non-modally, as an MDI child
    ''' when configured.
    ''' </summary>
    Private Sub MovimientosAsientosCostosToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles MovimientosAsientosCostosToolStripMenuItem2.Click
        If Not VerificarConexionHARDKey() Then Return
        With frmMovimientos_costos_asientos
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show() : .Focus()
        End With
    End Sub

    Private Sub ActividadesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActividadesToolStripMenuItem.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "ACTIVIDADES") Then Return
        With frmArchivos_tabla_actividades
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show() : .Focus()
        End With
    End Sub

    Private Sub PasarDeCódigoAlfanuméricosANuméricosToolStripMenuItem1_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Listings are gated by IMPRIMIR permission instead of INGRESO.
    ''' </summary>
    Private Sub ListadosDeMovimientosPorÏtemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosDeMovimientosPorÏtemToolStripMenuItem.Click
        If Not oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE MOVIMIENTOS DE STOCK POR ITEMS") Then Return
        With frmListados_movimientos_stock_asientos_por_item
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub SubdiarioDeTesoreriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SubdiarioDeTesoreriaToolStripMenuItem.Click
        If Not oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "DIARIO DE TESORERIA") Then Return
        With frmListados_movimientos_tesoreria_diario
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub ListasDePrecioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListasDePrecioToolStripMenuItem.Click
        If Not oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") Then Return
        With frmArchivos_listas_precios
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Generates a counter-voucher for a purchase voucher. The search returns 0 when cancelled, and
    ''' the selected record is then read from its REGISTRO property.
    ''' </summary>
    Private Sub MovimientosGenerarContraValeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimientosGenerarContraValeToolStripMenuItem.Click
        If Not oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "GENERAR CONTRAVALE") Then Return
        If oBuscar_tesoreria_vale_credito.Buscar() = 0 Then Exit Sub

        Dim aRegistro As Integer = oBuscar_tesoreria_vale_credito.REGISTRO

        ' Three rules must hold: the voucher was used, it still has a balance, and it has no
        ' derived record yet. For example, an amount of 1000 with 400 used leaves 600 and passes,
        ' 1000 used leaves 0 and is rejected, and 0 used is rejected by this first test.
        If oVALES_COMPRA.SELECT_IMPORTE_USADO(aRegistro) = 0 Then
            oMessageBox.MostrarError("El vale no ha sido usado.", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "Únicamente los vales usados pueden generar contravale.", Nothing)
            Exit Sub
        End If
        If oVALES_COMPRA.SELECT_IMPORTE(aRegistro) - oVALES_COMPRA.SELECT_IMPORTE_USADO(aRegistro) <= 0 Then
            oMessageBox.MostrarError("El vale ha sido usado por el importe total.", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "Únicamente los vales parcialmente usados pueden generar contravale.", Nothing)
            Exit Sub
        End If
        If oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(aRegistro) Then
            oMessageBox.MostrarError("El vale ya tiene su contravale generado.", "MOVIMIENTOS > GENERAR CONTRAVALE", "", Nothing)
            Exit Sub
        End If

        ' The record number is passed before ShowDialog so the counter-voucher form works on the
        ' validated voucher.
        With frmMovimientos_tesoreria_vales_compra_contravale
            .PARAMETRO_REGISTRO = aRegistro
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Despite its Epson name, this handler is wired to ImpresorasHasarToolStripMenuItem and opens
    ''' the Hasar printer tools form.
    ''' </summary>
    Private Sub ImpresorasEpsonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresorasHasarToolStripMenuItem.Click
        With frmHerramientas_impresoras_hasar
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' cancelado is read before Dispose, because the form's state is gone once it is disposed. If
    ''' the database change was not cancelled, the user is told to restart and End stops the whole
    ''' application at once.
    ''' </summary>
    Private Sub HerramientasCambiarLaBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Click

        Dim aCERRAR_FORMULARIO As Boolean
        With frmBase_datos
            .ShowDialog()
            If .cancelado Then aCERRAR_FORMULARIO = True Else aCERRAR_FORMULARIO = False
            .Dispose()
        End With
        If aCERRAR_FORMULARIO = False Then
            MessageBox.Show("Ahora deberá reiniciar el GT.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If

    End Sub

    ''' <summary>
    ''' A local database number of 0 means this database is the central one, so there is nothing to
    ''' transmit and the handler exits.
    ''' </summary>
    Private Sub TransmitirServidorCentralToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles TransmitirServidorCentralToolStripMenuItem6.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL() = 0 Then
            oMessageBox.MostrarError("No es necesario la transferencia de los movimientos para la base de datos central.", "HERRAMIENTAS > Transferir a la Base de datos central.", "", Nothing)
            Exit Sub
        End If

        ' Same queue rule as cash closing. With no pending entries transmission starts directly,
        ' and otherwise only an explicit No stops it, because once sent those entries must be
        ' resolved on the central server.
        If Not oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 OrElse oMessageBox.MostrarPregunta("Existen comprobantes de venta en cola con estado indefinido que aún no han sido resueltos ..." & vbNewLine _
                        & "Si transmite de todas formas la situación ya no podrá resolverse en el punto de venta y deberá ser resuelta en el Servidor Central." & vbNewLine & vbNewLine _
                        & "Ignorar y continuar ?", "PUNTO DE VENTA > TRANSMITIR", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> DialogResult.No Then
            With frmMovimientos_transmitir_servidor
                .ShowDialog()
                .Dispose()
            End With
        End If

    End Sub

    Private Sub PasarACódigoNuméricoToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Opens the Epson fiscal printer tools modally and disposes the form on close.
    ''' </summary>
    Private Sub ImpresoraEpsonToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ImpresoraEpsonToolStripMenuItem4.Click
        With frmHerramientas_impresoras_epson
            .ShowDialog()
            .Dispose()
        End With
    End Sub

End Class
