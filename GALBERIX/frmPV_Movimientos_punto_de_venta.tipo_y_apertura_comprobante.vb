' Switches the point-of-sale form between receipt types (tique, tique factura B, electronic
' invoice B or C, and the 1001 type), opens a new receipt of the chosen type, cancels an open
' receipt and guards the window against closing. Each MENU_TIPO_COMPROBANTE_* function first
' checks the configuration and refuses while a tique-type receipt is open under instant fiscal
' printing. It then gets the business unit and establishment numbers from the point-of-sale table
' or asks the user for them. Only after that does it commit TIPO_COMPROBANTE, NUMERO1,
' NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO and the caption. ABRIR_COMPROBANTE reads that
' TIPO_COMPROBANTE, calls the matching opener, resets the per-receipt flags and sets
' ESTADO_PUNTO_VENTA to AbiertoPenditeComprobante. FormClosing, the menu guards and
' MENU_CANCELAR_COMPROBANTE all test that state, so a type must be chosen before a receipt is
' opened.
Option Explicit On

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Datos_GT.mDB
Imports Fenix_Impresion_preimpreso_GT.mImpresion_Preimpreso

Imports Fenix_Impresion_preimpreso_GT.mImpresion_estatica
Imports Fenix_Facturacion_Electronica.mFacturacionElectronica

Imports ZenlaNix
Imports ZenlaNix.mConfiguracionLocal
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Hardware_Finger_Print.mFutronic
Imports ValleVo.mImpresionPreimpreso
Imports Fenix_Impresion_preimpreso_GT.mParrafos
Imports Fenix_Seguridad_SQLServer_GT
Imports System.Management
Imports System.Data.SqlClient
Imports System.Web
Imports Fenix_Impresion_preimpreso_GT.mSeguridadImpresion
Imports ValleVo
Imports Fenix_Driver_HARDKey_GT.Hardkey
Imports Fenix_Logger_GT
Imports GALBERIX.mLibrerias
Imports GALBERIX.Circuito_Administrativo.mAuditorias
Imports Fenix_Facturacion_Electronica.oFE
Imports EvriRex
Imports Fenix_Impresion_preimpreso_GT
Imports GALBERIX.ofrmPV_Movimientos_punto_de_venta_impresion_fiscal
Imports CrystalDecisions.Shared
Imports Fenix_Logger_GT.oLogger_GT
Imports Fenix_Generador_Listados
Imports GALBERIX.ofcsCodigos_impuestos
Imports GALBERIX.ofrmPLU_Articulos_PV_tipo_operacion
Imports FendeZa
Imports Fenix_Generacion_Factuas_Borrador_GT.mFacturas_Borrador

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

