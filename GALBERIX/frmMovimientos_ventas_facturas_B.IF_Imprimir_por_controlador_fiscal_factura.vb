' Issues a sales invoice on a fiscal printer, step by step, from the form's fields and the
' dsVENTAS_FACTURAS tables. It first checks the printer's point of sale, loads four fixed text
' lines and the customer data, and then opens the fiscal voucher. It prints each item, the general
' discount or surcharge and a rounding adjustment, then the taxes and payments, and closes the
' voucher. Results go into shared fields such as NUMERO1, NUMERO2, FECHA, HOJAS and the rounding
' amounts. Once the voucher is open, every failed printer call triggers CancelarTodo and returns
' False. Returning Nothing from this Boolean function also yields False.
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.MessageBox
Imports Fenix_Generador_Listados.Generacion_Informes_Clases
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports EvriRex
Imports ZenlaNix
Imports ZenlaNix.ConfiguracionLocal

Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the voucher was closed and the printer did not report it as
    ''' cancelled. Every other exit returns False.
    ''' </summary>
    Private Function IF_Imprimir_por_controlador_fiscal_factura() As Boolean

        ' Clears anything left half-printed on the printer. Errors are ignored because there may
        ' be nothing pending to cancel.
        Try
            'anulo las posibles impresiones incompletas
            oDriverImpresoraFiscal.CancelarTodo()
        Catch ex As Exception

        End Try

        Try
            ' Stores the printer's point of sale in the shared NUMERO1, which the next check
            ' compares against the configured point of sale.
            NUMERO1 = oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando", "NumeroPuntoDeVenta", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return Nothing
        End Try

        ' A mismatch stops the process before anything is sent to the printer, so no voucher gets
        ' opened under the wrong point of sale.
        If NUMERO1 <> PARAMETRO_PUNTO_VENTA Then
            oMessageBox.MostrarError("El punto de venta del comprobante no coincide con el punto de venta del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.", Nothing)
            IF_Imprimir_por_controlador_fiscal_factura = False
            Exit Function
        End If

        Try
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")
            Return Nothing
        End Try

        If Me.txtDescripcion.Text.Length <> 0 Then
            Try
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, Me.txtDescripcion.Text)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return Nothing
            End Try
        End If

        Try
            oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: " & oTABLA_VENDEDORES.SELECT_NOMBRE(Me.PARAMETRO_NUMERO_VENDEDOR))
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return Nothing
        End Try

        ' These two totals add up the fixed per-unit taxes over all items. For example, 3 units at
        ' 1.50 and 2 units at 2.00 give 8.50.
        Dim impuesto_iclygn As Decimal = 0
        Dim impuesto_idc As Decimal = 0

        For Each row As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            impuesto_iclygn = impuesto_iclygn + row.CANTIDAD * row.IMPUESTO_ICLYGN
            impuesto_idc = impuesto_idc + row.CANTIDAD * row.IMPUESTO_TH
        Next

        If (impuesto_iclygn + impuesto_idc) <> 0 Then

            Try
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(13, "ICL: " & Format(impuesto_iclygn, "0.00"))
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(14, "IDC: " & Format(impuesto_idc, "0.00"))
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return Nothing
            End Try

        End If

        ' Each address line is cut to 40 characters before it goes to the printer.
        Dim direccion1 As String = Strings.Left(Direccion1_IF(Me.txtCalle.Text, Me.txtNumero_casa.Text), 40)
        Dim direccion2 As String = Strings.Left(Direccion2_IF(Me.txtPiso.Text, Me.txtDpto.Text), 40)
        Dim direccion3 As String = Strings.Left(Direccion3_IF(Me.txtLocalidad.Text, Me.txtCodigo_provincia.Text), 40)

        ' The first address line must not be empty, so a fixed text takes its place when the form
        ' has no street data.
        If direccion1 = "" Then 'no puedo estar sin direccion.
            direccion1 = "Sin direccion."
        End If

        Try
            ' The name is also cut to 40 characters. The document type and VAT condition come from
            ' the combo boxes and are converted to Short. A failed conversion lands in the Catch
            ' like any printer error.
            oDriverImpresoraFiscal.DatosComprobante(Strings.Left(Me.txtNombre.Text, 40), CShort(Me.txtTipo_documento.SelectedValue), Me.txtNumero_documento.Text, CShort(Me.txtTipo_condicion_iva.SelectedValue), direccion1, direccion2, direccion3, PARAMETRO_TIPO_COMPROBANTE)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return Nothing
        End Try

        Dim impresora_remito_desde As String = ""
        Dim impresora_remito_hasta As String = ""

        ' The delivery note range uses the first and last linked rows. Their numbers are looked up
        ' centrally and formatted as 5 and 8 digits, for example 3 and 125 give "00003-00000125".
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Count > 0 Then
            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows(0), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow)

                Dim n1 As Short = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                Dim n2 As Integer = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)

                impresora_remito_desde = Format(n1, "00000") & "-" & Format(n2, "00000000")

            End With

            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Count - 1), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow)

                Dim n1 As Short = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                Dim n2 As Integer = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)

                impresora_remito_hasta = Format(n1, "00000") & "-" & Format(n2, "00000000")

            End With

        End If

        ' With a single delivery note, the "to" value is dropped. With none, both strings are
        ' empty, so "to" is cleared and "from" gets the zero placeholder below.
        If impresora_remito_hasta = impresora_remito_desde Then
            impresora_remito_hasta = ""
        End If

        If impresora_remito_desde = "" Then
            impresora_remito_desde = "0000-00000000"
        End If

        Dim comprobante_asociado As String = ""

        ' Only the first associated voucher is sent, as its type letter followed by both numbers
        ' with " - " between them.
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows(0), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)
                comprobante_asociado = oTIPOS_COMPROBANTE.SELECT_LETRA(.TIPO) & " " & Format(.NUMERO1, "00000") & " - " & Format(.NUMERO2, "00000000")
            End With
        End If

        ' If the voucher cannot be opened, the function returns without CancelarTodo.
        If oDriverImpresoraFiscal.EnviarAbrirComprobanteFiscal(impresora_remito_desde, impresora_remito_hasta, comprobante_asociado) = False Then Return False

        ' Keeps in NUMERO2 the voucher number the printer reports right after opening.
        NUMERO2 = oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteBC()

        For indice As Integer = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count - 1

            With dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Item(indice)

                ' Between items, and never before the first one, the carried-over amount is closed
                ' and reopened when the driver requires it.
                If indice > 0 Then
                    If indice > 0 Then
                        If oDriverImpresoraFiscal.RequiereTransporte = True Then
                            oDriverImpresoraFiscal.EnviarTransporteCerrar()
                            oDriverImpresoraFiscal.EnviarTransporteAbrir()
                        End If
                    End If
                End If

                ' The item's print mode decides how its line is built. A mode not listed here
                ' prints nothing for that item.
                Select Case oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(.CODIGO)

                    Case mTiposGeneral.TiposImpresionTiqueItemVentaENUM.PorFechaPrecioCantidad
                        ' The unit price is net of the item's discount spread over its quantity.
                        ' For example, price 100, discount 30 and quantity 3 give 90. The fixed
                        ' taxes are sent per unit.
                        If oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(.DESCRIPCION, .CANTIDAD, .PRECIO - (.IMPORTE_BONIFICACION / .CANTIDAD), .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO + .IMPUESTO_ICLYGN + .IMPUESTO_TH, .CODIGO, .TIPO_ITEM_STOCK, "", "") = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If

                    Case mTiposGeneral.TiposImpresionTiqueItemVentaENUM.DescripcionesDivididas
                        ' Same amounts as above, but the stock type is appended to the description
                        ' and two extra lines, each at most 20 characters, show the quantity and
                        ' the net unit price.
                        If oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(.DESCRIPCION & "  " & .TIPO_ITEM_STOCK), .CANTIDAD, .PRECIO - (.IMPORTE_BONIFICACION / .CANTIDAD), .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO + .IMPUESTO_ICLYGN + .IMPUESTO_TH, .CODIGO, Strings.Left("C.: " & Format(.CANTIDAD, "0.00##") & " " & .UNIDAD_MEDIDA, 20), Strings.Left("P: $ " & Format(.PRECIO - (.IMPORTE_BONIFICACION / .CANTIDAD), "0.00##"), 20), "") = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If

                    Case mTiposGeneral.TiposImpresionTiqueItemVentaENUM.CantidadesDivididas
                        ' The whole item goes out as one unit priced at IMPORTE_TOTAL. For that
                        ' reason the per-unit fixed taxes are multiplied by the quantity here.
                        If oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(.DESCRIPCION & "  " & .TIPO_ITEM_STOCK), 1, .IMPORTE_TOTAL, .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, (.IMPUESTO_INTERNO_FIJO + .IMPUESTO_ICLYGN + .IMPUESTO_TH) * .CANTIDAD, .CODIGO, Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_COMPLEMENTARIA(.CODIGO), Strings.Left("C.: " & Format(.CANTIDAD, "0.00##") & " " & .UNIDAD_MEDIDA, 20), Strings.Left("P: $ " & Format(.PRECIO - (.IMPORTE_BONIFICACION / .CANTIDAD), "0.00##"), 20)) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If

                End Select

            End With

        Next

        ' A positive value is a discount and is sent negated. A negative value is a surcharge and
        ' is sent as a positive amount. For example, 50 is sent as -50 and -20 as 20.
        Dim d1 As Decimal = Decimal.Parse(Me.txtImporte_descuento.Text)

        If d1 <> 0 Then
            If d1 > 0 Then
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", -d1) = False Then
                    oDriverImpresoraFiscal.CancelarTodo()
                    Return False
                End If
            Else
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("RECARGO", -d1) = False Then
                    oDriverImpresoraFiscal.CancelarTodo()
                    Return False
                End If
            End If

        End If

        ' Asks for the printer's subtotal, so that its total can be compared with the one computed
        ' on the form.
        If oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If

        Dim SubTotalIF As Decimal = Module2.Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura, 2)
        ' The difference is the form total minus other taxes minus the printer subtotal cut to two
        ' decimals. For example, 1210.00 - 10.00 - 1199.99 = 0.01.
        Dim SubTotalReal As Decimal = Decimal.Parse(txtImporte_total.Text) - Decimal.Parse(txtImporte_otros_impuestos.Text) - (Fix(SubTotalIF * 100) / 100)

        ' Aborts when the difference is more than 0.09 percent of the printer subtotal. In the
        ' example above, 0.01 / 1199.99 * 100 is about 0.0008, so printing goes on.
        If Math.Abs((SubTotalReal / SubTotalIF) * 100) > 0.09 Then
            oMessageBox.MostrarError("El subtotal informado por la impresora difiere significativamente con el software.", "MOVIMIENTOS > VENTAS FACTURAS B > IF_Imprimir_por_controlador_fiacal_factura", "Se recomienda informar al soporte técnico.", Nothing)
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If


        ' Setting 1 corrects the difference on the printer itself. Setting 2 leaves the printer
        ' alone and posts the difference to the accounting fields. Any other setting ignores it.
        If SubTotalReal <> 0 Then 'Ajusto por redondeo

            If oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 1 Then

                Dim SubTotalReal2 As Decimal = 0

                ' A negative difference goes out as a discount. The subtotal is then read again,
                ' and any positive remainder is added as perception code 99. A positive difference
                ' goes straight out as code 99.
                If SubTotalReal < 0 Then
                    If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", SubTotalReal) = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If

                    If oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If

                    SubTotalIF = Module2.Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura, 2)
                    SubTotalReal2 = Decimal.Parse(txtImporte_total.Text) - Decimal.Parse(txtImporte_otros_impuestos.Text) - (Fix(SubTotalIF * 100) / 100)

                    If SubTotalReal2 > 0 Then
                        If oDriverImpresoraFiscal.EnviarPercepcion(99, "AJUSTE POR REDONDEO", 0, SubTotalReal2, 0) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                    End If

                Else

                    If oDriverImpresoraFiscal.EnviarPercepcion(99, "AJUSTE POR REDONDEO", 0, SubTotalReal, 0) = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If

                End If

                ' Records the total adjustment sent to the printer. SubTotalReal2 stays zero when
                ' only the direct perception was used.
                Me.REDONDEO_FISCAL = SubTotalReal + SubTotalReal2

            ElseIf oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 2 Then
                'Paso la diferencia a la cuenta redondeo y descuento el total en el debe.

                Me.REDONDEO_CONTABLE = Me.REDONDEO_CONTABLE - SubTotalReal
                ' Under setting 2, the same difference is taken off the invoice total and the
                ' other credits, and the rounding account gets the opposite entry.
                Me.SUMA_IMPORTE_TOTAL = Me.SUMA_IMPORTE_TOTAL - SubTotalReal
                Me.IMPORTE_OTROS_CREDITOS = Me.IMPORTE_OTROS_CREDITOS - SubTotalReal

            End If

        End If

        ' Sends only the tax rows with a non-zero amount whose type is in the list below. The VAT
        ' percentage becomes 0 when the row has none.
        For Each row In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS

            If row.IMPORTE <> 0 Then
                Select Case row.TIPO_IMPUESTO

                    Case mTiposGeneral.TiposImpuestosENUM.ImpuestosInternos, mTiposGeneral.TiposImpuestosENUM.IVA, mTiposGeneral.TiposImpuestosENUM.OtrosImpuestosNacionales, mTiposGeneral.TiposImpuestosENUM.RetencionIVA, mTiposGeneral.TiposImpuestosENUM.RetencionIIBB, mTiposGeneral.TiposImpuestosENUM.RetencionGanancias

                        If oDriverImpresoraFiscal.EnviarPercepcion(row.TIPO_IMPUESTO, row.DESCRIPCION, row.BASE_IMPONIBLE, row.IMPORTE, CDec(IIf(row.IsPORCENTAJE_IVANull = False, row.PORCENTAJE_IVA, 0))) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If

                End Select
            End If

        Next

        ' For condition 1, each treasury imputation with a debit is printed as a payment converted
        ' by its exchange rate. For any other condition, one line with the account's
        ' current-account legend shows the whole total.
        If CByte(txtTipo_condicion_venta.SelectedValue) = 1 Then
            For Each row In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                If row.IMPORTE_DEBE > 0 Then
                    If oDriverImpresoraFiscal.EnviarImprimirPagoFactura(row.DETALLE, (row.IMPORTE_DEBE * row.TIPO_CAMBIO)) = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If
                End If
            Next
        Else
            If oDriverImpresoraFiscal.EnviarImprimirPagoFactura(Fenix_Datos_GT.oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(Fenix_Datos_GT.mDB.REGISTRO_CUIT), Decimal.Parse(txtImporte_total.Text)) = False Then
                oDriverImpresoraFiscal.CancelarTodo()
                Return False
            End If
        End If


        ' The printer's date is used for the licence check. If reading it fails, today's date is
        ' used.
        Try
            oDriverImpresoraFiscal.EnviarObtenerFecha()
            FECHA = oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
        Catch ex As Exception
            FECHA = Date.Today
        End Try

        ' The licence is checked before closing, so a voucher is never issued with an expired
        ' licence.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If

        ' Closing is the step that issues the fiscal voucher. Everything after it reports results
        ' or tidies up.
        If oDriverImpresoraFiscal.EnviarCerrarComprobanteFiscal() = False Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If

        NUMERO_CAEI = ""
        FECHA_VENCE_CAEI = Nothing

        ' The sheet count is read from the printer only for tickets. Every other type counts as
        ' one sheet.
        If PARAMETRO_TIPO_COMPROBANTE = mTiposGeneral.TiposComprobanteENUM.Ticket Then
            HOJAS = oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cantidad_paginas
        Else
            HOJAS = 1
        End If

        ' Checked after closing. In this case no CancelarTodo is sent, and the function returns
        ' False.
        If oDriverImpresoraFiscal.EnviarUltimoComprobanteFueCancelado() = True Then
            oMessageBox.MostrarError("El impresor fiscal reporta ultimo comprobante cancelado.", "MOVIMIENTOS > VENTAS > FACTURAS > IF_Imprimir_por_controlador_fiscal_factura", "Puede reintentar la emisión, si el problema persiste comuníquese con el soporte técnico.", Nothing)
            Return Nothing
        End If

        Try
            ' Clears the fixed lines so they do not appear on the next document. Errors are
            ' ignored because the voucher has already been issued.
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch ex As Exception

        End Try

        Return True

    End Function

End Class
