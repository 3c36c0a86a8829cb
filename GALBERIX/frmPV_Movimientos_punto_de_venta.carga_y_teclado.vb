' Sets up and drives a point-of-sale ticket screen. The constructor applies local settings for
' window size and menu panel, writes the function-key legends, binds the ticket item grid and
' prepares the dynamic tax code. Load then fills the header with seller and cash register, resets
' item and ticket variables, refreshes the payment totals and shows an optional logo. KeyDown
' sends function keys to MENU_ routines, grouped by whether no modifier, Ctrl or Alt is held.
' MENNU shows a menu picker and sends the chosen option to the same routines.
Imports System.IO

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oEMPRESA

Imports ZenlaNix
Imports ZenlaNix.mConfiguracion_Local
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports ZenlaNix.oConfiguracion_LocalDeMaquina


Imports Fenix_Seguridad_SQLServer_GT.oSegu_Arch

Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox

Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

    Public dsVENTAS_FACTURAS As New DataSetVENTAS_FACTURAS
    ''' <summary>
    ''' Three public limit flags, each False when the form is created; code outside this class can
    ''' set them because they are public.
    ''' </summary>
    Public PASAR_IMPORTES_LIMITES As Boolean = False
    Public PASAR_IMPORTE_MAXIMO_EFECTIVO As Boolean = False
    Public PASAR_IMPORTE_MAXIMO_TARJETA As Boolean = False

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Window state comes from local machine configuration, so each workstation can open the
        ' screen maximized or not.
        If oConfiguracionLocal.INICIAR_TIQUEADORA_MAXIMIZADO = True Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        ' The side menu starts shown or hidden per local configuration; Ctrl+F1
        ' (MENU_MOSTRAR_OCULTAR_MENU) can change it later.
        If oConfiguracionLocal.INICIAR_MENU_TIQUEADORA = True Then
            Me.PanelMenu.Visible = True
        Else
            Me.PanelMenu.Visible = False
        End If

        ' The form opens in item-entry mode: ticket and article panels are visible and the
        ' payments panel stays hidden until it is needed.
        Me.PanelTique.Visible = True
        Me.PanelArticulo.Visible = True
        Me.PanelPagos.Visible = False

        DECIMALES_CANTIDAD = DECIMALES_CANTIDAD
        DECIMALES_PRECIO = DECIMALES_PRECIO
        ' Function-key codes start at 112 for F1, so subtracting 111 gives the key number: a
        ' configured code of 114 yields 3 and the legend "F3 CANTIDAD". Str puts a leading space
        ' before positive numbers, which LTrim removes.
        Me.LeyendasCantidadToolStripStatusLabel1.Text = "F" & LTrim(Str(oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.TeclaF3Cantidad) - 111)) & _
        " CANTIDAD"
        Me.LeyendaPrecioToolStripStatusLabel12.Text = "F" & LTrim(Str(oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.TeclaF4Precio) - 111)) & _
        " PRECIO"
        Me.LeyendaCerrarVentaToolStripStatusLabel6.Text = "F" & LTrim(Str(oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.TeclaF5Cerrardeventa) - 111)) & _
        " CERRAR"
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.Text = "F" & LTrim(Str(oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.TeclaF1Puertovirtual) - 111)) & _
        " FISCAL"
        Me.LeyendaListaPreciosToolStripStatusLabel4.Text = "F" & LTrim(Str(oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(TeclasFuncionPuntoVentaENUM.TeclaF7Listadeprecios) - 111)) & _
        " LISTA PRECIOS"

        ' The last grid column is stretched to the form width so it fills the remaining space.
        dg.Columns(dg.Columns.Count - 1).Width = Me.Width

        '' ORDENAR LAS COLUMNAS POR RENGLON
        oPV_Movimientos_punto_de_venta.dsTIQUE = New DataSetMovimientos_puntos_venta_tique
        ' A new ticket dataset is stored on oPV_Movimientos_punto_de_venta, and its ITEMS table
        ' feeds the grid through the BindingSource. AutoGenerateColumns is False so the
        ' designer-defined columns are kept.
        bs = New BindingSource With {.DataSource = oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS}
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
        ' Sorting on RENGLON keeps rows in line-number order whatever order they were added in.
        bs.Sort = "RENGLON"


        'Inicializar el Codigo Dinamico
        oImpuestos.IniciaCompilador()
        ' The tax engine needs these calls in order: start the compiler, generate the code,
        ' compile it, then build the tax collection. A compile failure only shows the collected
        ' errors, and construction goes on.
        oImpuestos.GenerarCodigoDinamico()
        If Not oImpuestos.CompilarCodigoDinamico() Then
            oMessageBox.MostrarError(oImpuestos.sbErroresCompilacion.ToString, _
            "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes B", _
            "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.", Nothing)
        End If
        'Instanciando la lista. Parte 1  de 3
        oImpuestos.IniciarColeccionImpuestos()

        ' The starting comprobante type comes from company-level configuration; F4 reloads the
        ' same setting later.
        TIPO_COMPROBANTE_INICIAL = oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA

        'PRECIOS
        CODIGO_LISTA_PRECIOS_TIQUE = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub frmPV_Movimientos_punto_de_venta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form is pinned to the top-left corner of the screen on every load.
        Me.Top = 0
        Me.Left = 0


        '''DATOS CABECERA: VENDEDOR
        Me.NombreVendedorToolStripStatusLabel5.Text = PARAMETRO_NUMERO_VENDEDOR.ToString & " - " & _
            oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR)
        '''DATOS CABECERA: NUMERO DE CAJA
        Me.NumeroCajaToolStripStatusLabel1.Text = Format(PARAMETRO_NUMERO_CAJA, "00000")

        ' The fiscal-port legend built in the constructor is hidden as soon as the form loads.
        Me.PuertoVirtualNombreVendedorToolStripStatusLabel5.Visible = False

        '''Borrando las varaiables a utilizar para la operación de Movimientos.
        Me.ResetVariablesItem()

        '''ACTUALIZAR
        Me.ActualizarPanelTotalPagos()

        '''''''CARGANDO EL LOGO
        If oConfiguracionLocal.PATH_LOGO_PV <> "" Then
            ' The logo path is checked for existence first. Any error while loading the image is
            ' caught and ignored, so a bad file leaves the panel without a logo and the form still
            ' loads.
            Try
                If IO.File.Exists(oConfiguracionLocal.PATH_LOGO_PV) Then
                    Me.PanelLogo.BackgroundImage = Image.FromFile(oConfiguracionLocal.PATH_LOGO_PV)
                End If
            Catch ex As Exception
            End Try
        End If

        'Borrando las varaiables a utilizar para la operación de Movimientos.
        Me.ResetVariablesTique()
    End Sub

    Private Sub frmMovimientos_punto_de_venta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While the scanner box is disabled, every key is ignored, so no menu can open over
        ' another operation.
        If txtEscaner.Enabled = False Then
            Exit Sub
        End If

        ' Keys with neither Alt nor Ctrl held. Each handled case sets e.Handled before calling its
        ' routine.
        If e.Alt = False AndAlso e.Control = False Then
            Select Case e.KeyCode
                Case Keys.F1
                    e.Handled = True
                    Me.MENNU()
                Case Keys.F2
                    e.Handled = True
                    Me.MENU_PORCENTAJE_BONIFICACION()
                Case Keys.F3
                    ' Item search needs a comprobante type first. On this error path e.Handled
                    ' stays False.
                    If TIPO_COMPROBANTE = TiposComprobanteENUM.Ninguno Then
                        oMessageBox.MostrarError("Falta establecer el tipo de comprobante.", "PUNTO DE VENTA > Ingreso de código", "", Nothing)
                        Exit Sub
                    End If
                    e.Handled = True
                    Me.MENU_BUSCAR_ITEMS()
                Case Keys.F4
                    Dim resultado As Boolean
                    e.Handled = True
                    '' cuando solo está TICKETS
                    TIPO_COMPROBANTE_INICIAL = oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA
                    ' The menu is chosen by the configured starting type: B and C share the
                    ' ticket-invoice menu, A and ticket-invoice A share the invoice menu, X uses
                    ' the 1001 menu, and anything else falls back to the plain ticket menu.
                    Select Case oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA
                        Case TiposComprobanteENUM.Tique
                            resultado = MENU_TIPO_COMPROBANTE_TIQUE()
                        Case TiposComprobanteENUM.Factura_B
                            resultado = MENU_TIPO_COMPROBANTE_TIQUE_FACTURA()
                        Case TiposComprobanteENUM.Factura_C
                            resultado = MENU_TIPO_COMPROBANTE_TIQUE_FACTURA()
                        Case TiposComprobanteENUM.Factura_A
                            resultado = MENU_TIPO_COMPROBANTE_FACTURA()
                        Case TiposComprobanteENUM.Ticket_Factura_A
                            resultado = MENU_TIPO_COMPROBANTE_FACTURA()
                        Case TiposComprobanteENUM.Comprobante_X
                            resultado = MENU_TIPO_COMPROBANTE_COMPROBANTE_1001()
                        Case Else
                            resultado = MENU_TIPO_COMPROBANTE_TIQUE()
                    End Select
                    ' The confirmation appears only when the chosen menu routine returns True.
                    If resultado = True Then
                        oMessageBox.MostrarInformacion("Impresión fiscal habilitada.", _
                        "MOVIMIENTOS > PUNTO DE VENTA > FACTURACION > Cambiar tipo de comprobante")

                    End If
                Case Keys.F5
                    e.Handled = True
                    ' F5 always switches to the virtual (X) type, whatever the configuration says,
                    ' and then returns focus to the scanner.
                    TIPO_COMPROBANTE_INICIAL = TiposComprobanteENUM.Comprobante_X
                    Select Case MENU_TIPO_COMPROBANTE_COMPROBANTE_1001()
                        Case True
                            oMessageBox.MostrarInformacion("Impresión virtual activada.", _
                            "MOVIMIENTOS > PUNTO DE VENTA > FACTURACION > Cambiar tipo de comprobante.")
                    End Select
                    Me.txtEscaner.Focus()
                Case Keys.F6
                    e.Handled = True
                    Me.MENU_CANTIDAD()
                Case Keys.F7
                    e.Handled = True
                    Me.MENU_PRECIO()
                Case Keys.F8
                    e.Handled = True
                    Me.MENU_LISTA_PRECIOS_ITEM()
                Case Keys.F9
                    e.Handled = True
                    Me.MENU_TIPO_COMPROBANTE_FACTURA()
                Case Keys.F10
                    e.Handled = True
                    Me.MENU_CERRAR_COMPROBANTE()
                Case Keys.F11
                    e.Handled = True
                    Me.MENU_LISTA_PRECIOS_TIQUE()
                Case Keys.F12
                    e.Handled = True
                    Me.MENU_TIPO_COMPROBANTE()
                ' Escape closes the form when no ticket is open; with an open ticket it cancels
                ' the comprobante instead, so an open sale cannot be left by closing the screen.
                Case Keys.Escape
                    e.Handled = True
                    If ESTADO_PUNTO_VENTA <> TiposEstadoPuntoVentaENUM.Tique_Abierto Then
                        Me.SalirToolStripButton1_Click(sender, e)

                        Exit Sub
                    End If
                    Me.MENU_CANCELAR_COMPROBANTE()
            End Select
            ' Leaving here keeps unmodified keys from reaching the Ctrl and Alt branches below.
            Exit Sub
        End If


        ' Ctrl combinations use KeyValue, the numeric key code, compared against Keys members.
        ' Ctrl+F4, F7 and F8 are matched but do nothing.
        If e.Alt = False AndAlso e.Control = True Then
            Select Case e.KeyValue
                Case Keys.F1
                    e.Handled = True
                    MENU_MOSTRAR_OCULTAR_MENU()
                Case Keys.F2
                    e.Handled = True
                    MENU_PORCENTAJE_DESCUENTO_GENERAL()
                Case Keys.F3
                    e.Handled = True
                    MENU_DATOS_CLIENTE()
                Case Keys.F4
                Case Keys.F5
                    e.Handled = True
                    ' 1001 is compared directly as the virtual type, so a repeated Ctrl+F5 reports
                    ' an error instead of changing the type again.
                    If Me.TIPO_COMPROBANTE <> 1001 Then
                        Me.CambioTipoComprobante1001()
                    Else
                        oMessageBox.MostrarError("El comprobante ya estaba iniciado con el tipo virtual.", "MOVIMIENTOS > PUNTO DE VENTA > Cambiar el tipo de comprobante tipo virtual", "", Nothing)
                    End If
                Case Keys.F6
                    e.Handled = True
                    MENU_PORCENTAJE_RECARGO_GENERAL()
                Case Keys.F7
                Case Keys.F8
                Case Keys.F9
                    e.Handled = True
                    ' Resetting ticket variables is refused while a ticket is open, so an ongoing
                    ' sale is not cleared.
                    If ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.Tique_Abierto Then
                        oMessageBox.MostrarError("Operación iválida mientras hay un tique está abierto.", "PUNTO DE VENTA > TIQUES > Cambiar puerto", "", Nothing)
                        Exit Sub
                    End If
                    Me.ResetVariablesTique()
            End Select
            Exit Sub
        End If

        ' Reached whenever Alt is held, with or without Ctrl; only F1 acts, opening the price
        ' console.
        Select Case e.KeyValue
            Case Keys.F1
                e.Handled = True
                MENU_CONSOLA_PRECIOS()
        End Select

    End Sub

    ''' <summary>
    ''' Buscar shows the option picker and leaves the choice in eleccion, which is checked for
    ''' Cancelar before dispatching.
    ''' </summary>
    Private Sub MENNU()

        oPV_Movimientos_punto_venta_menu.Buscar()
        If oPV_Movimientos_punto_venta_menu.eleccion = PV_TiposOpcionMenuENUM.Cancelar Then
            Exit Sub
        End If
        ' Each option calls the same routine as its function key, so menu and keyboard follow the
        ' same path.
        Select Case oPV_Movimientos_punto_venta_menu.eleccion
            Case PV_TiposOpcionMenuENUM.TipoComprobante
                Me.MENU_TIPO_COMPROBANTE()
            Case PV_TiposOpcionMenuENUM.DatosCliente
                Me.MENU_DATOS_CLIENTE()
            Case PV_TiposOpcionMenuENUM.PorcentajeDescuento
                Me.MENU_PORCENTAJE_DESCUENTO_GENERAL()
            Case PV_TiposOpcionMenuENUM.PorcentajeRecargo
                Me.MENU_PORCENTAJE_RECARGO_GENERAL()
            Case PV_TiposOpcionMenuENUM.ListaPrecios
                Me.MENU_LISTA_PRECIOS_ITEM()
            Case PV_TiposOpcionMenuENUM.BuscarItemVenta
                Me.MENU_BUSCAR_ITEMS()
            Case PV_TiposOpcionMenuENUM.PorcentajeBonificacion
                Me.MENU_PORCENTAJE_BONIFICACION()
            Case PV_TiposOpcionMenuENUM.Cantidad
                Me.MENU_CANTIDAD()
            Case PV_TiposOpcionMenuENUM.Precio
                Me.MENU_PRECIO()
            Case PV_TiposOpcionMenuENUM.CerrarComprobanteContado
                Me.MENU_CERRAR_COMPROBANTE()
            Case PV_TiposOpcionMenuENUM.ImprimirComprobante
                Me.MENU_IMPRIMIR_COMPROBANTE()
            Case PV_TiposOpcionMenuENUM.MailComprobante
                Me.MENU_MAIL_COMPROBANTE()
            Case PV_TiposOpcionMenuENUM.ConsolaPrecios
                Me.MENU_CONSOLA_PRECIOS()
            Case PV_TiposOpcionMenuENUM.ImprimirFiscal
                Me.MENU_IMPRIMIR_FISCAL()
            Case PV_TiposOpcionMenuENUM.CancelarComprobante
                Me.MENU_CANCELAR_COMPROBANTE()
            ' The current-account close option is matched but has no action.
            Case PV_TiposOpcionMenuENUM.CerrarComprobanteCtaCte
        End Select

    End Sub

End Class
