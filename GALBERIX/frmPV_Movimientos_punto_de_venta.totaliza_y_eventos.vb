' Handles the point-of-sale form's fiscal side. It closes a ticket or invoice on the fiscal
' printer and totals the items in dsVENTAS_FACTURAS into form-level sums, checking them against
' the printer's own subtotal. It also wires the toolbar, scanner box, grid keys and item picture.
' TOTALIZA fills IMPORTE_TOTAL, IMPORTE_DESCUENTO and the SUMA_ fields, and
' CERRAR_COMPROBANTE_TICKET_FACTURA later passes them to the printer close call. A queue record
' brackets each close. GRABAR_COLA creates it before printing, and BORRAR_COLA marks it
' CANCELADO_POR_ERROR_IF on a printer failure, or CONFIRMADO once GRABAR_TIQUE has saved the sale.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the printer closed the ticket and the sale was saved. When
    ''' IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA is set, only the close is sent, because the printer
    ''' object already holds the number and date. Otherwise it opens the ticket, prints every item
    ''' row and then closes.
    ''' </summary>
    Private Function CERRAR_COMPROBANTE_TICKET_FACTURA() As Boolean 'EMISION DE TIQUE FACTURAS Y FACTURAS B
        '*****************************
        oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar cerrar el tique número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & ".", "MOVIMIENTOS > PUNTO DE VENTA > GRABAR", Windows.Forms.DialogResult.OK)
        '*****************************

        Dim TEMP_REGISTRO_COLA As Integer

        ' Instant mode: no open or per-row printing happens in this method, only the close call
        ' below.
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA Then


            ' Number, date and emission form come from the printer object before the queue record
            ' is created.
            NUMERO2 = oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2
            FECHA = oPV_Movimientos_punto_venta_impresion_fiscal.FECHA
            TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.IF_IMPRESORA_FISCAL

            ' The queue record is created before the close, so a failed close can be marked as
            ' cancelled.
            TEMP_REGISTRO_COLA = GRABAR_COLA()

            ' Input is locked while the printer works and unlocked before the result is checked.
            DeshabilitarControles()
            Dim RESP = oPV_Movimientos_punto_venta_impresion_fiscal.CERRAR_TIQUE_FACTURA_B(dsVENTAS_FACTURAS, oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA, IMPORTE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE, IMPORTE_CUENTA_CORRIENTE, IMPORTE_TOTAL)
            HabilitarControles()

            ' On failure the queue record is cancelled, nothing is saved and the method logs and
            ' returns False.
            If RESP = False Then
                '*****************************
                BORRAR_COLA(TEMP_REGISTRO_COLA, mTiposGeneral.TiposEstadoColaENUM.CANCELADO_POR_ERROR_IF)
                oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "IF_Cerrar_Tique() arrojó error y se cancela Grabar", "MOVIMIENTOS > PUNTO DE VENTA > GRABAR", Windows.Forms.DialogResult.OK)
                '*****************************
                Return False
            End If



        Else

            ' A failed open returns before any queue record exists, so there is nothing to cancel.
            If oPV_Movimientos_punto_venta_impresion_fiscal.ABRIR_TIQUE_FACTURA(TIPO_COMPROBANTE, txtNombre_cliente.Text, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, TIPO_CONDICION_IVA, PARAMETRO_NUMERO_VENDEDOR) = False Then
                Return False
            End If

            '------------------------

            NUMERO2 = oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2
            ' These are set only after a successful open, when the printer object holds the new
            ' number and date.
            FECHA = oPV_Movimientos_punto_venta_impresion_fiscal.FECHA
            TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.IF_IMPRESORA_FISCAL

            TEMP_REGISTRO_COLA = GRABAR_COLA()

            ' Rows are printed in dataset order, and the first row the printer rejects cancels the
            ' queue record and ends the method.
            For i = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count - 1

                ' The bonification is the price minus the fixed internal tax, ICLYGN and TH
                ' amounts, times the row percentage, rounded to 2 places. For example, PRECIO 121
                ' with those taxes at 0 and 10 percent gives 12.10. The final price comes from
                ' mDB.CALCULA_PRECIO_FINAL, also rounded to 2 places.
                With dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(i)

                    '---------------------------------

                    Dim IMPORTE_BONIFICACION_TEMP = Redondeo(((.PRECIO - .IMPUESTO_INTERNO_FIJO - .IMPUESTO_ICLYGN - .IMPUESTO_TH) * .PORCENTAJE_BONIFICACION) / 100, 2)

                    '---------------------

                    Dim PRECIO_FINAL_TEMP = Redondeo(mDB.CALCULA_PRECIO_FINAL(.PRECIO_NETO, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO, .IMPUESTO_ICLYGN, .IMPUESTO_TH), 2)


                    ' Each row is printed with the final price, its bonification amount and its
                    ' tax data.
                    If oPV_Movimientos_punto_venta_impresion_fiscal.IMPRIMIR_RENGLON_TIQUE_FACTURA_B(.DESCRIPCION, .CANTIDAD, PRECIO_FINAL_TEMP, IMPORTE_BONIFICACION_TEMP, .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO, .IMPUESTO_ICLYGN, .IMPUESTO_TH, .CODIGO, .TIPO_ITEM_STOCK) = False Then
                        BORRAR_COLA(TEMP_REGISTRO_COLA, mTiposGeneral.TiposEstadoColaENUM.CANCELADO_POR_ERROR_IF)
                        Return False
                    End If

                End With

            Next i


            ' Closes with the totals that TOTALIZA left in IMPORTE_DESCUENTO, IMPORTE_TOTAL and
            ' the current-account fields.
            If oPV_Movimientos_punto_venta_impresion_fiscal.CERRAR_TIQUE_FACTURA_B(dsVENTAS_FACTURAS, oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA, IMPORTE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE, IMPORTE_CUENTA_CORRIENTE, IMPORTE_TOTAL) = False Then
                BORRAR_COLA(TEMP_REGISTRO_COLA, mTiposGeneral.TiposEstadoColaENUM.CANCELADO_POR_ERROR_IF)
                Return False
            End If

        End If

        ' Both branches reach this point only after a successful close.
        oMessageBox.GrabarArchivoLog("Log de control", "El tique fiscal número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " ha sido cerrado.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", Windows.Forms.DialogResult.OK)

        ' GRABAR_TIQUE saves the sale using the queue record and returns the REGISTRO used for the
        ' condition lookup below.
        REGISTRO = GRABAR_TIQUE(TEMP_REGISTRO_COLA)

        ' The queue record is confirmed only after the save has returned.
        BORRAR_COLA(TEMP_REGISTRO_COLA, mTiposGeneral.TiposEstadoColaENUM.CONFIRMADO)

        oMessageBox.GrabarArchivoLog("Log de control", "El tique fiscal número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " ha sido grabado.", "MOVIMIENTOS > PUNTOS DE VENTA > Grabar", Windows.Forms.DialogResult.OK)

        ' Current-account sales also get a constancy printed through ImprimirConstanciaDNF. It is
        ' retried until it succeeds or the user answers No.
        If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(P_NUMERO_LOCAL, REGISTRO) = mTiposGeneral.TiposCondicionVentaENUM.CTACTE Then

            DeshabilitarControles()
            Dim RESP As Boolean
            Do
                RESP = oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal.ImprimirConstanciaDNF(P_NUMERO_LOCAL, REGISTRO)
                If RESP = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Hubo un error al imprimir el tique de cta.cte.", "MOVIMIENTOS > FACTURACION > Imprimir por controlador fiscal", MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        Exit Do
                    End If
                End If
            Loop While RESP = False

            HabilitarControles()

        End If

        ' True is returned even when the user gives up on the constancy, because the sale is
        ' already saved.
        Return True


    End Function

    ''' <summary>
    ''' Each typed character is turned to upper case before it reaches the scanner box.
    ''' </summary>
    Private Sub txtEscaner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEscaner.KeyPress
        e.KeyChar = UCase(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Enter hands the scanned text to ParseEscaner and puts focus back on the scanner box. Tab is
    ''' marked handled.
    ''' </summary>
    Private Sub txtEscaner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEscaner.KeyDown


        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ParseEscaner()

            txtEscaner.Focus()

        ElseIf e.KeyCode = Keys.Tab Then

            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Restores the item-entry defaults: quantity 1, bonification 0, the ticket price list, and the
    ''' price shown as "AUTOMATICO".
    ''' </summary>
    Private Sub ResetVariablesItem()

        txtCantidad.Text = "1"
        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")

        ' Shows whatever CODIGO_LISTA_PRECIOS_TIQUE currently holds, so callers that reload the
        ' list must do so first.
        txtCodigo_lista_precios.Text = CODIGO_LISTA_PRECIOS_TIQUE.ToString

        txtPrecio.Text = "AUTOMATICO"
        txtEscaner.Text = ""
        txtEscaner.Focus()

    End Sub

    ''' <summary>
    ''' Returns the form to an empty sale for a final consumer in state NO_CREADO. It clears the
    ''' dsTIQUE items, the customer data, the percentages and the picture.
    ''' </summary>
    Private Sub ResetVariablesTique()

        oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS.Clear()

        txtNumero_cliente.Text = ""
        txtNombre_cliente.Text = "CONSUMIDOR FINAL"
        txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")

        txtPorcentaje_bonificacion.Text = Format(0, "###,###,##0.00")
        txtDescripcion.Text = ""
        txtTotal_percepciones.Text = Format(0, "###,###,##0.00")

        TIPO_DOCUMENTO = mTiposGeneral.TiposDocumentoENUM.DESCONOCIDO
        NUMERO_DOCUMENTO = ""
        MAIL = ""
        TIPO_CONDICION_IVA = mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL
        ESTADO_PUNTO_VENTA = mTiposGeneral.TiposEstadoPuntoVentaENUM.NO_CREADO
        PORCENTAJE_RECARGO_CTACTE = 0
        PictureBox1.Image = Nothing

        EstablecerTipoComprobante(TIPO_COMPROBANTE_INICIAL)

        ' The price list is reloaded before ResetVariablesItem so the item box shows the fresh
        ' code.
        CODIGO_LISTA_PRECIOS_TIQUE = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT)

        ResetVariablesItem()

    End Sub

    ''' <summary>
    ''' Picks the menu setup for the voucher type. Ticket-invoice A shares the ticket-invoice menu,
    ''' both invoice letters share one menu, and any unknown type falls back to the plain ticket
    ''' menu.
    ''' </summary>
    Private Sub EstablecerTipoComprobante(ByVal tipo_comprobante As mTiposGeneral.TiposComprobanteENUM)

        'Normalmente cuando cambia el tipoo de comprobante cambian las opciones disponibles
        'del menu Comprobante

        Select Case tipo_comprobante
            Case mTiposGeneral.TiposComprobanteENUM.TIQUE
                MENU_TIPO_COMPROBANTE_TIQUE()

            Case mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA
                MENU_TIPO_COMPROBANTE_TIQUE_FACTURA()

            Case mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA_A
                MENU_TIPO_COMPROBANTE_TIQUE_FACTURA()

            Case mTiposGeneral.TiposComprobanteENUM.FACTURAS_VENTAS_A
                MENU_TIPO_COMPROBANTE_FACTURA()

            Case mTiposGeneral.TiposComprobanteENUM.FACTURAS_VENTAS_B
                MENU_TIPO_COMPROBANTE_FACTURA()

            Case mTiposGeneral.TiposComprobanteENUM.COMPROBANTE_1001
                MENU_TIPO_COMPROBANTE_COMPROBANTE_1001()

            Case Else
                MENU_TIPO_COMPROBANTE_TIQUE()
        End Select

    End Sub

    ''' <summary>
    ''' Recomputes the sale totals. Per-row amounts are filled by
    ''' oPV_Movimientos_punto_de_venta.TOTALIZA, and this method only sums, rounds and displays
    ''' them.
    ''' </summary>
    Private Sub TOTALIZA()

        ' Decimal.Parse throws if the discount box does not hold numeric text.
        PORCENTAJE_DESCUENTO = Decimal.Parse(txtPorcentaje_descuento.Text)

        Dim NUMERO_CLIENTE As Integer


        If txtNumero_cliente.Text <> "" Then

            NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)

        End If

        ' Must run before the loop, which reads the row amounts this call fills in.
        oPV_Movimientos_punto_de_venta.TOTALIZA(dsVENTAS_FACTURAS, mTiposGeneral.TiposActividadENUM.VENTAS, PORCENTAJE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE)

        Dim DEBE As Decimal = 0

        SUMA_IMPORTE_DESCUENTO = 0
        SUMA_IMPORTE_GRAVADO = 0
        SUMA_IMPORTE_EXENTO = 0
        SUMA_IMPORTE_NO_GRAVADO = 0
        SUMA_IMPORTE_IVA = 0

        SUMA_IMPORTE_IMPUESTOS_INTERNOS = 0
        SUMA_IMPORTE_IMPUESTO_ICLYGN = 0
        SUMA_IMPORTE_IMPUESTO_TH = 0

        IMPORTE_DESCUENTO = 0

        For Each ROW As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS

            SUMA_IMPORTE_DESCUENTO += ROW.IMPORTE_DESCUENTO
            SUMA_IMPORTE_GRAVADO += ROW.IMPORTE_GRAVADO
            SUMA_IMPORTE_EXENTO += ROW.IMPORTE_EXENTO
            SUMA_IMPORTE_NO_GRAVADO += ROW.IMPORTE_NO_GRAVADO
            SUMA_IMPORTE_IVA += ROW.IMPORTE_IVA

            SUMA_IMPORTE_IMPUESTOS_INTERNOS += ROW.IMPORTE_IMPUESTOS_INTERNOS
            SUMA_IMPORTE_IMPUESTO_ICLYGN += ROW.IMPORTE_IMPUESTO_ICLYGN
            SUMA_IMPORTE_IMPUESTO_TH += ROW.IMPORTE_IMPUESTO_TH

            DEBE += ROW.IMPORTE_TOTAL

            ' The discount is grossed up by each row's IVA rate. For example, a discount of 10.00
            ' at 21 percent adds 12.10.
            IMPORTE_DESCUENTO += ROW.IMPORTE_DESCUENTO * (1 + (ROW.PORCENTAJE_IVA / 100))

        Next

        ' Only IVA and taxed sums are rounded here, and the others are rounded where
        ' TOTAL_DISCRIMINADO is built.
        SUMA_IMPORTE_IVA = Redondeo(SUMA_IMPORTE_IVA, 2)
        SUMA_IMPORTE_GRAVADO = Redondeo(SUMA_IMPORTE_GRAVADO, 2)

        '---------------------

        SUMA_IMPORTE_PERCEPCION_IIBB = 0
        SUMA_IMPORTE_PERCEPCION_MUNICIPAL = 0

        ' Only IIBB and municipal percepciones are added, each rounded to 2 places, and other tax
        ' types are ignored.
        For Each ROW As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS

            Select Case ROW.TIPO_IMPUESTO

                Case mTiposGeneral.TiposImpuestosENUM.PERCEPCION_IIBB
                    SUMA_IMPORTE_PERCEPCION_IIBB += Redondeo(ROW.IMPORTE, 2)

                Case mTiposGeneral.TiposImpuestosENUM.PERCEPCION_MUNICIPAL
                    SUMA_IMPORTE_PERCEPCION_MUNICIPAL += Redondeo(ROW.IMPORTE, 2)

            End Select

        Next

        '---------------------

        Dim IMPORTE_TOTAL_TEMP As Decimal = Redondeo(DEBE - IMPORTE_DESCUENTO, 2)


        ' Adds the rounded parts so their sum can be compared with the rounded total.
        Dim TOTAL_DISCRIMINADO As Decimal = Redondeo(SUMA_IMPORTE_GRAVADO, 2) + Redondeo(SUMA_IMPORTE_EXENTO, 2) +
                                            Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2) + Redondeo(SUMA_IMPORTE_IVA, 2) +
                                            Redondeo(SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2) +
                                            Redondeo(SUMA_IMPORTE_IMPUESTO_ICLYGN, 2) +
                                            Redondeo(SUMA_IMPORTE_IMPUESTO_TH, 2)

        ' REDONDEO_CONTABLE is the rounded total minus the sum of the rounded parts. For example,
        ' a total of 100.00 against parts 82.65 + 17.36 = 100.01 gives -0.01.
        REDONDEO_CONTABLE = IMPORTE_TOTAL_TEMP - TOTAL_DISCRIMINADO

        ' The total adds the percepciones and subtracts the grossed-up discount, without rounding.
        IMPORTE_TOTAL = DEBE + SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL - IMPORTE_DESCUENTO
        '-------------------------
        'AGREGO LAS DIFERENCIAS DE REDONDEO SI SE USA LA IMPRESORA FISCAL
        If oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA Then

            ' The printer subtotal is checked only for the three ticket types with at least one
            ' item, and only in instant mode.
            If (TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE Or
                TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA Or
                TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA_A) _
                AndAlso (dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count > 0) Then

                ' A plain ticket and the ticket-invoices use different subtotal commands. If
                ' either fails, the method returns before updating the text boxes.
                If TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE Then
                    If mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalTique() = False Then
                        Return
                    End If
                Else
                    If mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
                        Return
                    End If
                End If


                ' The printer's subtotal for the open voucher, rounded to 2 places.
                Dim TOTAL_FISCAL As Decimal = Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)

                Dim TOTAL_CALCULADO As Decimal = DEBE + SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL

                ' Printer total minus computed total. For example, 100.02 against 100.00 gives
                ' 0.02.
                Dim DIFERENCIA_REDONDEO = (Fix(TOTAL_FISCAL * 100) / 100) - TOTAL_CALCULADO

                If DIFERENCIA_REDONDEO <> 0 Then

                    ' Differences above 0.09 percent of the computed total are rejected and leave
                    ' totals unadjusted. 0.02 on 100.00 is 0.02 percent and is accepted, while
                    ' 0.10 on 100.00 is 0.1 percent and is rejected.
                    If Math.Abs(((DIFERENCIA_REDONDEO / TOTAL_CALCULADO) * 100)) > 0.09 Then
                        oMessageBox.MostrarError("El subtotal informado por la impresora difiere significativamente con el software.",
                                                 "MOVIMIENTOS > VENTAS FACTURAS B > IF_Imprimir_por_controlador_fiacal_factura",
                                                 "Se recomienda cancelar el comprobante e informar al soporte técnico.",
                                                 Nothing)
                        Return
                    End If

                    ' Accepted differences go into both the total and the rounding adjustment, so
                    ' the saved sale matches the printer.
                    IMPORTE_TOTAL += DIFERENCIA_REDONDEO
                    REDONDEO_CONTABLE += DIFERENCIA_REDONDEO

                End If

            End If

        End If

        '---------------------

        txtImporte_total.Text = Format(CDec(IMPORTE_TOTAL), "###,###,##0.00")

        ' Displays the two percepciones together.
        txtTotal_percepciones.Text = Format(CDec(SUMA_IMPORTE_PERCEPCION_IIBB + SUMA_IMPORTE_PERCEPCION_MUNICIPAL), "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' Shows only the already-computed fields and recalculates nothing.
    ''' </summary>
    Private Sub ActualizarPanelTotalPagos()

        txtImporte_total.Text = Format(CDec(IMPORTE_TOTAL), "###,###,##0.00")
        txtImporte_pagos.Text = Format(CDec(IMPORTE_PAGOS), "###,###,##0.00")
        txtImporte_vuelto.Text = Format(CDec(IMPORTE_VUELTO), "###,###,##0.00")

    End Sub

    Private Sub TipoComprobanteToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoComprobanteToolStripButton1.Click
        MENU_TIPO_COMPROBANTE()
    End Sub

    ''' <summary>
    ''' The cash condition is set before MENU_CERRAR_COMPROBANTE runs.
    ''' </summary>
    Private Sub PagosToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagosContadoToolStripButton3.Click
        TIPO_CONDICION_VENTA = mTiposGeneral.TiposCondicionVentaENUM.CONTADO
        MENU_CERRAR_COMPROBANTE()
    End Sub

    Private Sub DatosClienteToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatosClienteToolStripButton1.Click
        MENU_DATOS_CLIENTE()
    End Sub

    Private Sub DescuentoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescuentoToolStripButton1.Click
        MENU_PORCENTAJE_DESCUENTO_GENERAL()
    End Sub

    Private Sub RecargoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecargoToolStripButton1.Click
        MENU_PORCENTAJE_RECARGO_GENERAL()
    End Sub

    Private Sub BuscarItemVentaToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarItemVentaToolStripButton2.Click
        MENU_BUSCAR_ITEMS()
    End Sub

    Private Sub MailToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailToolStripButton1.Click
        MENU_MAIL_COMPROBANTE()



    End Sub

    Private Sub ImprimirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton1.Click
        MENU_IMPRIMIR_COMPROBANTE()
    End Sub

    Private Sub ConsolaPreciosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsolaPreciosToolStripButton1.Click
        MENU_CONSOLA_PRECIOS()

    End Sub

    ''' <summary>
    ''' Shows the exception with this form as owner.
    ''' </summary>
    Public Sub MostrarExepcion(mensaje As String, Fuente As String, Ex As Exception, Optional sugerencia As String = Nothing)
        Call oMessageBox.MostrarExepcion(Me, mensaje, Fuente, Ex, sugerencia)
    End Sub

    ''' <summary>
    ''' Passes the form's Owner, not the form itself, to the message box.
    ''' </summary>
    Public Sub MostrarError(mensaje As String, fuente As String, Optional ByVal sugerencia As String = "")
        Call oMessageBox.MostrarError(Owner, mensaje, fuente, sugerencia)
    End Sub

    ''' <summary>
    ''' Closing is blocked while a voucher is EN_CREACION.
    ''' </summary>
    Private Sub SalirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton1.Click
        If ESTADO_PUNTO_VENTA = mTiposGeneral.TiposEstadoPuntoVentaENUM.EN_CREACION Then
            oMessageBox.MostrarError("No puede cerrar mientras existe un comprobante abierto.", "PUNTO DE VENTA > TIQUEADORA > Salir", "", Nothing)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a saved voucher of type COMPROBANTE_1001 and print it as a fiscal ticket.
    ''' </summary>
    Private Sub MENU_IMPRIMIR_FISCAL()

        Call oBuscar_ventas_factura.Buscar("TIPO_COMPROBANTE = " & mTiposGeneral.TiposComprobanteENUM.COMPROBANTE_1001)

        ' A REGISTRO of 0 means nothing was picked.
        If oBuscar_ventas_factura.REGISTRO <> 0 Then

            ' The confirmation defaults to its second button, so pressing Enter does not start
            ' printing by accident.
            If oMessageBox.MostrarErrorReintentoSiNo("Está por establecer el comprobante como COMPROBANTE FISCAL Tique.Continúa?", "MOVIMIENTOS > PUNTOS DE VENTA > MENU_IMPRIMIR_FISCAL()", MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Return
            End If

            If oPV_Movimientos_punto_venta_impresion_fiscal_tipo1001.Imprimir(oBuscar_ventas_factura.NUMERO_LOCAL, oBuscar_ventas_factura.REGISTRO) = True Then
                oMessageBox.MostrarInformacion("Impresión concluida.", "PUNTO DE VENTA > IMPRIMIR FISCAL")
            End If

        End If

    End Sub

    Private Sub dg_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

    End Sub

    ''' <summary>
    ''' Removes the selected grid line after confirmation, except on the three ticket types, where
    ''' it shows an error instead.
    ''' </summary>
    Private Sub QuitarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then Return

        If TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE Or
           TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA Or
           TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.TIQUE_FACTURA_A Then

            oMessageBox.MostrarError("Operación iválida para tiques fiscales.", "PUNTO DE VENTA > VENTA A CONSUMIDOR FINAL > Quitar", "", Nothing)

        Else

            txtEscaner.Focus()

            ' Any answer other than No removes the line.
            If oMessageBox.MostrarPregunta("Está seguro que quiera quitar el renglón?",
                                           "PUNTO DE VENTA > VENTA A CONSUMIDOR FINAL > Quitar",
                                           MessageBoxDefaultButton.Button2,
                                           MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then

                ' Removing the grid row deletes the bound ITEMS row through the binding.
                dg.Rows.Remove(dg.CurrentRow)

                ' AcceptChanges drops the deleted row so Count and the index below no longer
                ' include it.
                oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS.AcceptChanges()

                If oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS.Count > 0 Then

                    ' Moves the selection to the last remaining line by its RENGLON.
                    bs.Position = bs.Find("RENGLON", oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS(oPV_Movimientos_punto_de_venta.dsTIQUE.ITEMS.Count - 1).RENGLON)

                End If

                ' Item entry is reset and the totals are recomputed after the removal.
                ResetVariablesItem()
                TOTALIZA()

            End If

        End If


    End Sub
    ''' <summary>
    ''' Delete without Ctrl reuses the remove-button logic.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown

        Dim ROW As DataGridViewRow

        If e.Control = False Then

            If e.KeyCode = Keys.Delete Then

                If dg.CurrentRow IsNot Nothing Then

                    QuitarToolStripButton1_Click(sender, e)

                End If

            End If

        Else

            If e.KeyCode = Keys.Enter Then

                ROW = dg.CurrentRow

            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the item picture from the img folder under PATH_ACTUAL, and clears the picture when
    ''' the file does not exist.
    ''' </summary>
    Private Sub MostrarImagenItem(ByVal imagen As String)
        Dim IMAGEN_PATH As String

        If System.IO.File.Exists(oConfiguracionPATHs.PATH_ACTUAL & "\img\" & imagen) Then

            IMAGEN_PATH = oConfiguracionPATHs.PATH_ACTUAL & "\img\" & imagen

        Else

            IMAGEN_PATH = ""

        End If

        If IMAGEN_PATH <> "" Then

            Dim FS As System.IO.FileStream
            ' FileShare.ReadWrite lets other processes keep the file open while it is read.
            FS = New System.IO.FileStream(IMAGEN_PATH, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Dim fi As New System.IO.FileInfo(IMAGEN_PATH)
            Dim Size As Long
            Size = fi.Length
            Dim arrImage(Size) As Byte
            FS.Read(arrImage, 0, CInt(Size))
            FS.Close()
            ' The image is built from the copied bytes, not from the file, so the file is released
            ' once the stream is closed.
            Dim ms As New System.IO.MemoryStream(arrImage)
            PictureBox1.Image = System.Drawing.Image.FromStream(ms)

        Else

            PictureBox1.Image = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Locks the toolbar, scanner box and grid while a printer operation runs, and
    ''' HabilitarControles undoes it.
    ''' </summary>
    Private Sub DeshabilitarControles()

        ToolStrip1.Enabled = False
        txtEscaner.Enabled = False
        dg.Enabled = False

    End Sub
    ''' <summary>
    ''' Undoes DeshabilitarControles.
    ''' </summary>
    Private Sub HabilitarControles()

        ToolStrip1.Enabled = True
        txtEscaner.Enabled = True
        dg.Enabled = True

    End Sub

    ''' <summary>
    ''' Printable ASCII characters (codes 32 to 126) typed on the grid are sent to the scanner box.
    ''' </summary>
    Private Sub dg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dg.KeyPress


        If Asc(e.KeyChar) >= 32 And Asc(e.KeyChar) <= 126 Then

            txtEscaner.Focus()

            ' SendKeys treats + ^ % ~ ( ) { } [ ] as codes, so these are wrapped in braces: "+" is
            ' sent as "{+}".
            SendKeys.Send(If("+^%~(){}[]".IndexOf(e.KeyChar) >= 0, "{" & e.KeyChar & "}", e.KeyChar.ToString()))

        End If

    End Sub


    ''' <summary>
    ''' Opens the ticket price-list menu.
    ''' </summary>
    Private Sub ListaPreciosTiqueToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaPreciosTiqueToolStripButton1.Click
        MENU_LISTA_PRECIOS_TIQUE()

    End Sub


End Class
