Partial Public Class frmMovimientos_ventas_facturas_C

    ''' <summary>
    ''' La nota de credito C por controlador fiscal, como la factura (IF_Imprimir_por_controlador_fiscal_factura)
    ''' pero abierta y cerrada como documento no fiscal homologado, sin imprimir los pagos.
    ''' </summary>
    Private Function IF_Imprimir_por_controlador_fiscal_nota_credito() As Boolean


        'Obtengo el numero  1 y 2 del comprobante a emitir
        Try
            NUMERO1 = oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando", "NumeroPuntoDeVenta", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return False
        End Try

        'controlo que el comprobante seleccionado por el parametro del sistema sea el mismo que tiene cargado el controlador
        If NUMERO1 <> PARAMETRO_PUNTO_VENTA Then
            oMessageBox.MostrarError("El punto de venta del comprobante no coincide con el punto de venta del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.", Nothing)

            Return False
        End If

        Try
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)


        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        If txtDescripcion.Text.Length <> 0 Then

            Try
                oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, txtDescripcion.Text)

            Catch ex As Exception
                oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
                Return False
            End Try

        End If

        Try
            oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VEDEDOR: " & oTABLA_VENDEDORES.SELECT_NOMBRE(PARAMETRO_NUMERO_VENDEDOR))

        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        ' Each address line is cut to 40 characters. Only the first line gets a placeholder when
        ' empty.
        Dim DIRECCION_IF1 As String = Strings.Left(Direccion1_IF(txtCalle.Text, txtNumero_casa.Text), 40)

        Dim DIRECCION_IF2 As String = Strings.Left(Direccion2_IF(txtPiso.Text, txtDpto.Text), 40)

        Dim DIRECCION_IF3 As String = Strings.Left(Direccion3_IF(txtLocalidad.Text, txtCodigo_provincia.Text), 40)

        If DIRECCION_IF1 = "" Then
            DIRECCION_IF1 = "Sin direccion."
        End If

        Try
            oDriverImpresoraFiscal.DatosComprobante(Strings.Left(txtNombre.Text, 40), CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, CShort(txtTipo_condicion_iva.SelectedValue), DIRECCION_IF1, DIRECCION_IF2, DIRECCION_IF3, PARAMETRO_TIPO_COMPROBANTE)

        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        Dim REMITO_DESDE As String = ""
        Dim REMITO_HASTA As String = ""
        Dim NUMERO2_REMITO As Integer

        ' The first row gives the start of the range and the last row its end, so the range
        ' depends on row order.
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Count > 0 Then
            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows(0), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow)
                Dim NUMERO1_REMITO_DESDE As Short
                NUMERO1_REMITO_DESDE = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                NUMERO2_REMITO = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                REMITO_DESDE = Format(NUMERO1_REMITO_DESDE, "00000") & "-" & Format(NUMERO2_REMITO, "00000000")
            End With

            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Rows.Count - 1), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOSRow)
                Dim NUMERO1_REMITO_HASTA As Short
                NUMERO1_REMITO_HASTA = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO1(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                NUMERO2_REMITO = oSERVIDOR_CENTRAL_VENTAS_REMITOS.SELECT_NUMERO2(.NUMERO_LOCAL_REMITO, .REGISTRO_REMITO)
                REMITO_HASTA = Format(NUMERO1_REMITO_HASTA, "00000") & "-" & Format(NUMERO2_REMITO, "00000000")

            End With

        End If

        ' With one delivery note, or none, both ends are equal, so the end becomes
        ' "0000-00000000". With none, the start stays "".
        If REMITO_HASTA = REMITO_DESDE Then
            REMITO_HASTA = "0000-00000000"
        End If

        Dim NUMERO_COMPROBANTE_ASOCIADO As String = ""


        ' Only the first related document is sent, as letter, 5-digit point of sale and 8-digit
        ' number, e.g. "A 00003 - 00001234".
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then

            With CType(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows(0), DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow)
                NUMERO_COMPROBANTE_ASOCIADO = oTIPOS_COMPROBANTE.SELECT_LETRA(.TIPO) & " " & Format(.NUMERO1, "00000") & " - " & Format(.NUMERO2, "00000000")
            End With

        End If

        If oDriverImpresoraFiscal.EnviarAbrirDNFHNotaCredito(NUMERO_COMPROBANTE_ASOCIADO) = False Then
            Return False
        End If


        ' Read right after opening, so it refers to the document being printed.
        NUMERO2 = oDriverImpresoraFiscal.EnviarUltimoNumeroNotaCreditoBC()

        For i As Integer = 0 To dsMovimientos_ventas_facturas.ITEMS.Rows.Count - 1

            Dim ITEM As DataSetMovimientos_ventas_facturas_C.ITEMSRow
            ITEM = dsMovimientos_ventas_facturas.ITEMS.Rows(i)

            ' When the driver requires transport, each item after the first closes the current
            ' transport and opens a new one.
            If i > 0 Then
                If oDriverImpresoraFiscal.RequiereTransporte = True Then



                    If i > 0 Then

                        oDriverImpresoraFiscal.EnviarTransporteCerrar()
                        oDriverImpresoraFiscal.EnviarTransporteAbrir()

                    End If


                End If
            End If

            ' Quantity and price come from text and are parsed here. A non-numeric value throws an
            ' exception that is not caught in this method.
            oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(ITEM.DESCRIPCION, Decimal.Parse(ITEM.CANTIDAD), Decimal.Parse(ITEM.PRECIO), TiposPorcentajeIvaENUM.p_0000, 0, 0, 0, ITEM.CODIGO, ITEM.TIPO_ITEM_STOCK, "", "")

            If oDriverImpresoraFiscal.comando_ok = False Then
                oDriverImpresoraFiscal.CancelarTodo()
                Return False
            End If

        Next


        ' A positive amount is a discount, sent negated (50 becomes -50). A negative amount is a
        ' surcharge, sent positive (-20 becomes 20).
        Dim IMPORTE_DESCUENTO As Decimal
        If Not Decimal.TryParse(txtImporte_descuento.Text, IMPORTE_DESCUENTO) Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If

        If IMPORTE_DESCUENTO <> 0 Then
            If IMPORTE_DESCUENTO > 0 Then
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", -1 * (IMPORTE_DESCUENTO)) = False Then
                    oDriverImpresoraFiscal.CancelarTodo()
                    Return False
                End If
            Else
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("RECARGO", -1 * IMPORTE_DESCUENTO) = False Then
                    oDriverImpresoraFiscal.CancelarTodo()
                    Return False
                End If
            End If
        End If

        If oDriverImpresoraFiscal.EnviarSubtotalFactura = False Then
            oDriverImpresoraFiscal.CancelarTodo()

            Return False
        End If

        Dim BASE_TOTAL_FACTURA As Decimal
        ' The printer's subtotal is the base used for the rounding correction against the screen
        ' total.
        BASE_TOTAL_FACTURA = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura, 2)

        'redondeos impositivos
        Dim DIFERENCIA As Decimal
        ' Screen total minus the printer subtotal cut to cents. Screen 100.00 and printer 100.04
        ' gives -0.04. Printer 99.98 gives 0.02.
        DIFERENCIA = Decimal.Parse(txtImporte_total.Text) - (Fix(BASE_TOTAL_FACTURA * 100) / 100)

        Dim DIFERENCIA_REDONDEO2 As Decimal = 0
        If DIFERENCIA <> 0 Then
            ' A printer total that is too high is lowered with a discount line. A second subtotal
            ' then checks the result. Any amount still missing is added as a perception, and an
            ' excess left over is not corrected again.
            If DIFERENCIA < 0 Then
                oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", DIFERENCIA)

                If oDriverImpresoraFiscal.comando_ok = False Then
                    oDriverImpresoraFiscal.CancelarTodo()
                    Return False
                End If

                If oDriverImpresoraFiscal.EnviarSubtotalFactura = False Then
                    oDriverImpresoraFiscal.CancelarTodo()

                    Return False
                End If

                BASE_TOTAL_FACTURA = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura, 2)
                DIFERENCIA_REDONDEO2 = Decimal.Parse(txtImporte_total.Text) - (Fix(BASE_TOTAL_FACTURA * 100) / 100)

                If DIFERENCIA_REDONDEO2 > 0 Then

                    If oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.OTRAS_PERCEPCIONES, "AJUSTE POR REDONDEO", 0, DIFERENCIA_REDONDEO2, 0) = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If
                End If

            Else
                ' A printer total that is too low is raised by the difference as a perception.
                If oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.OTRAS_PERCEPCIONES, "AJUSTE POR REDONDEO", 0, DIFERENCIA, 0) = False Then
                    oDriverImpresoraFiscal.CancelarTodo()
                    Return False
                End If
            End If
        End If

        ' Sum of both rounding differences computed above.
        REDONDEO_FISCAL = DIFERENCIA + DIFERENCIA_REDONDEO2



        ' The printer's date is the one the licence is checked against. Today's date is used only
        ' if reading it fails.
        Try
            'obtengo la fecha utilizada en el comprobante
            oDriverImpresoraFiscal.EnviarObtenerFecha()
            FECHA = oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
        Catch
            FECHA = Today
        End Try

        ' Cancelling here, before closing, keeps an expired licence from producing a closed fiscal
        ' document.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
            oDriverImpresoraFiscal.EnviarCancelarDNFH()
            Return False
        End If

        'cerrar nota de credito (documento no fiscal homologado)
        If oDriverImpresoraFiscal.EnviarCerrarDNFHNotaCredito() = False Then
            oDriverImpresoraFiscal.EnviarCancelarDNFH()
            Return False
        End If

        'obtengo cantidad de hojas impresas segun tipo de comprobante.

        If PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.RECIBO_X Then

            'aprovecho para obtener la cantidad imprimida.
            HOJAS = CByte(oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cantidad_paginas)
        Else
            HOJAS = 1
        End If

        ' A close that reports no error can still leave the document cancelled. Returning here
        ' also skips clearing the fixed lines.
        If oDriverImpresoraFiscal.EnviarUltimoComprobanteFueCancelado Then

            oMessageBox.MostrarError("El impresor fiscal reporta ultimo comprobante cancelado.", "MOVIMIENTOS > VENTAS > FACTURAS C > IF_Imprimir_por_controlador_fiscal_nota_credito", "Puede reintentar la emisión, si el problema persiste comuníquese con el soporte técnico.", Nothing)

            Return False

        End If

        NUMERO_CAEI = ""
        ' CDate(Nothing) gives the default Date value.
        FECHA_VENCE_CAEI = CDate(Nothing)
        Try
            ' Errors while clearing are ignored, because the document is already closed.
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)


        Catch

        End Try

        Return True

    End Function

End Class
