' Requests a CAE for the invoice on the form through oMovimientos_ventas_fe.SOLICITAR_CAE when the
' request button is clicked. The steps run in a fixed order: validation, then concept and service
' dates, then customer and document data, then sale condition. For credit invoices C only, two
' more dialogs follow for collection type and due date. A failed validation or any cancelled
' dialog leaves the method before the request is made. TIPO_CONCEPTO_FE and the three FECHA_
' fields are form state that is overwritten here and then passed on. After the request, the error
' flag is checked first, and only a true result records the saved register, shows the generated
' number and hides the form.
Partial Public Class frmMovimientos_ventas_facturas_C

    Private Sub cmdSolicitarCAE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSolicitarCAE.Click
        If VALIDA_DATOS() = False Then Exit Sub

        ' When the configured concept is not products, a dialog supplies the concept and the
        ' service dates, and returning False from Mostrar aborts. For products, the dates are
        ' reset to Nothing so values from an earlier attempt are not sent.
        If oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA <> TiposConceptoFacturaVentaENUM.PRODUCTOS Then
            If oMovimientos_ventas_facturas_electronicas_tipo_producto.Mostrar(TIPO_CONCEPTO_FE, FECHA_DESDE, FECHA_HASTA, FECHA_VENCE) = False Then Exit Sub
            TIPO_CONCEPTO_FE = oMovimientos_ventas_facturas_electronicas_tipo_producto.TIPO_CONCEPTO_FE
            FECHA_DESDE = oMovimientos_ventas_facturas_electronicas_tipo_producto.FECHA_DESDE
            FECHA_HASTA = oMovimientos_ventas_facturas_electronicas_tipo_producto.FECHA_HASTA
            FECHA_VENCE = oMovimientos_ventas_facturas_electronicas_tipo_producto.FECHA_VENCE
        Else
            TIPO_CONCEPTO_FE = TiposConceptoFacturaVentaENUM.PRODUCTOS
            FECHA_DESDE = Nothing
            FECHA_HASTA = Nothing
            FECHA_VENCE = Nothing
        End If

        Dim NumeroCliente As Integer
        If opCliente_registrado.Checked = True Then
            NumeroCliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            ' An unregistered customer is sent with Integer.MinValue as its number, and the typed
            ' name and address go with it.
            NumeroCliente = Integer.MinValue
        End If

        Dim NumeroProvincia As Short
        NumeroProvincia = txtCodigo_provincia.SelectedValue
        ' For an unclassified document type, the number box is emptied, so an empty string is what
        ' SOLICITAR_CAE receives.
        If CType(txtTipo_documento.SelectedValue, TiposDocumentoENUM) = TiposDocumentoENUM.SIN_CALIFICAR Then
            txtNumero_documento.Text = ""
        End If
        Dim TipoCondicionVenta As TiposCondicionVentaENUM
        ' Any part of the total not paid in cash forces credit. With a total of 1000 and 400 in
        ' cash, 600 is not 0, so CREDITO is used. With 1000 in cash, the condition chosen in the
        ' combo is used.
        If Decimal.Parse(txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0 Then
            TipoCondicionVenta = TiposCondicionVentaENUM.CREDITO
        Else
            TipoCondicionVenta = CType(txtTipo_condicion_venta.SelectedValue, TiposCondicionVentaENUM)
        End If

        Dim TIPO_COBRANZA_FACTURA_CREDITO As TiposCobranzaFacturaCreditoENUM
        ' Every other voucher type sends PENDIENTE. Only the credit C branch below can change it.
        TIPO_COBRANZA_FACTURA_CREDITO = TiposCobranzaFacturaCreditoENUM.PENDIENTE

        ' Only credit invoices C ask for the collection type and due date. Cancelling either
        ' dialog aborts before anything is requested.
        If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURAS_DE_CREDITO_ELEC_C Then
            ' The flag is set again by each dialog, so the check after the second dialog reflects
            ' only that dialog.
            Dim DialogoCancelado As Boolean

            With frmMovimientos_ventas_facturas_mostrar_fe_tipo_conbranza_factura_credito
                .ShowDialog()
                If .cancelado = False Then
                    DialogoCancelado = False
                    TIPO_COBRANZA_FACTURA_CREDITO = .TIPO_COBRANZA_FACTURA_CREDITO
                Else
                    DialogoCancelado = True
                End If
                .Dispose()
            End With
            If DialogoCancelado = True Then Exit Sub

            With frmMovimientos_ventas_facturas_fecha_vencimiento_factura_credito
                ' A Date compared with Nothing tests for the default date, so the box is prefilled
                ' only when a due date already exists, for example from the service dialog above.
                If FECHA_VENCE <> Nothing Then
                    .txtFecha.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
                End If
                .ShowDialog()
                If .CANCELADO = False Then
                    DialogoCancelado = False
                    ' The entered date is parsed with the current culture's rules, while the
                    ' prefill uses dd/MM/yyyy.
                    FECHA_VENCE = Date.Parse(.txtFecha.Text)
                Else
                    DialogoCancelado = True
                End If
                .Dispose()
            End With
            If DialogoCancelado = True Then Exit Sub

        End If

        ' The wait cursor covers the whole request, including the closing-number lookup made while
        ' the arguments are built.
        Me.Cursor = Cursors.WaitCursor

        ' Arguments are positional. The literal zeros and the Nothing fill slots this form does
        ' not use. One slot gets the total after Redondeo to 2 decimals, and a later slot gets the
        ' same total unrounded. The currency comes from the text box as a Byte cast to the enum,
        ' and the last argument is the negation of the local MOSTRAR_OBSERVACIONES_CAE setting.
        Dim g As Boolean = oMovimientos_ventas_fe.SOLICITAR_CAE(PARAMETRO_TIPO_COMPROBANTE,
                                                                PARAMETRO_PUNTO_VENTA,
                                                                NumeroCliente,
                                                                txtNombre.Text,
                                                                CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM),
                                                                CType(txtTipo_documento.SelectedValue, TiposDocumentoENUM),
                                                                txtNumero_documento.Text,
                                                                txtCalle.Text,
                                                                txtNumero_casa.Text,
                                                                txtPiso.Text,
                                                                txtDpto.Text,
                                                                txtLocalidad.Text,
                                                                txtCP.Text,
                                                                NumeroProvincia,
                                                                txtMail.Text,
                                                                TipoCondicionVenta,
                                                                TIPO_CONCEPTO_FE,
                                                                FECHA_DESDE,
                                                                FECHA_HASTA,
                                                                FECHA_VENCE,
                                                                Decimal.Parse(txtPorcentaje_descuento.Text),
                                                                SUMA_IMPORTE_DESCUENTO,
                                                                Redondeo(SUMA_IMPORTE_TOTAL, 2),
                                                                0,
                                                                0,
                                                                0,
                                                                0,
                                                                0,
                                                                0,
                                                                0,
                                                                Nothing,
                                                                0,
                                                                0,
                                                                0,
                                                                0,
                                                                SUMA_IMPORTE_TOTAL,
                                                                SUMA_IMPORTE_CONTADO,
                                                                0,
                                                                txtDescripcion.Text,
                                                                PARAMETRO_NUMERO_VENDEDOR,
                                                                PARAMETRO_TIPO_CONTROL_ENTREGA,
                                                                PARAMETRO_NUMERO_ALMACEN,
                                                                IMPORTE_PAGADO,
                                                                IMPORTE_OTROS_CREDITOS,
                                                                PARAMETRO_NUMERO_CAJA,
                                                                oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA),
                                                                PARAMETRO_NUMERO_LOCAL_NC,
                                                                PARAMETRO_REGISTRO_FACTURA_NC,
                                                                PARAMETRO_REGISTRO_PRESUPUESTO,
                                                                PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                                                PARAMETRO_NUMERO_ESTABLECIMIENTO,
                                                                CType(Byte.Parse(txtTipo_moneda.Text), TiposMonedaENUM),
                                                                Decimal.Parse(txtCotizacion_moneda.Text),
                                                                TIPO_COBRANZA_FACTURA_CREDITO,
                                                                dsVENTAS_FACTURAS,
                                                                dsASIENTOS_TESORERIA,
                                                                RetencionIVA, Not oConfiguracionLocal.MOSTRAR_OBSERVACIONES_CAE)

        Me.Cursor = Cursors.Default

        ' The runtime error flag is checked before the result. On error, the automatic load panel
        ' is hidden and the controls are disabled, and the form stays open.
        If oMovimientos_ventas_fe.RUNTIMEERRORSolicitandoCAE = True Then
            PanelCargaAutomatico.Visible = False
            HabilitacionControles(False)
            Exit Sub
        End If

        ' A False result without a runtime error ends the method with the form unchanged and
        ' visible.
        If g = True Then
            REGISTRO_VENTAS_FACTURAS_GRABADO = oMovimientos_ventas_fe.REGISTRO

            ' The shown number is read back from the stored record by local and register, not
            ' taken from the request call.
            NUMERO2 = oVENTAS_FACTURAS.SELECT_NUMERO2(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)

            With frmMovimientos_ventas_facturas_mostrar_fe_generado
                .PARAMETRO_NUMERO_LOCAL = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO_VENTAS_FACTURAS_GRABADO
                .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                ' Point of sale and number are zero-padded, so point 3 shows as 00003 and number
                ' 152 shows as 00000152.
                .txtNumero_punto_venta.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                .ShowDialog()
                .Dispose()
            End With
            ' The form is marked as not cancelled and hidden rather than closed, so its fields
            ' stay available.
            Me.CANCELADO = False
            Me.Hide()
        End If
    End Sub

End Class
