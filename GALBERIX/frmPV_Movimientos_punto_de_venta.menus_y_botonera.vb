' Handles the point-of-sale menu and button commands: reprinting or e-mailing the last receipt of
' the session, switching receipt type, editing customer data, discount, surcharge, bonus,
' quantity, price and price list, item search, and closing the current sale. The methods share the
' form's sale state: ESTADO_PUNTO_VENTA, TIPO_COMPROBANTE, REGISTRO, the IMPORTE_* totals and the
' on-screen text boxes. Commands that change amounts call TOTALIZA afterwards. Closing runs in a
' fixed order: MENU_CERRAR_COMPROBANTE validates the sale, collects payments and handles any
' on-account balance, then CERRAR_COMPROBANTE books the change and hands off to the closer for the
' current receipt type.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

#Region "CONTROL DE MENUS Y BOTONERA"

    Private Sub MENU_IMPRIMIR_COMPROBANTE()
        ' Reprinting is allowed only in the idle INICIO state. During a sale, the receipt prints
        ' when it is closed instead.
        If ESTADO_PUNTO_VENTA <> TiposEstadoPuntoVentaENUM.INICIO Then
            oMessageBox.MostrarError("No está disponible mientras realiza una venta." & vbCrLf & _
                                     "Para imprimir la venta en curso cierre el comprobante y se imprimirá automáticamente.", "MOVIMIENTOS > PUNTO DE VENTA > Reimprimir ultimo comprobante reciente.")
            Exit Sub
        End If

        ' Only FACTURA_A_, FACTURA_B and COMPROBANTE_1001 pass this filter. Every other type is
        ' rejected with its description from oTIPOS_COMPROBANTE.
        If TIPO_COMPROBANTE <> TiposComprobanteENUM.FACTURA_A_ _
            And TIPO_COMPROBANTE <> TiposComprobanteENUM.FACTURA_B _
                  And TIPO_COMPROBANTE <> TiposComprobanteENUM.COMPROBANTE_1001 Then
            oMessageBox.MostrarError("Los comprobantes " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(TIPO_COMPROBANTE) & " no pueden reimprimirse.", "MOVIMIENTOS > PUNTO DE VENTA > Reimprimir ultimo comprobante reciente.")
            Exit Sub
        End If

        ' REGISTRO = 0 means no receipt has been generated in this session, so there is nothing to
        ' reprint.
        If REGISTRO = 0 Then
            oMessageBox.MostrarError("Registro inexistente.", "MOVIMIENTOS > PUNTO DE VENTA > Reimprimir ultimo comprobante reciente.", "Esta opción imprime el último comprobante generado en la sesión en curso. Para imprimir una factura cualquiera puede ingresar a Imprimir del menú de Explorar facturas.")

            Exit Sub
        End If

        frmWaitImprimiendo.Show()
        frmWaitImprimiendo.Refresh()

        Dim imp As String

        ' An empty configured cash-register printer name falls back to the default printer name.
        ' The chosen name is passed only to the formats that take a printer argument.
        If oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL <> "" Then
            imp = oConfiguracionLocalEmpresa.IMPRESORA_CAJA_CONSUMIDOR_FINAL

        Else

            imp = oMovimientosVentasFacturacion.ObtenerDefaultPrinterName

        End If


        Try
            ' FACTURA_A_ and FACTURA_B are printed only when their stored regime is
            ' FACTURA_ELECTRONICA. For any other regime, the Try block finishes without printing
            ' or showing a message.
            If TIPO_COMPROBANTE <> TiposComprobanteENUM.COMPROBANTE_1001 Then

                Dim tipor = oVENTAS_FACTURAS.SELECT_TIPO_REGIMEN(mDB.P_NUMERO_LOCAL, REGISTRO)

                If tipor = TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA Then

                    ' Format 1 builds a Crystal A4 report and format 2 prints to a roll printer.
                    ' Any other configured value prints nothing.
                    Select Case oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_ELECTRONICA_CONSUMIDOR_FINAL
                        Case 1

                            Dim rpt = oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.ImprimirFacturaElectronicaCrearReport(mDB.P_NUMERO_LOCAL, REGISTRO, 1, imp)

                            Try
                                ' Prints one copy, uncollated, from page 1 to page 99. The Finally
                                ' block closes and disposes the report even when printing throws.
                                rpt.PrintToPrinter(1, False, 1, 99)
                            Finally
                                rpt.Close()
                                rpt.Dispose()
                            End Try

                        Case 2
                            oMovimientos_ventas_facturas_imprimir_printer_rollo_factura_electronica.Imprimir(mDB.P_NUMERO_LOCAL, REGISTRO, imp)
                    End Select
                End If
            Else

                ' COMPROBANTE_1001 uses its own format setting. Codes 1 and 3 are the Crystal A4
                ' variants and take no printer name. Codes 2, 4 and 5 pass imp. Unlisted codes
                ' print nothing.
                Select Case oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X_CONSUMIDOR_FINAL
                    Case 1
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4NormalCrystal(mDB.P_NUMERO_LOCAL, REGISTRO)
                    Case 3
                        oMovimientos_ventas_facturas_imprimir_crystal_facturaX.ImprimirA4SinMembreteCrystal(mDB.P_NUMERO_LOCAL, REGISTRO)

                    Case 2
                        oMovimientos_ventas_facturas_imprimir_facturaX_printer_object_A4.ImprimirA4EcoVerticalPrinterObject(mDB.P_NUMERO_LOCAL, REGISTRO, imp)
                    Case 4
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloConEncabezadoRolloAncho(mDB.P_NUMERO_LOCAL, REGISTRO, imp)

                    Case 5
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_facturaX.ImprimirTiqueRolloAnchoSinMebrete(mDB.P_NUMERO_LOCAL, REGISTRO, imp)

                End Select
            End If
        Catch ex As Exception
            ' Printing errors are caught and shown here, so execution still reaches the
            ' wait-screen disposal below.
            oMessageBox.MostrarExepcion("No fue posible imprimir el comprobante.", "MOVIMIENTOS > FACTURACION > IMPRIMIR COMPROBANTE", ex, "Imprima el tique desde Facturación una vez resueldo el problema en windows.")
        End Try


        ' The wait screen is disposed on both the success path and the handled-exception path.
        frmWaitImprimiendo.Dispose()

    End Sub

    ''' <summary>
    ''' E-mails the last receipt of the session as a PDF. The checks run in order: a receipt exists,
    ''' its type is FACTURA_A_ or FACTURA_B, and an SMTP host is configured for the current CUIT.
    ''' Each check exits early when it fails.
    ''' </summary>
    Private Sub MENU_MAIL_COMPROBANTE()

        If REGISTRO = 0 Then
            oMessageBox.MostrarError("Registro inexistente..", "MOVIMIENTOS > PUNTO DE VENTA > Enviar factura electrónica por e-mail.", "Esta opción envía por E-mail el último comprobante generado en la sesión en curso. Para enviar por E-mail su comprobante puede ingresar a Enviar por e-mail del menú de Explorar facturas.")
            Exit Sub
        End If

        If TIPO_COMPROBANTE <> TiposComprobanteENUM.FACTURA_A_ And TIPO_COMPROBANTE <> TiposComprobanteENUM.FACTURA_B Then
            oMessageBox.MostrarError("Los comprobantes " & oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(TIPO_COMPROBANTE) & " no pueden enviarse por e-mail.", "MOVIMIENTOS > PUNTO DE VENTA > Enviar factura electrónica por e-mail.")
            Exit Sub
        End If

        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & vbCrLf & vbCrLf & "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub
        End If

        Dim cancelado As Boolean
        Dim email As String

        ' The dialog is prefilled with the customer's stored MAIL. Its cancel flag and edited
        ' address are read before Dispose, because the dialog's controls are not used after
        ' disposal.
        With frmPV_Movimientos_punto_venta_enviar_email
            .txtMail.Text = MAIL
            .ShowDialog()

            If .cancelado = False Then
                email = .txtMail.Text
                cancelado = False
            Else
                email = ""
                cancelado = True
            End If

            .Dispose()
        End With


        If cancelado = True Then
            Exit Sub
        End If

        ' The PDF is written to CONST_CARPETA_APPLICATION_DATA under this fixed name. The same
        ' path is attached in MAIL_FE.
        Dim arch As String = "FACTURA.PDF"
        Dim enviado As Boolean = False

        frmWaitEnviandoEMail.Show()
        frmWaitEnviandoEMail.Refresh()

        Cursor = Cursors.WaitCursor

        Try
            ' Companies whose IVA condition is RESPONSABLE_INSCRIPTO use PDF_FE_B. Every other
            ' condition uses PDF_FE_C.
            Select Case oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)
                Case TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO
                    oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_B(mDB.P_NUMERO_LOCAL, REGISTRO, CONST_CARPETA_APPLICATION_DATA, arch, oMovimientosVentasFacturacion.ObtenerDefaultPrinterName)
                Case Else
                    oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.PDF_FE_C(mDB.P_NUMERO_LOCAL, REGISTRO, CONST_CARPETA_APPLICATION_DATA, arch, oMovimientosVentasFacturacion.ObtenerDefaultPrinterName)
            End Select


            oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(email, New String() {CONST_CARPETA_APPLICATION_DATA & "\" & arch})

            ' This flag is set only if both PDF creation and sending finish without an exception,
            ' so the success message is shown only then.
            enviado = True

        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo enviar la factura por E-mail.", "MOVIMIENTOS > PUNTO DE VENTA > Enviar por E-mail.", ex, "Verifique que la dirección se a la correcta.")
        End Try

        ' The cursor and wait screen are restored after the Try block, so they are reset whether
        ' or not sending failed.
        Cursor = Cursors.Default

        frmWaitEnviandoEMail.Hide()
        frmWaitEnviandoEMail.Dispose()
        If enviado Then
            oMessageBox.MostrarInformacion("El registro ha sido enviado.", "MOVIMIENTOS > PUNTO DE VENTA > Envair factura por E-mail.")
        End If
    End Sub


    Private Sub MENU_TIPO_COMPROBANTE()

        ' Buscar lets the user pick a receipt type. Its result is read from tipo_comprobante.
        oPV_Movimientos_punto_venta_tipo_comprobante.Buscar()

        ' Picking the current type again changes nothing. The message shown is the same whichever
        ' type was picked.
        If TIPO_COMPROBANTE = oPV_Movimientos_punto_venta_tipo_comprobante.tipo_comprobante Then
            oMessageBox.MostrarError("Ya estaba en modo tique de impresora fiscal.", "MOVIMIENTOS > TIQUES > Cambiar tipo de comprobante")
            txtEscaner.Focus()
            Exit Sub
        End If

        ' Each type has its own switch routine. A False return aborts without refocusing the
        ' scanner. FACTURA_A_ and FACTURA_B share one routine. Types not listed here skip straight
        ' to refocusing.
        Select Case oPV_Movimientos_punto_venta_tipo_comprobante.tipo_comprobante
            Case TiposComprobanteENUM.TIQUE
                If Not MENU_TIPO_COMPROBANTE_TIQUE() Then Exit Sub
            Case TiposComprobanteENUM.TICKET_FACTURA_A_
                If Not MENU_TIPO_COMPROBANTE_TIQUE_FACTURA() Then Exit Sub
            Case TiposComprobanteENUM.FACTURA_A_
                If Not MENU_TIPO_COMPROBANTE_FACTURA() Then Exit Sub
            Case TiposComprobanteENUM.FACTURA_B
                If Not MENU_TIPO_COMPROBANTE_FACTURA() Then Exit Sub
            Case TiposComprobanteENUM.COMPROBANTE_1001
                If Not MENU_TIPO_COMPROBANTE_COMPROBANTE_1001() Then Exit Sub
        End Select

        txtEscaner.Focus()

    End Sub

    ''' <summary>
    ''' Edits the customer data (number, name, document, IVA condition, e-mail) held on the form.
    ''' Returns True only when the dialog is accepted. MENU_CERRAR_COMPROBANTE relies on a False
    ''' return to abort closing a FACTURA_A_ or FACTURA_B on account.
    ''' </summary>
    Private Function MENU_DATOS_CLIENTE() As Boolean

        ' Edits are refused while a fiscal ticket-invoice (A or B) is open in
        ' INICIAL_COMPROBANTE_FISCAL state with instant fiscal printing enabled.
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA AndAlso _
       ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.INICIAL_COMPROBANTE_FISCAL AndAlso (TIPO_COMPROBANTE = TiposComprobanteENUM.TICKET_FACTURA_A_ Or TIPO_COMPROBANTE = TiposComprobanteENUM.TICKET_FACTURA_B) Then

            oMessageBox.MostrarError("Existe un comprobante fiscal abierto.", "MOVIMIENTOS > TIQUES > Datos del cliente")

            Return False

        End If

        With frmPV_Movimientos_punto_venta_datos_cliente

            .txtNumero_cliente.Text = txtNumero_cliente.Text
            .txtNombre.Text = txtNombre_cliente.Text

            .txtTipo_documento.SelectedValue = TIPO_DOCUMENTO
            .txtNumero_documento.Text = NUMERO_DOCUMENTO
            .txtTipo_condicion_iva.SelectedValue = CInt(TIPO_CONDICION_IVA)

            .txtMail.Text = MAIL

            .ShowDialog()

            ' Form values are overwritten only on accept. A cancelled dialog leaves the current
            ' customer data untouched.
            If Not .CANCELADO Then
                txtNumero_cliente.Text = .txtNumero_cliente.Text
                txtNombre_cliente.Text = .txtNombre.Text

                TIPO_DOCUMENTO = CType(.txtTipo_documento.SelectedValue, TiposDocumentoENUM)
                NUMERO_DOCUMENTO = .txtNumero_documento.Text
                TIPO_CONDICION_IVA = CType(.txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)

                MAIL = .txtMail.Text

                MENU_DATOS_CLIENTE = True
            Else
                MENU_DATOS_CLIENTE = False
            End If

            .Dispose()
        End With

    End Function

    Private Sub MENU_PORCENTAJE_DESCUENTO_GENERAL()

        ' An empty cash-register password for the CUIT skips the supervisor login. OrElse ensures
        ' Login is called only when a password exists.
        If oTABLA_CUITS.SELECT_CONTRASENA_CAJAS(mDB.REGISTRO_CUIT) = "" OrElse oPV_Movimientos_punto_venta_contrasena_supervisor_cajas.Login Then
            With frmMovimientos_punto_de_venta_comando_porcentaje_descuento_general

                ' txtPorcentaje_descuento also stores surcharges as negative values. Only a
                ' positive value is treated as a discount and used to prefill the dialog.
                If Decimal.Parse(txtPorcentaje_descuento.Text) > 0 Then
                    .txtPorcentaje.Text = txtPorcentaje_descuento.Text
                End If
                .ShowDialog()

                If Not .CANCELADO Then
                    ' Shows two decimals with thousands grouping. TOTALIZA then recomputes totals
                    ' with the new percentage.
                    txtPorcentaje_descuento.Text = Format(Decimal.Parse(.txtPorcentaje.Text), "###,###,##0.00")
                    TOTALIZA()
                End If

                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Surcharges are stored negated in the discount box, with no supervisor check. For example,
    ''' entering 5 writes "-5.00", and an existing -5.00 prefills the dialog as 5.00.
    ''' </summary>
    Private Sub MENU_PORCENTAJE_RECARGO_GENERAL()
        With frmMovimientos_punto_de_venta_comando_porcentaje_recargo_general

            If Decimal.Parse(txtPorcentaje_descuento.Text) < 0 Then
                .txtPorcentaje.Text = Format(-Decimal.Parse(txtPorcentaje_descuento.Text), "###,###,##0.00")
            End If
            .ShowDialog()

            If Not .CANCELADO Then
                txtPorcentaje_descuento.Text = Format(-Decimal.Parse(.txtPorcentaje.Text), "###,###,##0.00")
                TOTALIZA()
            End If

            .Dispose()
        End With

        txtEscaner.Focus()

    End Sub

    Private Sub MENU_LISTA_PRECIOS_ITEM()
        ' The search opens on the current list code. CODIGO = 0 means nothing was chosen, so the
        ' current list stays.
        oBuscar_listas_precio_consumidores_finales.Buscar(Integer.Parse(txtCodigo_lista_precios.Text))

        If oBuscar_listas_precio_consumidores_finales.CODIGO <> 0 Then
            txtCodigo_lista_precios.Text = oBuscar_listas_precio_consumidores_finales.CODIGO.ToString
        End If

    End Sub

    ''' <summary>
    ''' Works like MENU_LISTA_PRECIOS_ITEM, but also stores the chosen list in
    ''' CODIGO_LISTA_PRECIOS_TIQUE rather than only updating the text box.
    ''' </summary>
    Private Sub MENU_LISTA_PRECIOS_TIQUE()
        oBuscar_listas_precio_consumidores_finales.Buscar(Integer.Parse(txtCodigo_lista_precios.Text))

        If oBuscar_listas_precio_consumidores_finales.CODIGO <> 0 Then
            CODIGO_LISTA_PRECIOS_TIQUE = oBuscar_listas_precio_consumidores_finales.CODIGO
            txtCodigo_lista_precios.Text = oBuscar_listas_precio_consumidores_finales.CODIGO.ToString
        End If
    End Sub

    Private Sub MENU_BUSCAR_ITEMS()

        ' Facil returns the selected item code priced with the current list, or an empty string
        ' when nothing is chosen.
        Dim cod As String = oBuscar_items_venta_con_precio.Facil(Integer.Parse(txtCodigo_lista_precios.Text))

        If cod <> "" Then
            ' Controls are disabled while the code is parsed and added as an item.
            ' ResetVariablesItem runs only after an item was added.
            DeshabilitarControles()

            ParseEscanerAddItemNormal(cod)

            HabilitarControles()

            ResetVariablesItem()
        End If

    End Sub

    Private Sub MENU_PORCENTAJE_BONIFICACION()
        ' Uses the same supervisor password gate as the general discount.
        If oTABLA_CUITS.SELECT_CONTRASENA_CAJAS(mDB.REGISTRO_CUIT) = "" OrElse oPV_Movimientos_punto_venta_contrasena_supervisor_cajas.Login Then
            With frmMovimientos_punto_de_venta_comando_porcentaje_bonificacion

                .ShowDialog()

                If Not .CANCELADO Then
                    txtPorcentaje_bonificacion.Text = Format(Decimal.Parse(.txtPorcentaje.Text), "###,###,##0.00")
                    TOTALIZA()
                End If

                .Dispose()
            End With
        End If
    End Sub

    Private Sub MENU_CANTIDAD()
        With frmMovimientos_punto_de_venta_comando_cantidad

            .ShowDialog()

            If Not .cancelado Then
                ' Only reformats the quantity with FORMATO_CANTIDAD. No totals are recomputed
                ' here.
                txtCantidad.Text = Format(Decimal.Parse(.txtCantidad.Text), mVariablesGlobales.FORMATO_CANTIDAD)
            End If

            .Dispose()
        End With
    End Sub

    Private Sub MENU_PRECIO()
        If oTABLA_CUITS.SELECT_CONTRASENA_CAJAS(mDB.REGISTRO_CUIT) = "" OrElse oPV_Movimientos_punto_venta_contrasena_supervisor_cajas.Login Then
            With frmMovimientos_punto_de_venta_comando_precio

                .ShowDialog()

                If Not .CANCELADO Then
                    ' An empty price in the dialog stores the text "AUTOMATICO" instead of a
                    ' number. A non-empty price is written from PARAMETRO_PRECIO, not from the
                    ' dialog's text.
                    If .txtPrecio.Text <> "" Then
                        txtPrecio.Text = Format(.PARAMETRO_PRECIO, mVariablesGlobales.FORMATO_PRECIO)
                    Else
                        txtPrecio.Text = "AUTOMATICO"
                    End If

                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Closing is refused in the idle state and when the total is zero. The zero check also guards
    ''' the division by IMPORTE_TOTAL below. The payments window must then be accepted before
    ''' anything else happens.
    ''' </summary>
    Private Sub MENU_CERRAR_COMPROBANTE()
        If ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.INICIO Then
            oMessageBox.MostrarError("Comando de cierre inválido en estado de reposo.", "MOVIMIENTOS > PUNTO DE VENTA")
            Exit Sub
        End If

        If Decimal.Parse(txtImporte_total.Text) = 0 Then
            oMessageBox.MostrarError("El importe Total resulta cero.", "MOVIMIENTOS > PUNTO DE VENTA")
            Exit Sub
        End If

        If VENTANA_PAGOS() = False Then
            Exit Sub
        End If

        ' A non-zero on-account amount requires a chosen customer. A client search returning 0
        ' aborts the close. FACTURA_A_ and FACTURA_B also require accepted customer data.
        If IMPORTE_CUENTA_CORRIENTE <> 0 Then
            Dim cliente As Integer = oBuscar_cliente.Buscar()

            If cliente = 0 Then
                Exit Sub
            End If

            txtNumero_cliente.Text = cliente.ToString
            txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(cliente)

            If (TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_A_ Or TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_B) Then


                If MENU_DATOS_CLIENTE() = False Then
                    Exit Sub
                End If
            End If

            ' Scales the customer's on-account surcharge by the share of the total left on
            ' account. For example, rate 10, on account 400 and total 1000 give 10 * 400 / 1000 =
            ' 4. Applied to the whole 1000, that 4 % equals 10 % of the 400.
            Dim prec As Decimal = oTABLA_CLIENTES.SELECT_PORCENTAJE_RECARGO_CTACTE(cliente) * IMPORTE_CUENTA_CORRIENTE / IMPORTE_TOTAL

            PORCENTAJE_RECARGO_CTACTE = prec

            TOTALIZA()

            ' Captures IMPORTE_TOTAL as TOTALIZA leaves it with the surcharge set. The surcharge
            ' is then cleared and totals recomputed, so the credit check below sees the amount
            ' without it.
            Dim importe_total_con_recargo As Decimal = IMPORTE_TOTAL

            PORCENTAJE_RECARGO_CTACTE = 0

            TOTALIZA()

            ' The amount checked is the unsurcharged total minus the net payments. For example,
            ' total 1000, payments 700 and change 0 check 300 on account.
            If Not ValidaVentaCuentaCorriente(Integer.Parse(txtNumero_cliente.Text), IMPORTE_TOTAL - (IMPORTE_PAGOS - IMPORTE_VUELTO)) Then
                Exit Sub
            End If

            Dim VENTANA_PAGOS_resultado As Boolean

            With frmPV_Movimientos_punto_de_venta_ctacte
                .PARAMETRO_IMPORTE_TOTAL = importe_total_con_recargo
                .PARAMETRO_IMPORTE_PAGOS = IMPORTE_PAGOS

                ' The surcharge legend is set only when the scaled percentage is positive.
                If prec > 0 Then
                    .PARAMETRO_LEYENDA_RECARGO = "Incluye un recargo por pago enctacte de " & Format(prec, "###,###,##0.00") & " %"
                End If

                .ShowDialog()

                If Not .CANCELADO Then
                    ' Uses the surcharged total captured above, minus payments.
                    IMPORTE_CUENTA_CORRIENTE = importe_total_con_recargo - IMPORTE_PAGOS
                    VENTANA_PAGOS_resultado = True
                Else
                    VENTANA_PAGOS_resultado = False
                End If

                .Dispose()

                ' On cancel, totals are recomputed with the surcharge still cleared and closing
                ' stops. On accept, the surcharge is reapplied so the closed receipt carries it.
                If Not VENTANA_PAGOS_resultado Then
                    TOTALIZA()
                    Exit Sub
                Else

                    PORCENTAJE_RECARGO_CTACTE = prec

                    TOTALIZA()
                End If

            End With
        Else
            ' Without an on-account amount, any earlier surcharge percentage is cleared before
            ' closing.
            PORCENTAJE_RECARGO_CTACTE = 0
            TOTALIZA()

        End If

        ActualizarPanelTotalPagos()

        CERRAR_COMPROBANTE()

        txtEscaner.Focus()
    End Sub

    Private Sub CERRAR_COMPROBANTE()

        ' Non-zero change is booked against the treasury entry for payment medium 1. The first
        ' matching row is reduced, or a new row with a negative IMPORTE_DEBE is added.
        If Decimal.Parse(txtImporte_vuelto.Text) <> 0 Then
            Dim arr() As System.Data.DataRow = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = 1")

            Dim reg As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow


            If arr.Count > 0 Then
                reg = CType(arr(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow)

                ' Both branches leave IMPORTE_DEBE equal to the debit minus the change. For
                ' example, 500 and 120 give 380, while 100 and 150 give -(150 - 100) = -50.
                If reg.IMPORTE_DEBE - Decimal.Parse(txtImporte_vuelto.Text) >= 0 Then
                    reg.IMPORTE_DEBE = reg.IMPORTE_DEBE - Decimal.Parse(txtImporte_vuelto.Text)
                    reg.IMPORTE_HABER = 0
                Else
                    reg.IMPORTE_DEBE = -(Decimal.Parse(txtImporte_vuelto.Text) - reg.IMPORTE_DEBE)
                    reg.IMPORTE_HABER = 0
                End If
            Else
                ' The new row's account, type, description and currency are all looked up for
                ' medium 1. The row has RENGLON 1, exchange rate 1 and reconciliation state 1.
                reg = oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                reg.CODIGO_CUENTA = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(1)
                reg.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(1))

                reg.TIPO_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MEDIO_PAGO(1)
                reg.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(TiposMedioPagoENUM.MONEDA_LOCAL)

                reg.CODIGO_MEDIO_PAGO = 1
                reg.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(1)
                reg.DETALLE = ""

                reg.IMPORTE_DEBE = -Decimal.Parse(txtImporte_vuelto.Text)
                reg.IMPORTE_HABER = 0
                reg.ESTADO_CONCILIACION = 1

                reg.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(1)
                reg.TIPO_CAMBIO = 1

                reg.RENGLON = 1

                oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(reg)
            End If

        End If

        ' The sale condition is cash only when nothing is left on account. Otherwise it is on
        ' account.
        If IMPORTE_CUENTA_CORRIENTE = 0 Then
            TIPO_CONDICION_VENTA = TiposCondicionVentaENUM.CONTADO
        Else
            TIPO_CONDICION_VENTA = TiposCondicionVentaENUM.CUENTA_CORRIENTE

        End If


        Dim resultado As Boolean


        ' Each receipt type has its own closer. Ticket-invoices A and B share one closer, as do
        ' electronic invoices A and B. A type not listed leaves resultado False.
        Select Case TIPO_COMPROBANTE
            Case TiposComprobanteENUM.TIQUE
                resultado = CERRAR_COMPROBANTE_TIQUE()
            Case TiposComprobanteENUM.TICKET_FACTURA_A_
                resultado = CERRAR_COMPROBANTE_TICKET_FACTURA()
            Case TiposComprobanteENUM.TICKET_FACTURA_B
                resultado = CERRAR_COMPROBANTE_TICKET_FACTURA()
            Case TiposComprobanteENUM.FACTURA_A_
                resultado = CERRAR_COMPROBANTE_FACTURA_ELECTRONICA_BC()
            Case TiposComprobanteENUM.FACTURA_B
                resultado = CERRAR_COMPROBANTE_FACTURA_ELECTRONICA_BC()
            Case TiposComprobanteENUM.COMPROBANTE_1001
                resultado = CERRAR_COMPROBANTE_TIPO_1001()
        End Select

        ' Only a successful close updates the status bar, resets the tique variables and swaps the
        ' article panel for the payments panel. On failure these are left as they were. NUMERO1 is
        ' padded to 5 digits and NUMERO2 to 8, so 3 shows as 00003.
        If resultado Then
            TipoComprobanteToolStripStatusLabel15.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(TIPO_COMPROBANTE)
            Numero1TiqueToolStripStatusLabel4.Text = Format(NUMERO1, "00000")
            Numero2TiqueToolStripStatusLabel4.Text = Format(NUMERO2, "00000000")
            FechaTiqueToolStripStatusLabel2.Text = Format(FECHA, "dd/MM/yyyy")
            HoraToolStripStatusLabel5.Text = Format(Date.Now, "hh:mm:ss")

            ResetVariablesTique()

            PanelArticulo.Visible = False
            PanelPagos.Visible = True

        End If


    End Sub


#End Region
End Class