#Region "MENU"

    ''' <summary>
    ''' Selects plain tique mode on the tique point of sale. It needs a configured fiscal printer, a
    ''' tique point-of-sale number that is set and exists in oTABLA_PUNTOS_VENTA, and no open
    ''' receipt while instant printing is on. Each failed check shows its own message and returns
    ''' False before any form field changes.
    ''' </summary>
    Private Function MENU_TIPO_COMPROBANTE_TIQUE() As Boolean

        'Si la impresion de comprobantes fiscales es instantanea el punto de venta de tique tiene que estar establecido 
        If oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Short.MinValue Then
            oMessageBox.MostrarError("Configure la impresora fiscal.", "MOVIMIENTOS > PUNTO DE VENTA", "Ingrese por parámetros.")
            Return False
        End If
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta para tique consumidor final.", "PUNTO DE VENTAS > TIQUES > Abrir tique", "Ingrese a los parámetros y seleccion la opción Punto de venta tique consumidor final.")
            Return False
        End If
        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) = False Then
            oMessageBox.MostrarError("Punto de venta establecido para tiques consumidor final inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If
        ' Unlike the other three menu functions, this guard does not look at TIPO_COMPROBANTE, so
        ' any open receipt blocks the switch to tique, including a 1001 or an electronic invoice.
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA AndAlso ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante Then
            oMessageBox.MostrarError("No puede cambiar al modo fiscal mientras hay un comprobante Tique abierto.", "MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante.")
            Return False
        End If

        ' The table returns 0 when a point of sale has no business unit, so 0 means "unset" here
        ' and the user is prompted instead. Cancelling the prompt returns False, and the previous
        ' receipt type stays in force.
        Dim NUMERO_UNIDAD_NEGOCIO_AUX As Byte
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) <> 0 Then
            NUMERO_UNIDAD_NEGOCIO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE)
        Else
            If oBuscar_numero_unidad_negocio.Buscar Then
                NUMERO_UNIDAD_NEGOCIO_AUX = oBuscar_numero_unidad_negocio.NUMERO
            Else
                Return False
            End If
        End If
        ' The establishment uses Short.MinValue as its "unset" marker rather than 0. A stored 0 is
        ' therefore accepted as a real establishment number, while MinValue triggers the prompt.
        Dim NUMERO_ESTABLECIMIENTO_AUX As Short
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) <> Short.MinValue Then
            NUMERO_ESTABLECIMIENTO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE)
        Else
            If oBuscar_numero_establecimiento.Buscar Then
                NUMERO_ESTABLECIMIENTO_AUX = oBuscar_numero_establecimiento.NUMERO
            Else
                Return False
            End If
        End If

        ' These assignments come only after every check and prompt has succeeded. A failed switch
        ' therefore never leaves the form half on one type and half on another.
        TIPO_COMPROBANTE = TiposComprobanteENUM.Tique
        NUMERO1 = oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE
        NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO_AUX
        NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO_AUX
        ' The seller-name status label is hidden for tique and shown only in the 1001 mode.
        PuertoVirtualNombreVendedorToolStripStatusLabel5.Visible = False
        Me.Text = "TIQUE"
        Return True
    End Function
    ''' <summary>
    ''' Selects the generic 1001 receipt on the PUNTO_VENTA_OTROS point of sale. No fiscal printer
    ''' is required for this type, so that check is absent here.
    ''' </summary>
    Private Function MENU_TIPO_COMPROBANTE_COMPROBANTE_1001() As Boolean

        If oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta de tipo otros.", "PUNTO DE VENTAS > TIQUES > Cambiar tipo de comprobante", "Ingrese a los parámetros y seleccion la opción Punto de venta para otros comprobantes.")
            Return False
        End If
        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS) = False Then
            oMessageBox.MostrarError("Punto de venta establecido para el comprobante inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If
        ' Blocks the switch only when the open receipt is one of the three tique types. For
        ' example, with a FacturaElectronicaB receipt open, the switch is allowed even under
        ' instant printing.
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA AndAlso ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante _
                AndAlso (TIPO_COMPROBANTE = TiposComprobanteENUM.Tique Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaB Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaA) Then
            oMessageBox.MostrarError("Operación iválida mientras un comprobante tique está abierto.", "MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If

        Dim NUMERO_UNIDAD_NEGOCIO_AUX As Byte
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS) <> 0 Then
            NUMERO_UNIDAD_NEGOCIO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS)
        Else
            If oBuscar_numero_unidad_negocio.Buscar Then
                NUMERO_UNIDAD_NEGOCIO_AUX = oBuscar_numero_unidad_negocio.NUMERO
            Else
                Return False
            End If
        End If
        Dim NUMERO_ESTABLECIMIENTO_AUX As Short
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS) <> Short.MinValue Then
            NUMERO_ESTABLECIMIENTO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS)
        Else
            If oBuscar_numero_establecimiento.Buscar Then
                NUMERO_ESTABLECIMIENTO_AUX = oBuscar_numero_establecimiento.NUMERO
            Else
                Return False
            End If
        End If

        TIPO_COMPROBANTE = TiposComprobanteENUM.Comprobante1001
        NUMERO1 = oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS
        NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO_AUX
        NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO_AUX
        ' This is the only receipt mode in this file that shows the seller-name label.
        PuertoVirtualNombreVendedorToolStripStatusLabel5.Visible = True
        Me.Text = "VENTAS"
        Return True
    End Function
    ''' <summary>
    ''' Tique factura shares PUNTO_VENTA_CAJA_TIQUE with plain tique, so the same point of sale,
    ''' business unit and establishment apply to both. Only the receipt type and the customer data
    ''' differ.
    ''' </summary>
    Private Function MENU_TIPO_COMPROBANTE_TIQUE_FACTURA() As Boolean

        'Si la impresion de comprobantes fiscales es instantanea el punto de venta de tique tiene que estar establecido 
        If oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Short.MinValue Then
            oMessageBox.MostrarError("Configure la impresora fiscal.", "MOVIMIENTOS > PUNTO DE VENTA", "Ingrese por parámetros.")
            Return False
        End If

        If oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta para tique factura.", "PUNTO DE VENTAS > TIQUES > Cambiar tipo de comprobante", "Ingrese a los parámetros y seleccion la opción Punto de venta tique factura.")
            Return False
        End If
        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) = False Then
            oMessageBox.MostrarError("Punto de venta establecido para tiques consumidor final inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA AndAlso ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante _
                        AndAlso (TIPO_COMPROBANTE = TiposComprobanteENUM.Tique Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaB Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaA) Then
            oMessageBox.MostrarError("Operación iválida mientras un comprobante tique está abierto.", "MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If

        ' Customer data is asked for here unless the configured starting type is already
        ' TiqueFacturaB. If MENU_DATOS_CLIENTE returns False, the switch is abandoned before any
        ' field is committed.
        If oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA <> TiposComprobanteENUM.TiqueFacturaB Then
            If MENU_DATOS_CLIENTE() = False Then
                Return False
            End If
        End If


        Dim NUMERO_UNIDAD_NEGOCIO_AUX As Byte
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) <> 0 Then
            NUMERO_UNIDAD_NEGOCIO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE)
        Else
            If oBuscar_numero_unidad_negocio.Buscar Then
                NUMERO_UNIDAD_NEGOCIO_AUX = oBuscar_numero_unidad_negocio.NUMERO
            Else
                Return False
            End If
        End If
        Dim NUMERO_ESTABLECIMIENTO_AUX As Short
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) <> Short.MinValue Then
            NUMERO_ESTABLECIMIENTO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE)
        Else
            If oBuscar_numero_establecimiento.Buscar Then
                NUMERO_ESTABLECIMIENTO_AUX = oBuscar_numero_establecimiento.NUMERO
            Else
                Return False
            End If
        End If

        ' This function always selects the B variant. TiqueFacturaA is only recognised by the
        ' guards and by ABRIR_COMPROBANTE, not set here.
        TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaB
        NUMERO1 = oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE
        NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO_AUX
        NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO_AUX
        PuertoVirtualNombreVendedorToolStripStatusLabel5.Visible = False
        Me.Text = "TIQUE FACTURA B"
        Return True
    End Function
    ''' <summary>
    ''' Selects electronic invoicing on PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA. The final letter, B or
    ''' C, depends on the VAT condition of REGISTRO_CUIT and is decided after all other checks and
    ''' the optional customer prompt.
    ''' </summary>
    Private Function MENU_TIPO_COMPROBANTE_FACTURA() As Boolean
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta para facturas electrónicas.", "PUNTO DE VENTAS > TIQUES > Cambiar tipo de comprobante", "Ingrese a los parámetros y seleccion la opción Punto de venta factura.")
            Return False
        End If
        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA) = False Then
            oMessageBox.MostrarError("Punto de venta establecido para factura elecrtrónica es inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA AndAlso ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante _
                            AndAlso (TIPO_COMPROBANTE = TiposComprobanteENUM.Tique Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaB Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaA) Then
            oMessageBox.MostrarError("Operación iválida mientras un comprobante tique está abierto.", "MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            Return False
        End If

        Dim NUMERO_UNIDAD_NEGOCIO_AUX As Byte
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA) <> 0 Then
            NUMERO_UNIDAD_NEGOCIO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA)
        Else
            If oBuscar_numero_unidad_negocio.Buscar Then
                NUMERO_UNIDAD_NEGOCIO_AUX = oBuscar_numero_unidad_negocio.NUMERO
            Else
                Return False
            End If
        End If
        Dim NUMERO_ESTABLECIMIENTO_AUX As Short
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA) <> Short.MinValue Then
            NUMERO_ESTABLECIMIENTO_AUX = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA)
        Else
            If oBuscar_numero_establecimiento.Buscar Then
                NUMERO_ESTABLECIMIENTO_AUX = oBuscar_numero_establecimiento.NUMERO
            Else
                Return False
            End If
        End If

        'Si en el punto de venta el tipo de comprobante inicial no es FE B o FE C significa que es un punto de venta configurado para TIQUE FACTURA B
        If oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = TiposComprobanteENUM.FacturaElectronicaB = False And oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = TiposComprobanteENUM.FacturaElectronicaC = False Then
            ' VB evaluates each "A = X = False" as "(A = X) = False", so the test reads "initial
            ' type is neither FE B nor FE C". For example, an initial type of TiqueFacturaB makes
            ' both terms True, and the customer data is requested.
            If MENU_DATOS_CLIENTE() = False Then
                Return False
            End If
        End If

        ' A Responsable_inscripto condition gives invoice B; every other VAT condition falls to C.
        ' Unlike the other menu functions, the caption is set inside this branch, because it
        ' depends on the chosen letter.
        If oTABLA_CUITS.SELECT_CONDICION_IVA(REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.Responsable_inscripto Then
            TIPO_COMPROBANTE = TiposComprobanteENUM.FacturaElectronicaB
            Me.Text = "FACTURA ELECTRONICA B"
        Else
            TIPO_COMPROBANTE = TiposComprobanteENUM.FacturaElectronicaC
            Me.Text = "FACTURA ELECTRONICA C"
        End If
        NUMERO1 = oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA
        NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO_AUX
        NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO_AUX
        PuertoVirtualNombreVendedorToolStripStatusLabel5.Visible = False
        Return True
    End Function
    ''' <summary>
    ''' Toggles the side menu and saves the new visibility through oConfiguracionLocal.Grabar. The
    ''' flag is written before the panel changes, so the saved value always matches the panel state
    ''' after the call.
    ''' </summary>
    Private Sub MENU_MOSTRAR_OCULTAR_MENU()

        If Me.PanelMenu.Visible = False Then
            oConfiguracionLocal.INICIAR_MENU_TIQUEADORA = True
            oConfiguracionLocal.Grabar()
            Me.PanelMenu.Visible = True
        Else
            oConfiguracionLocal.INICIAR_MENU_TIQUEADORA = False
            oConfiguracionLocal.Grabar()
            Me.PanelMenu.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Shows the price-lookup terminal modally and disposes it as soon as the dialog closes.
    ''' </summary>
    Private Sub MENU_CONSOLA_PRECIOS()

        With frmTerminalConsultaPrecios
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Cancels the close while a receipt is open, so the user must finish or cancel it first.
    ''' Otherwise the fiscal printer driver is finalised and disposed, and any exception is
    ''' swallowed so that it cannot stop the window from closing.
    ''' </summary>
    Private Sub frmMovimientos_punto_de_venta_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante Then
            oMessageBox.MostrarError("No puede cerrar la ventana porque hay un tiquet abierto.", "FormClosing", "Cierre el tiquet o cancele el comprobante antes de salir.")
            e.Cancel = True
            Exit Sub
        End If
        If oDriverImpresoraFiscal IsNot Nothing Then
            Try
                oDriverImpresoraFiscal.Finalizar()
                oDriverImpresoraFiscal.Dispose()
                ' Clearing the reference makes the IsNot Nothing test skip the teardown if this
                ' handler runs again.
                oDriverImpresoraFiscal = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens a receipt of the type already chosen by a MENU_TIPO_COMPROBANTE_* call. It returns
    ''' False with the form state unchanged, apart from NUMERO2 and FECHA, if the type-specific
    ''' opener refuses.
    ''' </summary>
    Private Function ABRIR_COMPROBANTE() As Boolean

        ' Defaults for receipts that receive no number from the printer. The fiscal openers
        ' overwrite both with the printer's values, while the others keep 0 and today's date,
        ' which ABRIR_COMPROBANTE_TIPO_1001 then uses for its licence check.
        NUMERO2 = 0
        FECHA = Date.Today
        ' FacturaElectronicaB and FacturaElectronicaC share one opener. Any type not named in the
        ' chain, including Comprobante1001, falls to the 1001 opener in the Else branch.
        If TIPO_COMPROBANTE = TiposComprobanteENUM.Tique Then
            If ABRIR_COMPROBANTE_TIQUE() = False Then Return False

        ElseIf TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaB Or TIPO_COMPROBANTE = TiposComprobanteENUM.TiqueFacturaA Then
            If ABRIR_COMPROBANTE_TIQUE_FACTURA() = False Then Return False

        ElseIf TIPO_COMPROBANTE = TiposComprobanteENUM.FacturaElectronicaB Then
            If ABRIR_COMPROBANTE_FACTURA_E() = False Then Return False

        ElseIf TIPO_COMPROBANTE = TiposComprobanteENUM.FacturaElectronicaC Then
            If ABRIR_COMPROBANTE_FACTURA_E() = False Then Return False

        Else
            If ABRIR_COMPROBANTE_TIPO_1001() = False Then Return False

        End If

        PASAR_IMPORTES_LIMITES = False
        PASAR_IMPORTE_MAXIMO_EFECTIVO = False
        PASAR_IMPORTE_MAXIMO_TARJETA = False
        RENGLON = 0
        PanelArticulo.Visible = True
        PanelPagos.Visible = False
        ' The state is set last. The menu guards, FormClosing and cancel see a receipt as open
        ' only after every step above has succeeded.
        ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante
        Me.txtEscaner.Focus()
        Return True


    End Function
    ''' <summary>
    ''' With instant fiscal printing off, this returns True without contacting the printer, leaving
    ''' NUMERO2 at 0 and FECHA at today.
    ''' </summary>
    Private Function ABRIR_COMPROBANTE_TIQUE() As Boolean

        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA Then
            Me.Cursor = Cursors.WaitCursor
            ' Controls stay disabled while the printer call runs so that no input arrives
            ' mid-operation. They are re-enabled and the cursor restored before the result is
            ' checked, so the failure path also leaves the form usable.
            DeshabilitarControles()
            Dim RESULTADO As Boolean = oPV_Movimientos_punto_venta_impresion_fiscal.ABRIR_TIQUE(PARAMETRO_NUMERO_VENDEDOR)
            HabilitarControles()
            Me.Cursor = Cursors.Default
            If RESULTADO = False Then
                Return False
            End If
            ' The receipt number and date come from the fiscal printer after a successful opening,
            ' replacing the defaults set in ABRIR_COMPROBANTE.
            NUMERO2 = oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2
            FECHA = oPV_Movimientos_punto_venta_impresion_fiscal.FECHA

        End If
        Return True
    End Function
    Private Function ABRIR_COMPROBANTE_TIQUE_FACTURA() As Boolean

        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA Then
            Me.Cursor = Cursors.WaitCursor
            DeshabilitarControles()

            ' The customer name comes directly from txtNombre_cliente, together with the document
            ' and VAT fields held by the form, so these must be filled before a tique factura is
            ' opened.
            Dim RESULTADO As Boolean = oPV_Movimientos_punto_venta_impresion_fiscal.ABRIR_TIQUE_FACTURA(TIPO_COMPROBANTE, txtNombre_cliente.Text, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, TIPO_CONDICION_IVA, PARAMETRO_NUMERO_VENDEDOR)
            HabilitarControles()
            Me.Cursor = Cursors.Default
            If RESULTADO = False Then
                Return False
            End If
            NUMERO2 = oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2
            FECHA = oPV_Movimientos_punto_venta_impresion_fiscal.FECHA

        End If
        Return True

    End Function
    ''' <summary>
    ''' Checks that electronic invoicing can proceed: a web service URL is chosen, a certificate is
    ''' installed, the point of sale is set and exists, and its local number matches the installed
    ''' database. Nothing is sent to the web service here.
    ''' </summary>
    Private Function ABRIR_COMPROBANTE_FACTURA_E() As Boolean

        'Obtengo la URL del WS. Puede ser homologación o producción
        If oTABLA_CUITS.SELECT_FE_TIPO_WEBSERVICE(REGISTRO_CUIT) = TiposWebServicesEnum.No_definido Then
            oMessageBox.MostrarError("No ha establecido una URL para el Web Service. Diríjase al menu Archivos/Parámetros, donde podrá seleccionar la URL de Web Service.", "MOVIMIENTOS > VENTAS > FACTURACION")
            Return False
        End If

        If oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(REGISTRO_CUIT) Is Nothing Then
            oMessageBox.MostrarError("El certificado digital no está instalado.", "MOVIMIENTOS > VENTAS > FACTURACION")
            Return False
        End If
        ' An expired certificate only shows a message with its expiry date. Execution continues,
        ' and this check never makes the function return False.
        If CertificadoX509Vencido() Then
            oMessageBox.MostrarError("El certificado digital está vencido desde " & Format(oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(REGISTRO_CUIT).NotAfter, "dd/MM/yyyy") & " y deberá renovarlo antes de continuar.", "MOVIMIENTOS > VENTAS > FACTURACION")
        End If
        If oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA = Integer.MinValue Then
            oMessageBox.MostrarError("No se estableció el punto de venta para facturas electrónicas.", "MOVIMIENTOS > PUNTO DE VENTA DE CAJA > Abrir comprobante", "Ingrese a los parámetros y establezca el número de punto de venta.")
            Return False
        End If
        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA) = False Then
            oMessageBox.MostrarError("El número de punto de venta " & oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA & " establecido para facturas electrónicas no existe en la tabla de puntos de venta.", "MOVIMIENTOS > PUNTO DE VENTA DE CAJA > Abrir comprobante")
            Return False
        End If
        ' The point of sale must belong to the same local database number as the one installed.
        ' The message pads the number with Format "00000", so point of sale 12 is shown as 00012.
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_LOCAL(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA) <> oGT_META_DATOS.SELECT_NUMERO_LOCAL Then
            oMessageBox.MostrarError("El número local de base de datos del punto de venta " & Format(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_FACTURA_ELECTRONICA, "00000") & " no coincide con el de la base de datos instalada.", "MOVIMIENTOS > FACTURACION > Abrir comprobante")
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Validates the PUNTO_VENTA_OTROS point of sale and then the licence. The receipt number stays
    ''' at the 0 set by ABRIR_COMPROBANTE.
    ''' </summary>
    Private Function ABRIR_COMPROBANTE_TIPO_1001() As Boolean

        If oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta para otros comprobantes.", "PUNTO DE VENTAS > TIQUES > Abrir tique 1001.", "Ingrese a los parámetros en el menú de Gestión y seleccion la opción Punto de venta tique consumidor final.")
            Return False
        End If
        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS) = False Then
            oMessageBox.MostrarError("Punto de venta establecido para otros comprobantes inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES > Abrir tique 1001")
            Return False
        End If


        ' EN INICIAR COMPROBANTE SE COMPLETA FECHA. POR LO TANTO PRIMERO TIENEN QUE PODER ABRIR UN COMPROBANTE Y LUEGO VERIFICAR SI ESTA VENCIDO LA LICENCIA PARA PODER OPERAR CON PV
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Returns False without asking when no receipt is open or when the user answers No. Otherwise
    ''' it calls CancelarComprobante and returns True, telling the caller that a cancellation
    ''' happened.
    ''' </summary>
    Private Function MENU_CANCELAR_COMPROBANTE() As Boolean

        If ESTADO_PUNTO_VENTA <> TiposEstadoPuntoVentaENUM.AbiertoPenditeComprobante Then Return False

        If oMessageBox.MostrarPregunta("Está seguro que desea cancelar el comprobante en curso ?", "PUNTO DE VENTA > FACTURACION > Cancelar comprobante") = DialogResult.No Then
            Return False
        End If
        CancelarComprobante()
        Return True
    End Function


#End Region


End Class
