' Event handlers for a sales invoice form. The CAE request button collects customer,
' sale-condition, concept and date data from the controls and the form's running totals, opens
' modal dialogs for extra input when needed, and sends everything in a single call to
' oMovimientos_ventas_fe.SOLICITAR_CAE. On success it reads back the saved record, shows its
' number in a result dialog and hides the form with CANCELADO set to False; on a runtime error it
' locks the editable controls instead. The radio-button handlers switch the customer fields
' between free entry and a fixed final-consumer profile. The grid's begin-edit handler refuses
' edits until a price list is chosen, and also for rows imputed to remitos.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The steps run in a fixed order: validation, then the optional dialogs, each of which can end
    ''' the handler with Exit Sub, and only then the SOLICITAR_CAE call, so nothing is sent if any
    ''' step is cancelled. TIPO_CONCEPTO_FE and the three FECHA_ fields are form-level and keep
    ''' whatever values this click leaves in them.
    ''' </summary>
    Private Sub cmdSolicitarCAE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSolicitarCAE.Click
        If VALIDA_DATOS() = False Then Exit Sub

        ' When the configured concept is not PRODUCTOS, the concept/period dialog opens seeded
        ' with the current values. A False return aborts, and otherwise its four results replace
        ' the form's fields. For PRODUCTOS the dates are set to Nothing, which for a Date is
        ' Date.MinValue.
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

        ' Integer.MinValue stands for "no registered customer", the same sentinel style the form
        ' uses for PARAMETRO_CODIGO_LISTA_PRECIOS.
        Dim NumeroCliente As Integer
        If opCliente_registrado.Checked = True Then
            NumeroCliente = Integer.Parse(txtNumero_cliente.Text)
        Else
            NumeroCliente = Integer.MinValue
        End If

        Dim NumeroProvincia As Short
        ' SelectedValue is an Object that is converted implicitly to Short here.
        NumeroProvincia = txtCodigo_provincia.SelectedValue
        ' With an unqualified document type, the document number is blanked so that no leftover
        ' text is sent with the request.
        If CType(txtTipo_documento.SelectedValue, TiposDocumentoENUM) = TiposDocumentoENUM.SIN_CALIFICAR Then
            txtNumero_documento.Text = ""
        End If
        Dim TipoCondicionVenta As TiposCondicionVentaENUM
        ' Any part of the total not covered by the cash amount forces CREDITO, whatever the combo
        ' shows. Example: total 1000.00 with cash 600.00 leaves 400.00, which is not 0, so
        ' CREDITO; with cash 1000.00 the difference is 0 and the combo's condition is used.
        If Decimal.Parse(txtImporte_total.Text) - SUMA_IMPORTE_CONTADO <> 0 Then
            TipoCondicionVenta = TiposCondicionVentaENUM.CREDITO
        Else
            TipoCondicionVenta = CType(txtTipo_condicion_venta.SelectedValue, TiposCondicionVentaENUM)
        End If

        ' PENDIENTE is the value sent for every comprobante type except the three debit-note types
        ' below, which may replace it through a dialog.
        Dim TIPO_COBRANZA_FACTURA_CREDITO As TiposCobranzaFacturaCreditoENUM
        TIPO_COBRANZA_FACTURA_CREDITO = TiposCobranzaFacturaCreditoENUM.PENDIENTE

        ' The debit notes for credit invoices A, B and M need a collection type and a due date
        ' before the request. Cancelling either dialog aborts the whole handler.
        If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.NOTA_DEBITO_FACTURA_CREDITO_A Or PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.NOTA_DEBITO_FACTURA_CREDITO_B Or PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.NOTA_DEBITO_FACTURA_CREDITO_M Then
            Dim DialogoCancelado As Boolean

            ' The dialog is disposed inside the With block, so DialogoCancelado carries the
            ' outcome out of it. After disposal, the next use of the default form instance gets a
            ' fresh form.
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
                ' A due date is prefilled only when one is already set, for example by the concept
                ' dialog above. On confirm, Date.Parse reads the text back using the current
                ' culture's date order.
                If FECHA_VENCE <> Nothing Then
                    .txtFecha.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
                End If
                .ShowDialog()
                If .CANCELADO = False Then
                    DialogoCancelado = False
                    FECHA_VENCE = Date.Parse(.txtFecha.Text)
                Else
                    DialogoCancelado = True
                End If
                .Dispose()
            End With
            If DialogoCancelado = True Then Exit Sub

        End If

        ' The wait cursor covers the potentially slow SOLICITAR_CAE call and is reset right after
        ' it returns.
        Me.Cursor = Cursors.WaitCursor

        ' Only the taxed, exempt, non-taxed and IVA sums go through Redondeo to 2 decimals; the
        ' other sums are passed as they are. The currency comes from txtTipo_moneda parsed as a
        ' Byte and cast to the enum. The cash-closing number is looked up for the current caja at
        ' call time. The last argument is the negation of MOSTRAR_OBSERVACIONES_CAE.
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
                                                                Redondeo(SUMA_IMPORTE_GRAVADO, 2),
                                                                Redondeo(SUMA_IMPORTE_EXENTO, 2),
                                                                Redondeo(SUMA_IMPORTE_NO_GRAVADO, 2),
                                                                Redondeo(SUMA_IMPORTE_IVA, 2),
                                                                SUMA_IMPORTE_IMPUESTOS_INTERNOS,
                                                                SUMA_IMPORTE_IMPUESTO_ICLYGN,
                                                                SUMA_IMPORTE_IMPUESTO_TH,
                                                                SUMA_IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO,
                                                                Nothing,
                                                                SUMA_IMPORTE_PERCEPCION_IIBB,
                                                                SUMA_IMPORTE_PERCEPCION_MUNICIPAL,
                                                                SUMA_IMPORTE_TASA_FORESTAL,
                                                                SUMA_IMPORTE_OTROS_TRIBUTOS,
                                                                SUMA_IMPORTE_TOTAL,
                                                                SUMA_IMPORTE_CONTADO,
                                                                REDONDEO_CONTABLE,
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

        ' The runtime-error flag is checked before the result g. When it is set, the panel is
        ' hidden, the controls are locked and the form stays open, whatever g holds.
        If oMovimientos_ventas_fe.RUNTIMEERRORSolicitandoCAE = True Then
            PanelCargaAutomatico.Visible = False
            HabilitarControles(enabled:=False)
            Exit Sub
        End If

        ' When g is False and no runtime error occurred, the form simply stays open with its
        ' controls unchanged so the user can retry.
        If g = True Then
            REGISTRO_VENTAS_FACTURAS_GRABADO = oMovimientos_ventas_fe.REGISTRO

            ' The record number returned by SOLICITAR_CAE, together with the local number, is used
            ' to fetch NUMERO2 for display.
            NUMERO2 = oVENTAS_FACTURAS.SELECT_NUMERO2(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)

            With frmMovimientos_ventas_facturas_mostrar_fe_generado
                .PARAMETRO_NUMERO_LOCAL = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO_VENTAS_FACTURAS_GRABADO
                .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                ' The point of sale is padded to 5 digits and the number to 8. Example: point 3
                ' and NUMERO2 125 show as 00003 and 00000125.
                .txtNumero_punto_venta.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                .ShowDialog()
                .Dispose()
            End With
            ' CANCELADO False marks success. Hide rather than Close ends a modal ShowDialog while
            ' keeping the instance, with fields such as REGISTRO_VENTAS_FACTURAS_GRABADO, alive.
            Me.CANCELADO = False
            Me.Hide()
        End If
    End Sub


    ''' <summary>
    ''' Typed characters go through the shared KeyPressed filter, which receives the event args e.
    ''' </summary>
    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_LETRAS_Y_SIGNOS_DE_SNTENCIA)
    End Sub


    ''' <summary>
    ''' Only a subset of controls is toggled: document, name, street, locality, postal code, sale
    ''' condition, description and the grid's modify/remove buttons. House number, floor, apartment
    ''' and province are left as they are. In this file it is called only with False, after a
    ''' runtime error.
    ''' </summary>
    Private Sub HabilitarControles(ByVal enabled As Boolean)
        txtTipo_documento.Enabled = enabled
        txtNumero_documento.Enabled = enabled
        cmdBuscarCliente.Enabled = enabled

        txtNombre.Enabled = enabled

        txtCalle.Enabled = enabled
        txtLocalidad.Enabled = enabled
        txtCP.Enabled = enabled
        txtTipo_condicion_venta.Enabled = enabled
        txtDescripcion.Enabled = enabled
        ModificarToolStripButton.Enabled = enabled
        QuitarToolStripButton.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets typing replace the current street.
    ''' </summary>
    Private Sub txtCalle_GotFocus(sender As Object, e As EventArgs) Handles txtCalle.GotFocus
        Me.txtCalle.SelectAll()
    End Sub


    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_LETRAS_Y_SIGNOS_DE_SNTENCIA)
    End Sub

    ''' <summary>
    ''' The price-list code box accepts letters only.
    ''' </summary>
    Private Sub txtCodigo_lista_precios_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_LETRAS)
    End Sub

    ''' <summary>
    ''' Delegates to the menu handler, so the button and the menu item add a customer the same way.
    ''' </summary>
    Private Sub cmdNuevo_cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo_cliente.Click
        AgregarClienteToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the option is unchecked. The early exit makes only the newly
    ''' selected option act.
    ''' </summary>
    Private Sub opClienteEventual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opCliente_eventual.CheckedChanged
        If opCliente_eventual.Checked = False Then Exit Sub
        txtTipo_documento.Enabled = True
        txtNumero_documento.Enabled = True
        txtNombre.Enabled = True
        txtTipo_condicion_iva.Enabled = True
        ' txtNumero_cliente is enabled here and then disabled a few lines below, so it ends up
        ' disabled for an eventual customer.
        txtNumero_cliente.Enabled = True
        txtTipo_condicion_venta.Enabled = True
        txtCalle.Enabled = True
        txtNumero_casa.Enabled = True
        txtPiso.Enabled = True
        txtDpto.Enabled = True
        txtLocalidad.Enabled = True
        txtCP.Enabled = True
        txtCodigo_provincia.Enabled = True
        txtNumero_cliente.Enabled = False
        cmdBuscarCliente.Enabled = False
        cmdNuevo_cliente.Enabled = False

        txtNumero_cliente.Text = ""
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
        txtTipo_condicion_iva.SelectedIndex = -1
        ' An eventual customer starts with CONTADO as the sale condition and, below, a discount of
        ' 0 formatted as 0.00.
        txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CONTADO)
        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        txtCodigo_provincia.SelectedIndex = -1
        txtCodigo_lista_precios.SelectedIndex = -1
        ' Integer.MinValue means no default price list was passed in. Otherwise that list is
        ' selected again after the reset.
        If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
            txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
        Else
            txtCodigo_lista_precios.SelectedIndex = -1
        End If

        txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")

        ' Focus goes to the name box, the first field an eventual customer fills in.
        txtNombre.Focus()

        ResumenCuentaToolStripStatusLabel2.Text = ""
    End Sub

    ''' <summary>
    ''' The final-consumer profile is fixed: no document, the name "CONSUMIDOR FINAL", IVA condition
    ''' CONSUMIDOR_FINAL, and "." as the street so that the field is not empty.
    ''' </summary>
    Private Sub opConsumidorFinal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opConsumidor_final.CheckedChanged
        If opConsumidor_final.Checked = False Then Exit Sub

        txtTipo_documento.Enabled = False
        txtNumero_documento.Enabled = False
        txtNombre.Enabled = False
        txtTipo_condicion_iva.Enabled = False
        txtNumero_cliente.Enabled = False
        cmdBuscarCliente.Enabled = False
        cmdNuevo_cliente.Enabled = False

        txtNumero_cliente.Text = ""
        txtTipo_documento.SelectedValue = TiposDocumentoENUM.SIN_CALIFICAR
        txtNumero_documento.Text = ""
        txtNombre.Text = "CONSUMIDOR FINAL"
        txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
        txtCalle.Text = "."
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        txtCodigo_provincia.SelectedIndex = -1
        txtCodigo_lista_precios.SelectedIndex = -1

        ' The sale condition is locked to CONTADO only when the comprobante sign is positive. For
        ' other signs it keeps its current value and enabled state.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
            txtTipo_condicion_venta.Enabled = False
            txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CONTADO)
        End If

        If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
            txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
        Else
            txtCodigo_lista_precios.SelectedIndex = -1
        End If

        ' Focus goes to the scanner box when it is shown, so items can be scanned right away;
        ' otherwise it goes to the grid.
        If txtEscaner.Visible = True Then
            txtEscaner.Focus()
        Else
            dg.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Editing a grid cell requires a price list, because without one the edit is cancelled and
    ''' focus moves to the list selector.
    ''' </summary>
    Private Sub dg_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.CellBeginEdit
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_lista_precios.Focus()
            e.Cancel = True
            Exit Sub
        End If
        ' The filter is built by concatenation, for example "RENGLON = 5" for a row whose renglon
        ' cell holds 5. Any match in VENTAS_FACTURAS_REMITOS means the row is imputed to a remito
        ' and may only change through the Imputar remitos button.
        Dim MyRows() As DataRow = DirectCast(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS, DataTable).Select("RENGLON = " & dg.Rows(e.RowIndex).Cells(Me.dgcRenglon.Name).Value.ToString)
        If MyRows.Count > 0 Then
            MessageBox.Show("Los Items imputados a remitos solo pueden cambiarse a traves del botón Imputar remitos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If
        ' The toolbar is disabled once the edit is allowed to begin.
        Me.ToolStrip1.Enabled = False

    End Sub

End Class
