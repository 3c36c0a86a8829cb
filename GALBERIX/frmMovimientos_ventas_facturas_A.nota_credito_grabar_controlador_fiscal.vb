' These two routines print a credit note on a fiscal printer and then save the resulting invoice
' record. IF_Imprimir_por_controlador_fiscal_nota_credito checks the printer's point of sale and
' loads the header text slots and customer data. It then opens the credit document, prints one
' line per item, applies the discount and rounding adjustment, sends the perceptions and closes
' the document. Along the way it sets the form fields NUMERO1, NUMERO2, FECHA, HOJAS,
' REDONDEO_FISCAL and NUMERO_CAEI. GRABAR_FACTURA_CONTROLADOR_FISCAL writes those fields into the
' database inside one SQL Server transaction, so they must already hold the printed values when it
' is called.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports EvriRex
Imports ZenlaNix

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

#Region "IMPRESORAS FISCALES"

    ''' <summary>
    ''' Returns True only when the printer closes the credit document and does not report it as
    ''' cancelled. Every failure path returns False. Checks before the document is opened only show
    ''' a message. Failures after opening also cancel the document, through EnviarCancelarDNFH or
    ''' CancelarTodo depending on the step.
    ''' </summary>
    Private Function IF_Imprimir_por_controlador_fiscal_nota_credito() As Boolean

        Try
            ' Any exception here is swallowed, so a failed reset never stops the print. The first
            ' step whose failure aborts is the point-of-sale query below.
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
        Catch ex As Exception

        End Try

        Try
            ' NUMERO1 is a form field, not a local. Its value from the printer is what the saving
            ' routine later stores as the voucher's first number and passes to
            ' UPDATE_ULTIMO_REGISTRO.
            NUMERO1 = mDriverIF.oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando", "NumeroPuntoDeVenta", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return False
        End Try

        ' A printer configured for a different point of sale would issue numbers that do not
        ' belong to the selected voucher, so printing stops before anything is opened.
        If NUMERO1 <> PARAMETRO_PUNTO_VENTA Then   ' Punto de Venta de la factura '
            oMessageBox.MostrarError("El punto de venta del comprobante no coincide con el punto de venta del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.", Nothing)
            Return False
        End If

        Try
            ' Slots 11 to 14 are cleared first so text left by an earlier document is not printed.
            ' Slot 14 is only cleared, never filled, in this routine.
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        ' With an empty description, slot 11 stays blank after the clearing above.
        If txtDescripcion.Text.Length <> 0 Then

            Try
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, txtDescripcion.Text)   ' DESCRIPCION DE LA FACTURA )
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return False
            End Try

        End If

        Try
            ' The seller's name is looked up by PARAMETRO_NUMERO_VENDEDOR and always written to
            ' slot 12, even when the lookup returns an empty name.
            mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: " & oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR)) ' NOMBRE DEL VENDEDOR
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        ' These accumulators add quantity times the per-unit tax over all items. For example, 3
        ' units with IMPUESTO_ICLYGN 1.50 add 4.50 to IMPORTE_ICLYGN.
        Dim IMPORTE_ICLYGN As Decimal = 0
        Dim IMPORTE_IDC As Decimal = 0

        For Each oItem_icl_idc As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            IMPORTE_ICLYGN = IMPORTE_ICLYGN + (oItem_icl_idc.CANTIDAD * oItem_icl_idc.IMPUESTO_ICLYGN)
            IMPORTE_IDC = IMPORTE_IDC + +(oItem_icl_idc.CANTIDAD * oItem_icl_idc.IMPUESTO_TH)
        Next


        ' The tax line goes to slot 13 only when the combined total is not zero. With the example
        ' above and no IMPUESTO_TH it prints "ICL: 4.50 IDC: 0.00".
        If IMPORTE_ICLYGN + IMPORTE_IDC <> 0 Then
            Try
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(13, "ICL: " & Format(IMPORTE_ICLYGN, "0.00") & " IDC: " & Format(IMPORTE_IDC, "0.00"))     ' IMPUESTO ICL E IMPUESTO IDC
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return False
            End Try
        End If

        ' Each address line, like the customer name below, is cut to 40 characters before it
        ' reaches the printer.
        Dim sDireccion_1 As String = Strings.Left(Direccion1_IF(txtCalle.Text, txtNumero_casa.Text), 40)
        Dim sDireccion_2 As String = Strings.Left(Direccion2_IF(txtPiso.Text, txtDpto.Text), 40)
        Dim sDireccion_3 As String = Strings.Left(Direccion3_IF(txtLocalidad.Text, txtCodigo_provincia.Text), 40)

        Try
            ' The customer header must be sent before the credit document is opened. A failure
            ' here returns before anything has been opened on the printer.
            mDriverIF.oDriverImpresoraFiscal.DatosComprobante(Strings.Left(txtNombre.Text, 40), CType(txtTipo_documento.SelectedValue, Short), txtNumero_documento.Text, 1, sDireccion_1, sDireccion_2, sDireccion_3, PARAMETRO_TIPO_COMPROBANTE)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        ' The reference stays empty when there are no associated vouchers, and only the first
        ' associated row is used. Point of sale 3 and number 125 give the letter from SELECT_LETRA
        ' followed by " 00003 - 00000125".
        Dim COMPROBANTE_ASOCIADO As String = ""

        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
            Dim oRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows(0), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)
            COMPROBANTE_ASOCIADO = oTIPOS_COMPROBANTE.SELECT_LETRA(oRow.TIPO) & " " & Format(oRow.NUMERO1, "00000") & " - " & Format(oRow.NUMERO2, "00000000")
        End If

        ' A failed open returns False without a message or a cancel, since no document is open
        ' yet.
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarAbrirDNFHNotaCredito(COMPROBANTE_ASOCIADO) Then  ' Abrir Comprobante '
            Return False
        End If

        ' The credit note number is read right after opening and becomes NUMERO2. The saving
        ' routine stores it as the first number, and the last number is derived from it using
        ' HOJAS.
        NUMERO2 = mDriverIF.oDriverImpresoraFiscal.EnviarUltimoNumeroNotaCreditoA()

        For i As Integer = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Count - 1

            Dim oRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows(i), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow)

            ' Between items, when the driver asks for a transport, the current transport is closed
            ' and a new one opened. This never happens before the first item.
            If i > 0 Then
                If mDriverIF.oDriverImpresoraFiscal.RequiereTransporte() Then
                    mDriverIF.oDriverImpresoraFiscal.EnviarTransporteCerrar()
                    mDriverIF.oDriverImpresoraFiscal.EnviarTransporteAbrir()
                End If
            End If

            ' The print layout is chosen per item code. An item whose type matches none of the
            ' three cases sends no line but still reaches the comando_ok check below.
            Select Case oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(oRow.CODIGO)

                Case TiposImpresionTiqueItemVentaENUM.Descripcion_Precio_Unitario_Cantidad ' 1  Descripcion / Precio Unitario / Cantidad '

                    ' The unit price spreads the line discount over the quantity. PRECIO_NETO 100,
                    ' IMPORTE_BONIFICACION 30 and CANTIDAD 3 give 100 - 30/3 = 90. The three fixed
                    ' per-unit taxes are summed into one argument.
                    mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(oRow.DESCRIPCION,
                                                                                    oRow.CANTIDAD,
                                                                                    oRow.PRECIO_NETO - (oRow.IMPORTE_BONIFICACION / oRow.CANTIDAD),   ' Precio Neto '
                                                                                    CType(oRow.TIPO_PORCENTAJE_IVA, TiposPorcentajeIvaENUM),
                                                                                    CType(oRow.PORCENTAJE_IVA, Decimal),
                                                                                    CType(oRow.PORCENTAJE_IMPUESTO_INTERNO, Decimal),
                                                                                    oRow.IMPUESTO_INTERNO_FIJO + oRow.IMPUESTO_ICLYGN + oRow.IMPUESTO_TH,
                                                                                    oRow.CODIGO,
                                                                                    oRow.TIPO_ITEM_STOCK, "", "")

                Case TiposImpresionTiqueItemVentaENUM.Descripcion_TipoItem_InformacionComplementaria_Cantidad_CantidadxPrecioUnitario_PrecioUnitario ' 2 Descripcion, Tipo de Item / Descripcion item complementaria / C:9.99## UNIDAD DE MEDIDA / P: $ 999999999.99##'

                    ' This mode passes the quantity in the second argument and the price in the
                    ' third.
                    mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(oRow.DESCRIPCION & "  " & oRow.TIPO_ITEM_STOCK),
                                                                                    oRow.CANTIDAD,
                                                                                    oRow.PRECIO_NETO - (oRow.IMPORTE_BONIFICACION / oRow.CANTIDAD),
                                                                                    CType(oRow.TIPO_PORCENTAJE_IVA, TiposPorcentajeIvaENUM),
                                                                                    CType(oRow.PORCENTAJE_IVA, Decimal),
                                                                                    CType(oRow.PORCENTAJE_IMPUESTO_INTERNO, Decimal),
                                                                                    oRow.IMPUESTO_INTERNO_FIJO + oRow.IMPUESTO_ICLYGN + oRow.IMPUESTO_TH,
                                                                                    oRow.CODIGO,
                                                                                    oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_COMPLEMENTARIA(oRow.CODIGO),
                                                                                    Strings.Left("C.: " & Format(oRow.CANTIDAD, "0.00##") & " " & oRow.UNIDAD_MEDIDA, 20),
                                                                                    Strings.Left("P: $ " & Format(mDB.CALCULA_PRECIO_FINAL((oRow.PRECIO_NETO - (oRow.IMPORTE_BONIFICACION / oRow.CANTIDAD)), oRow.PORCENTAJE_IVA, oRow.PORCENTAJE_IMPUESTO_INTERNO, oRow.IMPUESTO_INTERNO_FIJO, oRow.IMPUESTO_ICLYGN, oRow.IMPUESTO_TH), "0.00##"), 20))

                ' This layout prints the whole line as one unit priced at IMPORTE_TOTAL. The fixed
                ' taxes are therefore multiplied by the quantity: 2.00 per unit times 3 units
                ' sends 6.00. The "C.:" and "P: $" texts still show the real quantity and unit
                ' final price, each cut to 20 characters.
                Case TiposImpresionTiqueItemVentaENUM.Descripcion_TipoItem_InformacionComplementari_Cantidad_1_ImporteTotal ' 3 Descripcion, Tipo de Item / Descripcion item complementaria / C:9.99## UNIDAD DE MEDIDA / P: $ 999999999.99##'

                    mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(oRow.DESCRIPCION & "  " & oRow.TIPO_ITEM_STOCK),
                                                                                    1,
                                                                                    oRow.IMPORTE_TOTAL,
                                                                                    CType(oRow.TIPO_PORCENTAJE_IVA, TiposPorcentajeIvaENUM),
                                                                                    CType(oRow.PORCENTAJE_IVA, Decimal),
                                                                                    CType(oRow.PORCENTAJE_IMPUESTO_INTERNO, Decimal),
                                                                                    (oRow.IMPUESTO_INTERNO_FIJO + oRow.IMPUESTO_ICLYGN + oRow.IMPUESTO_TH) * oRow.CANTIDAD,
                                                                                    oRow.CODIGO,
                                                                                    oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_COMPLEMENTARIA(oRow.CODIGO),
                                                                                    Strings.Left("C.: " & Format(oRow.CANTIDAD, "0.00##") & " " & oRow.UNIDAD_MEDIDA, 20),
                                                                                    Strings.Left("P: $ " & Format(mDB.CALCULA_PRECIO_FINAL((oRow.PRECIO_NETO - (oRow.IMPORTE_BONIFICACION / oRow.CANTIDAD)), oRow.PORCENTAJE_IVA, oRow.PORCENTAJE_IMPUESTO_INTERNO, oRow.IMPUESTO_INTERNO_FIJO, oRow.IMPUESTO_ICLYGN, oRow.IMPUESTO_TH), "0.00##"), 20))

            End Select

            ' A failed line cancels the open credit document, so no partial note is left on the
            ' printer.
            If Not mDriverIF.oDriverImpresoraFiscal.comando_ok Then
                mDriverIF.oDriverImpresoraFiscal.EnviarCancelarDNFH()
                Return False
            End If

        Next

        ' The discount is sent as a negative amount, so 10.00 in the box becomes -10.00. A zero
        ' discount sends nothing.
        Dim IMPORTE_DESCUENTO As Decimal = Decimal.Parse(Me.txtImporte_descuento.Text)
        If IMPORTE_DESCUENTO <> 0 Then
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", CType(IMPORTE_DESCUENTO * -1, Decimal)) Then
                mDriverIF.oDriverImpresoraFiscal.EnviarCancelarDNFH()
                Return False
            End If
        End If

        Dim SUBTOTAL As Decimal


        ' The subtotal command must succeed before its total can be read back. A failure cancels
        ' everything on the printer.
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() Then   ' Subtotalizar con descripcion (Y) '
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If

        ' SUBTOTAL holds the printer's own running total, rounded to two decimals by
        ' Module2.Redondeo.
        SUBTOTAL = Module2.Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)
        ' The difference compares the form's total, less other taxes, with the printer subtotal
        ' truncated to cents by Fix. With a total of 121.00, other taxes of 1.00 and a subtotal of
        ' 120.03, the difference is -0.03. A subtotal of 119.98 gives +0.02.
        Dim DIFERENCIA_REDONDEO_IMPRESORA_FISCAL As Decimal = Decimal.Parse(Me.txtImporte_total.Text) - Decimal.Parse(Me.txtImporte_otros_impuestos.Text) - ((Fix(SUBTOTAL * 100)) / 100)
        Dim DIFERENCIA_REDONDEO_IMPRESORA_FISCAL_AJUSTE As Decimal = 0

        If DIFERENCIA_REDONDEO_IMPRESORA_FISCAL <> 0 Then
            ' Mode 1 corrects the difference on the printer itself. Mode 2 only adjusts the stored
            ' amounts. Any other setting leaves the difference uncorrected.
            If oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 1 Then
                If DIFERENCIA_REDONDEO_IMPRESORA_FISCAL < 0 Then
                    ' A negative difference is removed as a general discount, for example -0.03.
                    ' The subtotal is then read again, because the printer's rounding of the
                    ' discount can leave a new gap.
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", DIFERENCIA_REDONDEO_IMPRESORA_FISCAL) Then
                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    Else
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                        SUBTOTAL = Module2.Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)
                        DIFERENCIA_REDONDEO_IMPRESORA_FISCAL_AJUSTE = Decimal.Parse(Me.txtImporte_total.Text) - Decimal.Parse(Me.txtImporte_otros_impuestos.Text) - ((Fix(SUBTOTAL * 100)) / 100)
                        ' Only a positive remaining gap is added back as a fixed internal-tax
                        ' perception. A remaining negative gap is left as it is.
                        If DIFERENCIA_REDONDEO_IMPRESORA_FISCAL_AJUSTE > 0 Then
                            If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.Percepcion_Impuesto_Interno_Fijo, "AJUSTE POR REDONDEO", 0, DIFERENCIA_REDONDEO_IMPRESORA_FISCAL_AJUSTE, 0) Then
                                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                                Return False
                            End If
                        End If
                    End If
                Else
                    ' A positive difference is added as a fixed internal-tax perception of that
                    ' amount, with base and rate set to 0.
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.Percepcion_Impuesto_Interno_Fijo, "AJUSTE POR REDONDEO", 0, DIFERENCIA_REDONDEO_IMPRESORA_FISCAL, 0) Then
                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If
                End If
                ' The fiscal rounding is the first difference plus any second adjustment. Starting
                ' at -0.03, a remaining gap of 0.01 gives -0.02. In the positive branch the
                ' adjustment stays 0, so the value equals the difference.
                REDONDEO_FISCAL = DIFERENCIA_REDONDEO_IMPRESORA_FISCAL + DIFERENCIA_REDONDEO_IMPRESORA_FISCAL_AJUSTE
            ElseIf oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 2 Then
                ' Nothing is sent to the printer in this mode. A difference of 0.02 lowers
                ' REDONDEO_CONTABLE, SUMA_IMPORTE_TOTAL and IMPORTE_OTROS_CREDITOS by 0.02 each,
                ' and the saving routine stores these values.
                REDONDEO_CONTABLE = REDONDEO_CONTABLE - DIFERENCIA_REDONDEO_IMPRESORA_FISCAL
                SUMA_IMPORTE_TOTAL = SUMA_IMPORTE_TOTAL - DIFERENCIA_REDONDEO_IMPRESORA_FISCAL
                IMPORTE_OTROS_CREDITOS = IMPORTE_OTROS_CREDITOS - DIFERENCIA_REDONDEO_IMPRESORA_FISCAL
            End If
        End If


        ' Impuestos Internos '

        For Each oRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS

            ' Tax rows with a zero amount are not sent. Tax types outside the listed perceptions,
            ' other taxes and forest fee fall through the Select and are not printed either.
            If oRow.IMPORTE = 0 Then Continue For

            Select Case CType(oRow.TIPO_IMPUESTO, TiposImpuestosENUM)
                Case TiposImpuestosENUM.Percepcion_Impuesto_Interno_Fijo,
                    TiposImpuestosENUM.Percepcion_Impuesto_Interno_Porcentual,
                    TiposImpuestosENUM.Percepcion_Impuesto_IVA,
                    TiposImpuestosENUM.Percepcion_Ingresos_Brutos,
                    TiposImpuestosENUM.Percepcion_Municipales,
                    TiposImpuestosENUM.Percepcion_Otros,
                    TiposImpuestosENUM.OtrosTributosIVAValor,
                    TiposImpuestosENUM.Tasa_Forestal

                    ' Only the VAT perception carries its taxable base and rate, and a null
                    ' PORCENTAJE_IVA is sent as 0. Every other listed type is sent with base and
                    ' rate set to 0.
                    If oRow.TIPO_IMPUESTO = TiposImpuestosENUM.Percepcion_Impuesto_IVA Then

                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(CType(oRow.TIPO_IMPUESTO, TiposImpuestosENUM), oRow.DESCRIPCION, oRow.BASE_IMPONIBLE, oRow.IMPORTE, CType(IIf(oRow("PORCENTAJE_IVA") IsNot DBNull.Value, oRow.PORCENTAJE_IVA, 0), Decimal)) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If

                    Else
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(CType(oRow.TIPO_IMPUESTO, TiposImpuestosENUM), oRow.DESCRIPCION, 0, oRow.IMPORTE, 0) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                    End If
            End Select
        Next


        ' The voucher date comes from the printer clock. If the printer cannot be read, FECHA
        ' falls back to the PC's current date, and this date is what the saving routine stores.
        Try
            mDriverIF.oDriverImpresoraFiscal.EnviarObtenerFecha()
            FECHA = mDriverIF.oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
        Catch ex As Exception
            FECHA = Date.Today
        End Try

        ' The license is checked against the printer's date. An expired license cancels the open
        ' document before it can be closed.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
            mDriverIF.oDriverImpresoraFiscal.EnviarCancelarDNFH()
            Return False
        End If
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarCerrarDNFHNotaCredito() Then
            mDriverIF.oDriverImpresoraFiscal.EnviarCancelarDNFH()
            Return False
        Else
            ' For voucher type 9 the printer reports how many sheets were used. For any other type
            ' HOJAS is 1, so the saved last number equals the first.
            If PARAMETRO_TIPO_COMPROBANTE = 9 Then
                HOJAS = mDriverIF.oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cantidad_paginas()
            Else
                HOJAS = 1
            End If
            ' A successful close is still rejected when the printer flags the last voucher as
            ' cancelled. In that case NUMERO_CAEI and the text slots are left untouched.
            If mDriverIF.oDriverImpresoraFiscal.EnviarUltimoComprobanteFueCancelado() Then
                oMessageBox.MostrarError("El impresor fiscal reporta ultimo comprobante cancelado.", "MOVIMIENTOS > VENTAS > FACTURAS A > IF_Imprimir_por_controlador_fiscal_nota_credito.", "", Nothing)
                Return False
            Else
                ' The CAEI number is reset so the saving routine stores an empty code. The expiry
                ' date is reset as well, although the save passes Date.MinValue instead.
                NUMERO_CAEI = ""
                FECHA_VENCE_CAEI = Nothing
                Try
                    ' The text slots are cleared again after a successful close. Errors are
                    ' ignored because the document is already closed and the method returns True
                    ' regardless.
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
                    mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
                Catch ex As Exception

                End Try
                Return True
            End If
        End If

    End Function

