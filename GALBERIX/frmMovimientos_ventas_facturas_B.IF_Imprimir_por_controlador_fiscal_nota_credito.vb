Imports Fenix_Datos_GT
Imports EvriRex.Module1
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    Private Function IF_Imprimir_por_controlador_fiscal_nota_credito() As Boolean
        ' The function value starts False, and every exit uses Return, so True comes only from the
        ' last line after every printer step has passed.
        IF_Imprimir_por_controlador_fiscal_nota_credito = False

        Try
            ' Cancels any document a previous attempt left open on the printer. A failure is
            ' ignored because there may be nothing to cancel.
            oDriverImpresoraFiscal.CancelarTodo()
        Catch ex As Exception

        End Try


        'CONTROL DE PUNTO DE VENTA EN IMPRESORA FISCAL
        Try
            ' NUMERO1 gets the printer's point of sale. It must equal PARAMETRO_PUNTO_VENTA before
            ' anything is printed. For example, 3 against 3 goes on, while 3 against 5 stops with
            ' the message below.
            Me.NUMERO1 = oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando", "MOVIMIENTOS > VENTAS > FACTURAS B > IF_Imprimir_por_controlador_fiscal_nota_credito", ex, Nothing)
            Return False
        End Try
        'CONTROLO QUE EL PUNTO DE VENTA DEL TICKET QUE SE ESTA EMITIENDO SEA IGUAL AL PUNTO DE VENTA ASIGNADO EN EL CONTROLADOR FISCAL
        If Me.NUMERO1 <> Me.PARAMETRO_PUNTO_VENTA Then
            oMessageBox.MostrarError("El punto de venta del comprobante no coincide con el punto de venta del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.")
            Return False
        End If

        'BORRA LOS DATOS FIJOS DE ENCABEZADOS 
        Try
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try


        'IMPRIME DESCRIPCION LIBRE EN LOS DATOS FIJOS
        If Me.txtDescripcion.Text.Length <> 0 Then
            Try
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, Me.txtDescripcion.Text)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return False
            End Try
        End If

        'IMPRIMIR TITULO VENDEDOR.
        Try
            oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: " & oTABLA_VENDEDORES.SELECT_NOMBRE(Me.PARAMETRO_NUMERO_VENDEDOR))

        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        'VERIFICO SI HAY ICL y ICD
        Dim iclygn As Decimal = 0
        ' Both totals add each item's per-unit tax times its quantity. For example, 2 units with
        ' IMPUESTO_ICLYGN 1.50 add 3.00 to iclygn.
        Dim icinterno As Decimal = 0
        With Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            For Each I As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In .Rows
                iclygn += I.CANTIDAD * I.IMPUESTO_ICLYGN
                icinterno += I.CANTIDAD * I.IMPUESTO_TH
            Next
        End With
        If iclygn + icinterno <> 0 Then
            Try
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(13, "ICL: " & Format(iclygn, "0.00"))
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(14, "IDC: " & Format(icinterno, "0.00"))
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return False
            End Try
        End If


        ' Each address line is cut to 40 characters for the printer field.
        Dim Direccion1 As String = Strings.Left(Direccion1_IF(Me.txtCalle.Text, Me.txtNumero_casa.Text), 40)
        Dim Direccion2 As String = Strings.Left(Direccion2_IF(Me.txtPiso.Text, Me.txtDpto.Text), 40)
        Dim Direccion3 As String = Strings.Left(Direccion3_IF(Me.txtLocalidad.Text, Me.txtCodigo_provincia.Text), 40)

        'VALIDO DIRECCION
        If Direccion1 = "" Then Direccion1 = "Sin direccion."

        'CARGA DATOS DE CABECERA DEL CLIENTE EN IMPRESORA FISCAL
        Try
            ' Sends the customer header before the credit note is opened: the name cut to 40
            ' characters, the document type and number, the VAT condition, the three address lines
            ' and the voucher type.
            oDriverImpresoraFiscal.DatosComprobante(Strings.Left(Me.txtNombre.Text, 40), Me.txtTipo_documento.SelectedValue, Me.txtNumero_documento.Text, Me.txtTipo_condicion_iva.SelectedValue, Direccion1, Direccion2, Direccion3, Me.PARAMETRO_TIPO_COMPROBANTE)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        'BUSCO COMPROBANTES ASOCIADOS
        Dim COMPROBANTES_ASOCIADOS As String = ""
        ' Only the first associated voucher row is used, and the reference stays empty when there
        ' are none.
        If Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
            Dim rw As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows(0)
            ' Builds the reference from the SELECT_LETRA result, the point of sale padded to 5
            ' digits and the number padded to 8. With letter L, 3 and 145 it gives "L 00003 -
            ' 00000145".
            COMPROBANTES_ASOCIADOS = oTIPOS_COMPROBANTE.SELECT_LETRA(rw.TIPO) & " " & Format(rw.NUMERO1, "00000") & " - " & Format(rw.NUMERO2, "00000000")
        End If

        'ABRE DOCUMENTO NO FISCAL HOMOLOGADO
        If oDriverImpresoraFiscal.EnviarAbrirDNFHNotaCredito(COMPROBANTES_ASOCIADOS) = False Then
            ' Returns without a cancel when the open fails.
            Return False
        End If

        'BUSCA ULTIMO NUMERO DE COMPROBANTE
        Me.NUMERO2 = oDriverImpresoraFiscal.EnviarUltimoNumeroNotaCreditoBC()
        ' NUMERO2 takes the last credit note number. comando_ok shows whether that query worked,
        ' and on failure the whole printer state is cancelled.
        If oDriverImpresoraFiscal.comando_ok = False Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If

        '*** ITEMS ***
        For R As Integer = 0 To Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count - 1
            Dim rwitem As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows(R)
            ' From the second item on, when the printer needs transport, transport is closed and
            ' reopened between items.
            If R > 0 Then
                If R > 0 Then
                    If oDriverImpresoraFiscal.RequiereTransporte = True Then
                        oDriverImpresoraFiscal.EnviarTransporteCerrar()
                        oDriverImpresoraFiscal.EnviarTransporteAbrir()
                    End If
                End If
            End If

            ' The item's print type, looked up by its code, picks how the line is laid out.
            Select Case oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(rwitem.CODIGO)
                Case mTiposGeneral.TiposImpresionTiqueItemVentaENUM.DEFECTO
                    ' The unit price is net of the per-unit share of the discount. For example,
                    ' price 100, discount 20 and quantity 4 give 95. The fixed internal, ICLYGN
                    ' and TH taxes are added up per unit.
                    oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(rwitem.DESCRIPCION,
                                                                           rwitem.CANTIDAD,
         rwitem.PRECIO - (rwitem.IMPORTE_BONIFICACION / rwitem.CANTIDAD),
          rwitem.TIPO_PORCENTAJE_IVA,
          rwitem.PORCENTAJE_IVA,
          rwitem.PORCENTAJE_IMPUESTO_INTERNO, rwitem.IMPUESTO_INTERNO_FIJO + rwitem.IMPUESTO_ICLYGN + rwitem.IMPUESTO_TH, rwitem.CODIGO,
                                                                         rwitem.TIPO_ITEM_STOCK, "", "")
                Case mTiposGeneral.TiposImpresionTiqueItemVentaENUM.UNIDADES_LARGAS
                    ' Uses the same net price, with the stock type appended to the description. It
                    ' adds two extra lines of at most 20 characters: one with the quantity and
                    ' unit of measure (2.5 formats as "2.50"), one with the net price.
                    oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(rwitem.DESCRIPCION & "  " & rwitem.TIPO_ITEM_STOCK),
                                  rwitem.CANTIDAD, rwitem.PRECIO - (rwitem.IMPORTE_BONIFICACION / rwitem.CANTIDAD),
                                  rwitem.TIPO_PORCENTAJE_IVA,
                                  rwitem.PORCENTAJE_IVA,
                                  rwitem.PORCENTAJE_IMPUESTO_INTERNO, rwitem.IMPUESTO_INTERNO_FIJO + rwitem.IMPUESTO_ICLYGN + rwitem.IMPUESTO_TH, rwitem.CODIGO, Strings.Left("C.: " & Format(rwitem.CANTIDAD, "0.00##") & " " & rwitem.UNIDAD_MEDIDA, 20), Strings.Left("P: $ " & Format(rwitem.PRECIO - (rwitem.IMPORTE_BONIFICACION / rwitem.CANTIDAD), "0.00##"), 20),
                                 "")

                Case mTiposGeneral.TiposImpresionTiqueItemVentaENUM.PRECIO_NETO_IMPORTE_TOTAL
                    ' Prints quantity 1 at IMPORTE_TOTAL, so the per-unit fixed taxes are
                    ' multiplied by CANTIDAD to keep the line's tax. For example, 3 units at 0.50
                    ' send 1.50.
                    oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(rwitem.DESCRIPCION & "  " & rwitem.TIPO_ITEM_STOCK),
                                  1, rwitem.IMPORTE_TOTAL,
                                  rwitem.TIPO_PORCENTAJE_IVA,
                                  rwitem.PORCENTAJE_IVA,
                                  rwitem.PORCENTAJE_IMPUESTO_INTERNO, (rwitem.IMPUESTO_INTERNO_FIJO + rwitem.IMPUESTO_ICLYGN + rwitem.IMPUESTO_TH) * rwitem.CANTIDAD, rwitem.CODIGO, Strings.Left("C.: " & Format(rwitem.CANTIDAD, "0.00##") & " " & rwitem.UNIDAD_MEDIDA, 20), Strings.Left("P: $ " & Format(rwitem.PRECIO - (rwitem.IMPORTE_BONIFICACION / rwitem.CANTIDAD), "0.00##"), 20),
                                 "")
            End Select

            ' Checked after every item; a failed item cancels the open credit note.
            If oDriverImpresoraFiscal.comando_ok = False Then
                oDriverImpresoraFiscal.EnviarCancelarDNFH()
                Return False
            End If
        Next

        If Decimal.Parse(Me.txtImporte_descuento.Text) <> 0 Then
            ' The discount typed in the form is sent negated, so 10 goes out as -10.
            oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", (-1) * Decimal.Parse(Me.txtImporte_descuento.Text))
        End If
        'CALCULA SUBTOTAL DEL COMPROBANTE
        If oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If
        Dim SUBTOTAL_FACTURA_IF As Decimal = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2) 'Parseamos el resultado del subtotal a decimal.
        'AJUSTE DE DIFERENCIA:
        'diferencia entre el precio total de la factura de windows vs los calculos del subtotal de la impresora fiscal.
        Dim AJUSTE_FISCAL_WINDOWS As Decimal = Decimal.Parse(Me.txtImporte_total.Text) - Decimal.Parse(Me.txtImporte_otros_impuestos.Text) - Fix(SUBTOTAL_FACTURA_IF * 100) / 100
        Dim AJUSTE_FISCAL_WINDOWS_2 As Decimal = 0
        If AJUSTE_FISCAL_WINDOWS <> 0 Then
            ' Setting 1 corrects the difference on the printer. Setting 2 leaves the printer as it
            ' is and moves the difference into the form's totals. Any other value does nothing.
            Select Case oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL
                Case 1
                    If AJUSTE_FISCAL_WINDOWS < 0 Then
                        ' A negative difference goes out as a general discount, and then the
                        ' subtotal is read again. Any positive remainder, for example +0.01 after
                        ' a -0.05 discount, is added as an OTROS perception.
                        If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", AJUSTE_FISCAL_WINDOWS) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                        If oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                        SUBTOTAL_FACTURA_IF = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2) 'Parseamos el resultado del subtotal a decimal.
                        AJUSTE_FISCAL_WINDOWS_2 = Decimal.Parse(Me.txtImporte_total.Text) - Decimal.Parse(Me.txtImporte_otros_impuestos.Text) - Fix(SUBTOTAL_FACTURA_IF * 100) / 100
                        If AJUSTE_FISCAL_WINDOWS_2 > 0 Then
                            If oDriverImpresoraFiscal.EnviarPercepcion(mTiposGeneral.TiposImpuestosENUM.OTROS, "AJUSTE POR REDONDEO", 0, AJUSTE_FISCAL_WINDOWS_2, 0) = False Then
                                oDriverImpresoraFiscal.CancelarTodo()
                                Return False
                            End If
                        End If
                    Else
                        ' A positive difference goes out as an OTROS perception, with base 0 and
                        ' rate 0.
                        If oDriverImpresoraFiscal.EnviarPercepcion(mTiposGeneral.TiposImpuestosENUM.OTROS, "AJUSTE POR REDONDEO", 0, AJUSTE_FISCAL_WINDOWS, 0) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                    End If
                    ' Holds the whole adjustment sent. With -0.05 and then +0.01 it is -0.04.
                    REDONDEO_FISCAL = AJUSTE_FISCAL_WINDOWS + AJUSTE_FISCAL_WINDOWS_2
                Case 2
                    'diferencia entre el precio total de la factura de windows vs los calculos del subtotal de la impresora fiscal.
                    Me.REDONDEO_CONTABLE -= AJUSTE_FISCAL_WINDOWS
                    Me.SUMA_IMPORTE_TOTAL -= AJUSTE_FISCAL_WINDOWS
                    Me.IMPORTE_OTROS_CREDITOS -= AJUSTE_FISCAL_WINDOWS
            End Select
        End If

        'ENVIA OTROS IMPUESTOS
        For Each Dr As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In Me.dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows
            'CON importe cero la impresora no imprime.
            If Dr.IMPORTE = 0 Then Continue For

            ' Only these four tax types are printed; rows of other types are skipped.
            Select Case Dr.TIPO_IMPUESTO
                Case mTiposGeneral.TiposImpuestosENUM.INTERNOS_FIJOS, mTiposGeneral.TiposImpuestosENUM.ICL, mTiposGeneral.TiposImpuestosENUM.TH, mTiposGeneral.TiposImpuestosENUM.OTROS
                    ' TIPO_IMPUESTO 1 is sent as INTERNOS_FIJOS with its taxable base and its VAT
                    ' rate. The rate is 0 when the column is DBNull.
                    If Dr.TIPO_IMPUESTO = 1 Then
                        If oDriverImpresoraFiscal.EnviarPercepcion(mTiposGeneral.TiposImpuestosENUM.INTERNOS_FIJOS, Dr.DESCRIPCION, Dr.BASE_IMPONIBLE, Dr.IMPORTE, CDec(IIf(Dr("PORCENTAJE_IVA") IsNot DBNull.Value, Dr.PORCENTAJE_IVA, 0))) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                    Else
                        ' Other types are sent as their own type, with base 0 and rate 0.
                        If oDriverImpresoraFiscal.EnviarPercepcion(Dr.TIPO_IMPUESTO, Dr.DESCRIPCION, 0, Dr.IMPORTE, 0) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                    End If

            End Select
        Next


        'Obtengo la Fecha del controlador Fiscal.
        Try
            'Envio el comando para la obtencion de fecha.
            oDriverImpresoraFiscal.EnviarObtenerFecha()

            ' FECHA comes from the printer's clock and is later used for the license check.
            FECHA = oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha 'Obtengo el resultado del comando para la fecha.

        Catch ex As Exception

            ' If the date command throws, the computer's date is used instead.
            FECHA = Date.Today

        End Try

        'Controlo licencia.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
            ' An expired license cancels the open credit note before it is closed, so nothing is
            ' issued.
            oDriverImpresoraFiscal.EnviarCancelarDNFH()
            Return False
        End If


        ' Closes the credit note; a failed close cancels it.
        If oDriverImpresoraFiscal.EnviarCerrarDNFHNotaCredito() = False Then
            oDriverImpresoraFiscal.EnviarCancelarDNFH()
            Return False
        End If


        If Me.PARAMETRO_TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.RESUMEN_DE_DATOS Then
            ' Only RESUMEN_DE_DATOS reads the page count from the printer; every other type counts
            ' as one sheet.
            Me.HOJAS = oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cantidad_paginas()
        Else
            Me.HOJAS = 1
        End If


        'CONTROLAR QUE EL ULTIMO COMPROBANTE FISCAL NO HAYA SIDO CANCELADO.
        If oDriverImpresoraFiscal.EnviarUltimoComprobanteFueCancelado() = True Then
            ' Checked after the close. When the printer reports the last voucher as cancelled,
            ' this returns False and the header lines are not cleared.
            oMessageBox.MostrarError("El impresor fiscal reporta ultimo comprobante cancelado.", "MOVIMIENTOS > VENTAS > FACTURAS B > IF_Imprimir_por_controlador_fiscal_nota_credito.", "")
            Return False
        End If

        'BORRA LOS DATOS FIJOS DE ENCABEZADOS de PIE DE PAGINA.
        Me.NUMERO_CAEI = ""
        ' Resets the CAEI number and expiry for this voucher.
        Me.FECHA_VENCE_CAEI = Nothing

        Try
            ' Clears the header lines again so the next voucher starts empty. Errors are ignored
            ' because the credit note is already issued.
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch ex As Exception

        End Try


        Return True

    End Function

    Private Sub txtNombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtNombre.SelectedIndexChanged
        ' Choosing the entry at index 0 sets the CONSUMIDOR_FINAL VAT condition and the
        ' OTROS_DOCUMENTOS document type.
        If Me.txtNombre.SelectedIndex = 0 Then
            Me.txtTipo_condicion_iva.SelectedValue = CInt(mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
            Me.txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.OTROS_DOCUMENTOS

        End If

    End Sub

    Private Sub ImputarRemitosToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImputarRemitosToolStripButton1.Click

        ' Drops a pending grid edit and marks every ITEMS row as unchanged before any checks run.
        If dg.IsCurrentRowDirty = True Then
            dg.CancelEdit()
        End If
        dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

        ' Checks run in order (not an eventual customer, a numeric customer number, an existing
        ' customer, a chosen price list), and the first one that fails shows its message and
        ' stops.
        If Me.opCliente_eventual.Checked Then
            MessageBox.Show("No puede imputar remitos si la venta es a cliente enventual.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim NUMERO_CLIENTE As Integer
        If Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_cliente.Focus()
            Return
        End If


        If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_cliente.Focus()
            Return
        End If


        If Me.txtCodigo_lista_precios.SelectedIndex = -1 Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If


        ' Passes the REMITOS table and the customer number to the dialog's default instance.
        ' PROCESA_IMPUTACION_REMITOS runs only when the dialog was not cancelled, and the dialog
        ' is disposed afterwards.
        With frmMovimientos_ventas_facturas_dialogo_imputar_remitos
            .PARAMETRO_DATATABLE_VENTAS_FACTURAS_REMITOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE

            .ShowDialog()

            If .cancelado = False Then
                Me.PROCESA_IMPUTACION_REMITOS(.RETORNO_IMPUTACIONES_REMITOS)
            End If

            .Dispose()
        End With


    End Sub

End Class
