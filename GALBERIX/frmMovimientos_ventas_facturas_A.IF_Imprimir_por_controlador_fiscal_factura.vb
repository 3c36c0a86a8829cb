' Prints the current A-type sale invoice on the fiscal printer through
' mDriverIF.oDriverImpresoraFiscal, using the form's dataset and text boxes as input. The steps
' run in a fixed order: clear any pending work, check the point of sale, fill the header slots,
' send customer data and open the receipt, then send item lines, discount, subtotal check, taxes
' and payments, and finally close it. Any failure after the receipt is open calls CancelarTodo and
' returns False. Results such as NUMERO1, NUMERO2, NUMERO_CAEI, HOJAS, FECHA and the rounding
' totals are stored in shared fields rather than returned.
Imports Fenix_Datos_GT
Imports EvriRex
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTablaComprobantes
Imports Fenix_Datos_GT.mTablaPOS_ALERTAS
Imports ZenlaNix.mTablaCONFIGURACION_LOCAL_EMPRESA
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Seguridad_SQLServer_GT.mSeguridadTablas
Imports Fenix_Datos_GT.mTablaCUITS

Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form


#Region "IMPRIME FACTURA A CONTROLADOR FISCAL"

    Private Function IF_Imprimir_por_controlador_fiscal_factura() As Boolean
        Dim Domicilio1_IF As String
        Dim Domicilio2_IF As String
        Dim Domicilio3_IF As String
        Dim importe_icl As Decimal = 0
        Dim importe_idc As Decimal = 0
        Dim hasta, desde As String
        '-----------------------------
        'Rev . Fornatear numeros de comprobantes remito
        Dim nr As Int16
        Dim nc, nc2 As Integer
        '--------------------------------------------------
        Dim tipo_comprobante_adicional As String
        'Compruebo que no haya nada pendiente
        Try
            ' Runs before any check, so the later EnviarAbrirComprobanteFiscal starts with no
            ' receipt already open on the printer.
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
        Catch ex As Exception
            'No pasa nada pude no tener comprobante abierto
        End Try
        'Compruebo que el punto de venta sea el mismo
        Try
            ' NUMERO1 is a shared field, not a local. After the check below it holds the printer's
            ' point of sale, which is paired with NUMERO2 to form the receipt number.
            NUMERO1 = mDriverIF.oDriverImpresoraFiscal.NumeroPuntoDeVenta
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando", "NumeroPuntoDeVenta", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return (False)
        End Try
        If NUMERO1 <> PARAMETRO_PUNTO_VENTA Then
            oMessageBox.MostrarError("El punto de venta del comprobante no coincide con el punto de venta del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.", Nothing)
            Return (False)
        End If
        'Borro los datos fijos
        Try
            ' Clears the four fixed-text slots, 11 to 14, that this method fills below. Text left
            ' in them from an earlier receipt is removed first.
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")
            Return (False)
        End Try
        'Pongo cabecera del comprobante
        If txtDescripcion.Text.Length <> 0 Then
            Try
                ' Slot 11 is only sent when the description box has text. An empty description
                ' leaves the slot cleared.
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, txtDescripcion.Text)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return (False)
            End Try
        End If
        'Pongo el vendedor 
        Try
            ' The seller shown comes from PARAMETRO_NUMERO_VENDEDOR, not from any field of the
            ' invoice rows.
            mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, ("VENDEDOR: " & oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR)))
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return (False)
        End Try
        'Pongo debajo de viajante totales de percepcionkes ICL al igual que en el ticket
        For Each row As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            ' Each per-unit fixed tax is multiplied by the item quantity. Example: quantities 3
            ' and 1 with IMPUESTO_ICLYGN 1.50 and 0.75 give ICL 4.50 + 0.75 = 5.25.
            importe_icl = importe_icl + (row.CANTIDAD * row.IMPUESTO_ICLYGN)
            importe_idc = importe_idc + (row.CANTIDAD * row.IMPUESTO_TH)
        Next
        ' The ICL/IDC line is only sent when the two sums together are nonzero, so invoices
        ' without these taxes leave slot 14 empty.
        If (importe_icl + importe_idc) <> 0 Then
            Try
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(14, ("ICL: " & Format(importe_icl, "0.00") & " " & "IDC: " & Format(importe_idc, "0.00")))
            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return (False)
            End Try
        End If
        ' When the customer's IVA condition is 2, a legal notice is sent to the same slots that
        ' were filled above for the description, seller and ICL/IDC totals. These calls run after
        ' those sends.
        If CByte(txtTipo_condicion_iva.SelectedValue) = 2 Then
            ' Non-electronic credit invoices get the notice in two long lines, slots 11 and 12.
            ' FACTURA_CREDITO_A_ELECTRONICA gets it in four shorter lines across slots 11 to 14.
            If PARAMETRO_TIPO_COMPROBANTE <> TiposComprobanteENUM.FACTURA_CREDITO_A_ELECTRONICA Then
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, "El crédito fiscal discriminado en el presente comprobante, sólo podrá ser computado a efectos del Régimen de ")
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "Sostenimiento e Inclusión Fiscal para Pequeños Contribuyentes de la Ley Nº 27.618")
            Else
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, "El crédito fiscal discriminado en el presente comprobante,")
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "sólo podrá ser computado a efectos del Régimen de ")
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(13, "Sostenimiento e Inclusión Fiscal para Pequeños ")
                mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(14, "Contribuyentes de la Ley Nº 27.618")
            End If
        End If
        'Solicito datos del comprobante
        Domicilio1_IF = Strings.Left(Direccion1_IF(txtCalle.Text, txtNumero_casa.Text), 40)
        ' Each of the three address lines built from the form is cut to 40 characters, the same
        ' limit applied to the customer name below.
        Domicilio2_IF = Strings.Left(Direccion2_IF(txtPiso.Text, txtDpto.Text), 40)
        Domicilio3_IF = Strings.Left(Direccion3_IF(txtLocalidad.Text, txtCodigo_provincia.Text), 40)
        Try
            ' A failure here returns False without CancelarTodo. The receipt has not been opened
            ' yet at this point.
            mDriverIF.oDriverImpresoraFiscal.DatosComprobante(Strings.Left(txtNombre.Text, 40), CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, 1, Domicilio1_IF, Domicilio2_IF, Domicilio3_IF, PARAMETRO_TIPO_COMPROBANTE)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return (False)
        End Try
        'Verifico que comprobantes estan presentee en la facttura para pasarlos como lineas adicionales al comprobante 
        '---------------------------------------------------------------------------------------------------
        'REMITOS
        hasta = ""
        desde = ""
        ' The delivery-note range runs from the first row to the last row of
        ' VENTAS_FACTURAS_REMITOS, in table order. Each number is looked up on the central server
        ' and formatted. Example: point 3 and number 1234 give "00003-00001234".
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Count > 0 Then
            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS(0), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow)
                ' nr is Int16 and holds the point-of-sale part. nc and nc2 hold the document
                ' numbers of the first and last rows.
                nr = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                nc = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                desde = Format(nr, "00000") & "-" & Format(nc, "00000000")
            End With
            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Count - 1), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow)
                nr = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                nc2 = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                hasta = Format(nr, "00000") & "-" & Format(nc2, "00000000")
            End With
        End If
        ' With a single delivery note, first and last are equal, so only "desde" is sent. With
        ' none, both are still empty here.
        If (hasta = desde) Then hasta = ""
        ' When there are no delivery notes, a placeholder range start is sent instead of an empty
        ' string.
        If desde = "" Then desde = "0000-00000000"
        '--------------------------------------------------------------------------------------------------------------------------
        'COMPROBANTES ASOCIADOS
        tipo_comprobante_adicional = ""
        ' Only the first associated document is printed, as letter, point of sale and number.
        ' Example: letter A, point 2 and number 57 give "A 00002 - 00000057". Any further rows are
        ' ignored.
        If (dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count) > 0 Then
            Dim rowNC As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS(0)
            tipo_comprobante_adicional = (oTIPOS_COMPROBANTE.SELECT_LETRA(rowNC.TIPO) & " " & Format(rowNC.NUMERO1, "00000") & " - " & Format(rowNC.NUMERO2, "00000000"))
        End If
        '--------------------------------------------------------------------------------------------------------------------------
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarAbrirComprobanteFiscal(desde, hasta, tipo_comprobante_adicional) Then Return (False)
        'Leo el numero de comprobante
        NUMERO2 = mDriverIF.oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteA
        'Obtengo los renglones que impirmo
        For I As Integer = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count - 1
            ' Items go to the printer in dataset order. A False result from any line send cancels
            ' the whole receipt.
            With dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(I)
                If I > 0 Then
                    ' From the second item on, drivers that need it get a transport close/open
                    ' pair between lines. Errors from that pair are swallowed and the item is
                    ' still sent.
                    If mDriverIF.oDriverImpresoraFiscal.RequiereTransporte Then
                        Try
                            mDriverIF.oDriverImpresoraFiscal.EnviarTransporteCerrar()
                            mDriverIF.oDriverImpresoraFiscal.EnviarTransporteAbrir()
                        Catch ex As Exception
                            'En caso que ocurra que es sobra del contador de renglones
                        End Try
                    End If
                End If
                'De acuerdo a la configuracont de codigos se imprime el cdodigo que el sistema especifica
                Select Case oTABLA_ITEMS_VENTA.SELECT_TIPO_IMPRESION_ITEM(.CODIGO)
                    ' Sends the real quantity with a unit price net of the per-unit discount,
                    ' rounded to DECIMALES_PRECIO. Example: PRECIO 100, IMPORTE_BONIFICACION 30
                    ' and CANTIDAD 3 give 100 - 10 = 90. Fixed taxes are passed per unit.
                    Case TiposImpresionTiqueItemVentaENUM.CODIGO_INTERNO_O_DE_BARRA
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(.DESCRIPCION, .CANTIDAD, Redondeo(.PRECIO - (.IMPORTE_BONIFICACION / .CANTIDAD), DECIMALES_PRECIO), .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, (.IMPUESTO_INTERNO_FIJO + .IMPUESTO_ICLYGN + .IMPUESTO_TH), .CODIGO, oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_COMPLEMENTARIA(.CODIGO), .TIPO_ITEM_STOCK, "") Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                    ' Same price and tax values as the case above. The stock-type text is appended
                    ' to the description, and two extra lines of up to 20 characters each show the
                    ' quantity with its unit and the final unit price from
                    ' mDB.CALCULA_PRECIO_FINAL.
                    Case TiposImpresionTiqueItemVentaENUM.DESCRIPCION_AGREGADA_A_LA_DESCRIPCION_ITEM
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(.DESCRIPCION & "  " & .TIPO_ITEM_STOCK), .CANTIDAD, Redondeo(.PRECIO - (.IMPORTE_BONIFICACION / .CANTIDAD), DECIMALES_PRECIO), .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO + .IMPUESTO_ICLYGN + .IMPUESTO_TH, .CODIGO, oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_COMPLEMENTARIA(.CODIGO), Strings.Left("C.: " & Format(.CANTIDAD, "0.00##") & " " & .UNIDAD_MEDIDA, 20), Strings.Left("P: $ " & Format(mDB.CALCULA_PRECIO_FINAL(.PRECIO_NETO - (.IMPORTE_BONIFICACION / .CANTIDAD), .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO, .IMPUESTO_ICLYGN, .IMPUESTO_TH), "0.00##"), 20)) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                    ' Sends the item as quantity 1 at IMPORTE_TOTAL, so the per-unit fixed taxes
                    ' are multiplied by CANTIDAD here. Example: 4 units with 0.50 of fixed tax
                    ' give 2.00. The real quantity appears only in the extra text line.
                    Case TiposImpresionTiqueItemVentaENUM.SIN_IMPRIMIR
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(Trim(.DESCRIPCION & "  " & .TIPO_ITEM_STOCK), 1, .IMPORTE_TOTAL, .TIPO_PORCENTAJE_IVA, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, (.IMPUESTO_INTERNO_FIJO + .IMPUESTO_ICLYGN + .IMPUESTO_TH) * .CANTIDAD, .CODIGO, oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION_COMPLEMENTARIA(.CODIGO), Strings.Left("C.: " & Format(.CANTIDAD, "0.00##") & " " & .UNIDAD_MEDIDA, 20), Strings.Left("P: $ " & Format(mDB.CALCULA_PRECIO_FINAL(.PRECIO_NETO - (.IMPORTE_BONIFICACION / .CANTIDAD), .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO, .IMPUESTO_ICLYGN, .IMPUESTO_TH), "0.00##"), 20)) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                End Select
            End With
        Next
        'Cargo el descuento generalcon el ultimo porcentage de descuento, los descuentos interamente con recargos son solo dispreciados 
        Dim Descuento_General As Decimal = Decimal.Parse(txtImporte_descuento.Text)
        ' The sign of the form's discount decides the label. A positive 15 is sent as DESCUENTO
        ' -15, and a negative 15 is sent as RECARGO +15. The driver therefore receives discounts
        ' as negative amounts.
        If Descuento_General <> Decimal.Zero Then
            If Descuento_General > Decimal.Zero Then
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", (-1) * Descuento_General) Then
                    mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                    Return (False)
                End If
            Else
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("RECARGO", (-1) * Descuento_General) Then
                    mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                    Return (False)
                End If
            End If
        End If
        '---------------------------------------------------------------------------------------
        'Subtotalizo para verificar que coincida el total que calculamos con el que calcula la impresora
        If Not mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() Then
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
            Return (False)
        End If
        ' The printer subtotal is rounded to 2 decimals, and Fix(x * 100) / 100 drops anything
        ' past cents. The comparison value is the form total minus other taxes, because those
        ' taxes are added later as perceptions. Example: 1210.00 - 10.00 = 1200.00 against 1199.99
        ' gives a difference of 0.01.
        Dim Subtotal_leido_impresora As Decimal = Module2.Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura, 2)
        Dim Diferencia_impresora_sistema As Decimal
        'La diferencia debe ser el total de impuestos adicionales (percepciones, otros impuestos) menos la parte del recalculo del subtotal
        Diferencia_impresora_sistema = _
                  (Decimal.Parse(txtImporte_total.Text) - Decimal.Parse(txtImporte_otros_impuestos.Text)) - Fix(Subtotal_leido_impresora * 100) / 100
        ' The gap is taken as a percentage of the printer subtotal. Over 0.09% aborts. Example: on
        ' 1200.00 the limit is 1.08. The receipt is voided on this path.
        If Math.Abs(Diferencia_impresora_sistema / Subtotal_leido_impresora * 100) > 0.09 Then
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
            oMessageBox.MostrarError("El subtotal informado por la impresora difiere significativamente con el software.", "MOVIMIENTOS > VENTAS FACTURAS B > IF_Imprimir_por_controlador_fiacal_factura", "Se recomienda informar al soporte técnico.", Nothing)
            Return (False)
        Else
            ' A difference within tolerance is either absorbed on the printer (setting 1) or in
            ' the software's totals (setting 2). Any other setting leaves it untouched.
            If Diferencia_impresora_sistema <> 0 Then
                ' Setting 1 keeps the software total and makes the printer match it, recording the
                ' applied amount in REDONDEO_FISCAL.
                If oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 1 Then
                    ' Stays 0 unless the negative branch needs a second correction, so the sum at
                    ' the end is valid on both branches.
                    Dim diferencia_total_ingresada_segun_importe_sin_ajustar As Decimal = 0
                    ' A negative difference means the printer is higher. It is lowered with a
                    ' general discount, following the same negative-amount convention used for
                    ' DESCUENTO above.
                    If Diferencia_impresora_sistema < 0 Then
                        'Puede ser que la impresora fiscal recalculo con mas precision que la app
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", Diferencia_impresora_sistema) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                        ' The printer is subtotaled again to see what remains after the discount.
                        ' A remaining positive gap is added back as an OTROS perception. Example:
                        ' a difference of -0.02 that leaves the printer at 1199.99 adds 0.01, so
                        ' REDONDEO_FISCAL ends at -0.01.
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                        Subtotal_leido_impresora = Module2.Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura, 2)
                        diferencia_total_ingresada_segun_importe_sin_ajustar = (Decimal.Parse(txtImporte_total.Text) - Decimal.Parse(txtImporte_otros_impuestos.Text)) - Fix(Subtotal_leido_impresora * 100) / 100
                        If diferencia_total_ingresada_segun_importe_sin_ajustar > 0 Then
                            If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.OTROS, "AJUSTE POR REDONDEO", 0, diferencia_total_ingresada_segun_importe_sin_ajustar, 0) Then
                                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                                Return (False)
                            End If
                        End If
                    Else
                        'Puede ser que la app  tenga precision mayor en calculo que la impresora fiscal
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.OTROS, "AJUSTE POR REDONDEO", 0, Diferencia_impresora_sistema, 0) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                    End If
                    ' Holds the net amount adjusted on the printer, in the same units as
                    ' Diferencia_impresora_sistema.
                    REDONDEO_FISCAL = Diferencia_impresora_sistema + diferencia_total_ingresada_segun_importe_sin_ajustar
                ElseIf oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 2 Then
                    'Ajustamos el subtotal de la app al calculado por la impresora fiscal
                    REDONDEO_CONTABLE = REDONDEO_CONTABLE - Diferencia_impresora_sistema
                    ' Setting 2 moves the software's shared totals toward the printer's figure.
                    ' Example: a difference of 0.01 lowers REDONDEO_CONTABLE, SUMA_IMPORTE_TOTAL
                    ' and IMPORTE_OTROS_CREDITOS by 0.01 each. Nothing extra is sent to the
                    ' printer.
                    SUMA_IMPORTE_TOTAL = SUMA_IMPORTE_TOTAL - Diferencia_impresora_sistema
                    IMPORTE_OTROS_CREDITOS = IMPORTE_OTROS_CREDITOS - Diferencia_impresora_sistema
                End If
            End If
            'Cargo las percepciones aea, iva 21, grav ingresos brutos, otras peercepciones
            'cambio la informacion por orden de impresion en comprobante rev 
            '-----------------------------------------------------
            'Rev .08-11-2021 Recorro los impuestos y luego cargo los impuestos no iva para que imprima
            'el de iva primero 
            For Each rowIMP As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
                ' Tax rows with a zero amount are skipped. Tax types not listed in the Select
                ' below are not sent here at all.
                If rowIMP.IMPORTE = 0 Then Continue For
                ' Perceptions and OTROS are sent with their base and amount. Only PERCEPCION_IVA
                ' passes a rate, taken from the row or 0 when the column is DBNull. The others
                ' pass 0.0.
                Select Case CType(rowIMP.TIPO_IMPUESTO, TiposImpuestosENUM)
                    Case TiposImpuestosENUM.PERCEPCION_IVA, TiposImpuestosENUM.PERCEPCION_ING_BRUTOS, TiposImpuestosENUM.OTRAS_PERCEPCIONES, TiposImpuestosENUM.OTROS
                        If rowIMP.TIPO_IMPUESTO = TiposImpuestosENUM.PERCEPCION_IVA Then
                            ' The column is read by name before the typed property, because the
                            ' typed accessor cannot return a DBNull value.
                            If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.PERCEPCION_IVA, rowIMP.DESCRIPCION, rowIMP.BASE_IMPONIBLE, rowIMP.IMPORTE, CDec(IIf(rowIMP("PORCENTAJE_IVA") IsNot DBNull.Value, rowIMP.PORCENTAJE_IVA, 0))) Then
                                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                                Return (False)
                            End If
                        Else
                            If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(rowIMP.TIPO_IMPUESTO, rowIMP.DESCRIPCION, rowIMP.BASE_IMPONIBLE, rowIMP.IMPORTE, 0.0) Then
                                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                                Return (False)
                            End If
                        End If
                    ' IVA_NO_DEFINIDO rows are only sent when they carry a CODIGO, and always with
                    ' base 0.
                    Case TiposImpuestosENUM.IVA_NO_DEFINIDO
                        'Solo imprimimos las leyendas 
                        If rowIMP.CODIGO IsNot DBNull.Value Then
                            If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(rowIMP.TIPO_IMPUESTO, rowIMP.DESCRIPCION, 0, rowIMP.IMPORTE, 0.0) Then
                                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                                Return (False)
                            End If
                        End If
                End Select
            Next
            '----------------------------------------------------
            'Imprimo los pagos efectuados 
            If CByte(txtTipo_condicion_venta.SelectedValue) = 1 Then
                ' Condition 1 prints one payment line per treasury imputation with a positive
                ' IMPORTE_DEBE, valued as IMPORTE_DEBE × TIPO_CAMBIO. Example: 100 at rate 1.5
                ' prints 150. Credit-side rows are not printed.
                For Each rowIMP As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
                    If rowIMP.IMPORTE_DEBE > 0 Then
                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirPagoFactura(rowIMP.DETALLE, (rowIMP.IMPORTE_DEBE * rowIMP.TIPO_CAMBIO)) Then
                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Return (False)
                        End If
                    End If
                Next
            Else
                'A esta altura imrprimo una leyenda que se va a cargar en cuenta coorriente 
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirPagoFactura(oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(REGISTRO_CUIT), Decimal.Parse(txtImporte_total.Text)) Then
                    ' Other sale conditions print a single payment line for the full form total,
                    ' labelled with the current-account legend stored for REGISTRO_CUIT.
                    mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                    Return (False)
                End If
            End If
            'CERRAR COMPROBANTE FISCAL
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarCerrarComprobanteFiscal() Then
                ' Nothing after a successful close can add lines to this receipt. The remaining
                ' checks only read results or reject the outcome.
                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                Return (False)
            End If
            'VERIFICO SI SE DEVUELVEN LOS DATOS DEL CAI AL UTILIZAR EL CIERRE FISCAL 
            Try
                ' When the driver does not return a CAI for the close, NUMERO_CAEI becomes an
                ' empty string instead of failing the print.
                NUMERO_CAEI = mDriverIF.oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cai
            Catch ex As Exception
                NUMERO_CAEI = ""
            End Try
            ' The CAI due date is always reset to Date.MinValue, because this path never reads one
            ' from the printer.
            FECHA_VENCE_CAEI = Date.MinValue
            ' Only FACTURA_FISCAL_CHEQUES reads the page count reported by the printer. Every
            ' other receipt type counts as one sheet.
            If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_FISCAL_CHEQUES Then
                HOJAS = CByte(mDriverIF.oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cantidad_paginas)
            Else
                HOJAS = 1
            End If
            'Verifico si se reporta cancelacion del documento por papel 
            'VERIFICO SI SE RETORNA CANCELADO EL COMPROBANTE
            If mDriverIF.oDriverImpresoraFiscal.EnviarUltimoComprobanteFueCancelado() Then
                oMessageBox.MostrarError("El impresor fiscal reporta ultimo comprobante cancelado.", "MOVIMIENTOS > VENTAS > FACTURAS > IF_Imprimir_por_controlador_fiscal_factura", "Puede reintentar la emisión, si el problema persiste comuníquese con el soporte técnico.", Nothing)
                Return (False)
            End If
            'Controlo la fecha de vencimiento de la licencia
            Try
                ' The license is checked against the printer's clock. If reading it throws, the PC
                ' date is used instead, and the value is stored in the shared FECHA field.
                mDriverIF.oDriverImpresoraFiscal.EnviarObtenerFecha()
                FECHA = mDriverIF.oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
            Catch ex As Exception
                FECHA = Date.Today
            End Try
            ' This check runs after the receipt has already been closed, so CancelarTodo here acts
            ' on whatever the printer still has pending.
            If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                Return (False)
            End If
            'Borro los datos fijos
            Try
                ' Slots 11 to 14 are cleared again so the header text does not stay for the next
                ' document. Errors are ignored because the receipt is already complete.
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
            Catch ex As Exception
                'No interesa si no se ejecuto 
            End Try
            ' True is only reached through the within-tolerance branch. Every failure above has
            ' already returned False.
            Return (True)  'Imprimio
        End If
    End Function

#End Region

End Class