#End Region

#Region "FACTURACION REGULAR"

    ''' <summary>
    ''' Saves the voucher and its related datasets in a single transaction using the values left by
    ''' the print step. It returns True once the commit and the voucher update finish, and any
    ''' exception propagates to the caller.
    ''' </summary>
    Private Function GRABAR_FACTURA_CONTROLADOR_FISCAL() As Boolean

        Dim iCLIENTE As Integer

        ' An unregistered customer is stored with Integer.MinValue as the customer number.
        If Me.opCliente_registrado.Checked = True Then
            iCLIENTE = Int32.Parse(Me.txtNumero_cliente.Text)
        Else
            iCLIENTE = Integer.MinValue
        End If

        Dim iPROVINCIA As Short = CType(Me.txtCodigo_provincia.SelectedValue, Short)

        ' For document type 99 the number is blanked both on screen and in the saved record.
        If CType(Me.txtTipo_documento.SelectedValue, Short) = 99 Then
            Me.txtNumero_documento.Text = ""
        End If

        Dim CONDICION_COMPROBANTE As mTiposGeneral.TiposCondicionVentaENUM

        ' Any amount not covered by cash forces current-account terms, whatever condition was
        ' selected. A total of 500 with 200 in cash gives Cuenta_Corriente, while 500 fully in
        ' cash keeps the selected condition.
        If Decimal.Parse(Me.txtImporte_total.Text) - Me.SUMA_IMPORTE_CONTADO <> 0 Then
            CONDICION_COMPROBANTE = TiposCondicionVentaENUM.Cuenta_Corriente
        Else
            CONDICION_COMPROBANTE = CType(Me.txtTipo_condicion_venta.SelectedValue, Byte)
        End If

        Using oConexion_SQLServer As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConexion_SQLServer.Open()
            ' The insert and the point-of-sale update share this transaction. An exception before
            ' Commit leaves both uncommitted, and the Using block disposes the connection.
            Dim oTransaccion As SqlClient.SqlTransaction = oConexion_SQLServer.BeginTransaction

            ' The last number is NUMERO2 + HOJAS - 1, so first number 250 with 3 sheets gives 252.
            ' The stored discount percentage is the typed value minus PORCENTAJE_RECARGO_CTACTE.
            ' Sums are rounded to two decimals, but the cash amount and both rounding fields are
            ' stored as they are.
            REGISTRO_VENTAS_FACTURAS_GRABADO = oVENTAS_FACTURAS.INSERT(oTransaccion,
                                  mTiposGeneral.TiposRegimenFacturacionENUM.FE,
                                  Me.PARAMETRO_TIPO_FORMA_EMISION,
                                  Me.FECHA,
                                  CType(Me.PARAMETRO_TIPO_COMPROBANTE, Short),
                                  oTIPOS_COMPROBANTE.SELECT_LETRA(CType(Me.PARAMETRO_TIPO_COMPROBANTE, Short)),
                                  Me.NUMERO1,
                                  Me.NUMERO2,
                                  Me.NUMERO2 + (HOJAS - 1),
                                  iCLIENTE,
                                  CType(Me.txtTipo_condicion_iva.SelectedValue, Byte),      ' Codigo Condicion Clientes IVA '
                                  CType(Me.txtTipo_documento.SelectedValue, Short),         ' Codigo Tipo Documento '
                                  Me.txtNumero_documento.Text,
                                  Me.txtNombre.Text,
                                  Me.txtCalle.Text,
                                  Me.txtNumero_casa.Text,
                                  Me.txtPiso.Text,
                                  Me.txtDpto.Text,
                                  Me.txtLocalidad.Text,
                                  Me.txtCP.Text,
                                  iPROVINCIA,
                                  "", ' pais '
                                  CONDICION_COMPROBANTE,
                                  mTiposGeneral.TiposConceptoFacturaVentaENUM.Productos_Destinados_Venta,   ' Concepto de la factura. '
                                  Date.MinValue, ' FECHA_DESDE_SERVICIO'
                                  Date.MinValue, ' FECHA_HASTA_SERVICIO'
                                  Date.MinValue, ' FECHA_VENCIMIENTO_SERVICIO'
                                  Decimal.Parse(Me.txtPorcentaje_descuento.Text) - Me.PORCENTAJE_RECARGO_CTACTE,
                                  Module2.Redondeo(Me.SUMA_IMPORTE_DESCUENTO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_GRAVADO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_EXENTO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_NO_GRAVADO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IVA, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IMPUESTO_ICLYGN, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IMPUESTO_TH, 2),
                                  0,
                                  Module2.Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IVA, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IIBB, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_TASA_FORESTAL, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_OTROS_TRIBUTOS, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_TOTAL, 2),
                                  Me.SUMA_IMPORTE_CONTADO,
                                  Me.REDONDEO_CONTABLE,
                                  Me.REDONDEO_FISCAL,
                                  Me.txtDescripcion.Text,
                                  Me.PARAMETRO_NUMERO_VENDEDOR,
                                  Me.PARAMETRO_TIPO_CONTROL_ENTREGA,
                                  Me.PARAMETRO_NUMERO_ALMACEN,
                                  Me.NUMERO_CAEI,
                                  Date.MinValue,
                                  Me.IMPORTE_PAGADO,
                                  Me.IMPORTE_OTROS_CREDITOS,
                                  Me.PARAMETRO_NUMERO_CAJA,
                                  oTABLA_CAJAS.SELECT_NUMERO_CIERRE(Me.PARAMETRO_NUMERO_CAJA),
                                  Me.PARAMETRO_NUMERO_LOCAL_NC,
                                  Me.PARAMETRO_REGISTRO_FACTURA_NC,
                                  Me.PARAMETRO_REGISTRO_PRESUPUESTO,
                                  1,
                                  Me.HOJAS,
                                  Integer.MinValue,
                                  PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                  PARAMETRO_NUMERO_ESTABLECIMIENTO,
                                  CType(Byte.Parse(Me.txtTipo_moneda.Text), TiposMonedaENUM),
                                  Decimal.Parse(Me.txtCotizacion_moneda.Text),
                                  mTiposGeneral.TiposCobranzaFacturaCreditoENUM.PENDIENTE,
                                  False,
                                  Me.dsVENTAS_FACTURAS,
                                  Nothing,
                                  Me.dsASIENTOS_TESORERIA,
                                  Me.RetencionIVA,
                                  Nothing,
                                  Application.ProductVersion)

            ' The point of sale's last record is updated with the id returned by INSERT, inside
            ' the same transaction, so both commit together.
            oTABLA_PUNTOS_VENTA.UPDATE_ULTIMO_REGISTRO(oTransaccion, Me.NUMERO1, Me.REGISTRO_VENTAS_FACTURAS_GRABADO)
            oTransaccion.Commit()
        End Using

        ' The purchase vouchers are updated only after the commit and outside the transaction, and
        ' only when any vouchers were used.
        If Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
            Me.ActualizarImporteUsadoValesCompra()
        End If

        Return True

    End Function

#End Region

End Class
