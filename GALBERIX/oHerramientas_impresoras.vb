Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.mTiposGeneral
Imports EvriRex
Imports System.Drawing.Printing
Public Class oHerramientas_impresoras

    Public Shared Sub Prueba()
        Dim cliente_direccion1, cliente_direccion2, cliente_direccion3 As String
        Dim primer_comprobante_N, ultimo_comprobante_N As String

        Try
            ' The driver object is stored in the shared module field, so every later command in
            ' this routine goes through whatever object that field holds.
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal()

        Catch ex As Exception
            ' Creating the object failed, so there is no driver to start or finalize; the routine
            ' just reports the error and returns.
            oMessageBox.MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Imprimir comprobante factura A en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")

            Exit Sub
        End Try

        Try

            ' Comenzar opens the connection and must succeed before any other command is sent; on
            ' failure the routine returns at once.
            mDriverIF.oDriverImpresoraFiscal.Comenzar()

        Catch ex As Exception

            oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "Método Comenzar de driver fiscal en Imprimir comprobante A", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

            Exit Sub
        End Try

        ' From here on, any Exit Sub, including the one after the error label, passes through the
        ' Finally, which finalizes whatever driver object the shared field holds at that moment.
        Try

        Dim FechaHoraServidor_IF As Date

        Try

            ' If asking the printer for its date throws, the value falls back to Today, which
            ' holds the date with a midnight time.
            mDriverIF.oDriverImpresoraFiscal.EnviarObtenerFecha()
            FechaHoraServidor_IF = mDriverIF.oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()

        Catch ex As Exception
            FechaHoraServidor_IF = Today

        End Try

        Try

            ' Any exception from CancelarTodo is swallowed here, so the test continues whatever
            ' the printer's state.
            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

        Catch ex As Exception

        End Try

        Try

            ' The returned value is discarded; only an exception matters, and it stops the run.
            mDriverIF.oDriverImpresoraFiscal.NumeroPuntoDeVenta()

        Catch ex As Exception

            oMessageBox.MostrarExepcion("No se pudo completar el comando", "NumeroPuntoDeVenta", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

            Exit Sub
        End Try

        Try

            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)

        Catch ex As Exception

            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarBorrarDatosFijos en Imprimir documento fiscal.", ex, "")

            Exit Sub
        End Try

        Try

            ' Each fixed-data line is written in its own Try, so the error shown names the failing
            ' step before the routine returns.
            mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(11, "FACTURA DE PRUEBA")

        Catch ex As Exception

            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")

            Exit Sub
        End Try

        Try

            mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: XX")

        Catch ex As Exception

            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")

            Exit Sub
        End Try

        Try

            ' Format(0, "0.00") gives zero with two decimals, using the current culture's decimal
            ' separator.
            mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(13, "ICL: " & Format(0, "0.00"))
            mDriverIF.oDriverImpresoraFiscal.EnviarPonerDatosFijo(14, "IDC: " & Format(0, "0.00"))

        Catch ex As Exception

            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")

            Exit Sub
        End Try

        ' The three address lines come from Direccion1_IF, Direccion2_IF and Direccion3_IF and are
        ' cut to 40 characters by Left; shorter strings pass through unchanged.
        cliente_direccion1 = Left(Direccion1_IF("CALLE DE PRUEBA", "100"), 40)
        cliente_direccion2 = Left(Direccion2_IF("", ""), 40)
        cliente_direccion3 = Left(Direccion3_IF("CIUDAD DE PRUEBA", "1000"), 40)

        Try

            ' The sample customer name is also limited to 40 characters, and the document is sent
            ' as an electronic type A invoice.
            mDriverIF.oDriverImpresoraFiscal.DatosComprobante(Left("CLIENTE DE PRUEBA", 40), TiposDocumentoENUM.CUIT, "20000000001", TiposCondicionIvaAFIPEnum.ResponsableInscripto, cliente_direccion1, cliente_direccion2, cliente_direccion3, TiposComprobanteENUM.FacturaAElectronica)

        Catch ex As Exception

            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")

            Exit Sub
        End Try

        ' Gives "00001-00000001": a five-digit zero-padded prefix, a hyphen, and an eight-digit
        ' zero-padded number.
        primer_comprobante_N = Format(1, "00000") & "-" & Format(1, "00000000")

        ' Gives "00002-00000002" in the same format.
        ultimo_comprobante_N = Format(2, "00000") & "-" & Format(2, "00000000")

        'Comando AbrirComprobanteFiscal Valores propios de la LIBRERIA

        If mDriverIF.oDriverImpresoraFiscal.EnviarAbrirComprobanteFiscal(primer_comprobante_N, ultimo_comprobante_N, "") Then

            ' Runs only when the invoice opened; if opening fails, control skips to the error
            ' label and the Finally ends the session.
            Dim nro_comprobante As Integer

            ' The number read right after opening is the baseline that every loop pass checks
            ' against.
            nro_comprobante = mDriverIF.oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteA()

            ' 0 To 10 is inclusive, so eleven items are printed, described "ITEM 0" through "ITEM
            ' 10".
            For i1 As Integer = 0 To 10

                ' From the second pass on, if the driver reports that it needs a transport, the
                ' transport is closed and reopened before the next command.
                If i1 > 0 Then
                    If mDriverIF.oDriverImpresoraFiscal.RequiereTransporte() Then

                        mDriverIF.oDriverImpresoraFiscal.EnviarTransporteCerrar()
                        mDriverIF.oDriverImpresoraFiscal.EnviarTransporteAbrir()

                    End If
                End If

                Try
                    ' The current number is read again before each item; if comando_ok is false,
                    ' the routine leaves without cancelling the open invoice.
                    Dim nro_comprobante_actual As Integer = mDriverIF.oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteA()

                    If Not mDriverIF.oDriverImpresoraFiscal.comando_ok() Then
                        Exit Sub
                    End If

                    If nro_comprobante_actual <> nro_comprobante Then

                        ' A changed number means the printer is no longer on the same invoice, so
                        ' the user is told, everything is cancelled and the test stops.
                        oMessageBox.MostrarError("Ha ocurrido un error." & vbCrLf & "El número de comprobante en curso reportado por la impresora no es " & Format(nro_comprobante, "00000000") & vbCrLf & vbCrLf & "Haga click en aceptar para continuar.", "MOVIMIENTOS > PUNTO DE VENTA > IF_ImprimirRenglon", "", Nothing)

                        nro_comprobante = nro_comprobante_actual

                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

                        oMessageBox.MostrarInformacion("El comprobante fue cancelado. Ya puede solicitar la impresión nuevamente.", "MOVIMIENTOS > FACTURACION > Imprimir por controlador fiscal.")

                        Exit Sub
                    End If

                Catch ex As Exception

                    ' Any exception while reading the number ends the test after showing the
                    ' error.
                    oMessageBox.MostrarExepcion("No se pudo concluir el comando EnviarUltimoNumeroComprobanteBC.", "MOVIMIENTOS > PUNTO DE VENTA > IF_ImprimirRenglon", ex, Nothing)

                    Exit Sub
                End Try

                ' Every item is sent with the same fixed arguments except its description; a False
                ' return cancels the open invoice and stops.
                If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirRenglonFactura("ITEM " & i1.ToString, 1, Redondeo(10, 4), 1, 21, 0, 0, "1", "DESCRIPCION COMPLEMENTARIA", "", "") Then

                    mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                    Exit Sub

                End If

            Next

            ' X is fixed at 10, so only the positive branch runs and the discount is sent as -10.
            Dim X As Decimal = 10
            If X <> 0 Then
                If X > 0 Then

                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", -1 * X) Then
                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                        Exit Sub
                    End If
                Else

                    ' For a negative X the same call would receive a positive amount, labelled
                    ' "AJUSTE PRECIO".
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE PRECIO", -1 * X) Then

                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                        Exit Sub
                    End If

                End If
            End If


            ' The subtotal command must succeed before its response can be read; on failure the
            ' invoice is cancelled.
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() Then

                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

                Exit Sub
            End If

            Dim subtotal As Decimal = (Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2))
            ' Fix(subtotal * 100) / 100 cuts to two decimals toward zero; for example, a subtotal
            ' of 120.99 gives a difference of 0.01, and 121.05 gives -0.05.
            Dim Diferencia_de_redondeo_importe_aG As Decimal = 121 - (Fix(subtotal * 100) / 100)

            Dim Diferencia_de_redondeo_importe_aH As Decimal = 0

            If Diferencia_de_redondeo_importe_aG <> 0 Then
                'Nueva Diferencia de redondeo contra subtotal nuevo
                If Diferencia_de_redondeo_importe_aG < 0 Then

                    ' A negative difference (the printer total is above 121) is sent as a
                    ' discount. The subtotal is then taken again, because the discount itself may
                    ' leave a new shortfall.
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", Diferencia_de_redondeo_importe_aG) Then

                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

                        Exit Sub
                    End If

                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarSubtotalFactura() Then

                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

                        Exit Sub
                    End If

                    subtotal = Redondeo(mDriverIF.oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)

                    Diferencia_de_redondeo_importe_aH = 121 - (Fix(subtotal * 100) / 100)

                    If Diferencia_de_redondeo_importe_aH > 0 Then

                        If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.AjusteDeRedondeoDeDecimalesParaCadaPrecio, "AJUSTE POR REDONDEO", 0, Diferencia_de_redondeo_importe_aH, 0) Then

                            mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                            Exit Sub
                        End If
                    End If
                Else
                    ' A positive first difference (the printer total is below 121) is added
                    ' directly as a rounding adjustment, with no second subtotal.
                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.AjusteDeRedondeoDeDecimalesParaCadaPrecio, "AJUSTE POR REDONDEO", 0, Diferencia_de_redondeo_importe_aG, 0) Then

                        mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

                        Exit Sub
                    End If
                End If

            End If

            Dim Sumporcentajes_diferencia As Decimal = (Diferencia_de_redondeo_importe_aG + Diferencia_de_redondeo_importe_aH)

            ' The IVA perception is sent with fixed arguments; a False return cancels the invoice.
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarPercepcion(TiposImpuestosENUM.PercepcionIva, "PERCEPCION IVA", 100, 10, 21) Then

                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

                Exit Sub
            End If

            ' Payment is recorded as cash with a fixed amount of 131; the invoice must be closed
            ' after this.
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarImprimirPagoFactura("EFECTIVO", 131) Then

                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                Exit Sub
            End If

            ' If closing fails, CancelarTodo is sent and the test stops.
            If Not mDriverIF.oDriverImpresoraFiscal.EnviarCerrarComprobanteFiscal() Then

                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()
                Exit Sub
            End If


            Dim cantidadpaginas As Byte
            ' The page count is read from the close response; the type is Byte.
            cantidadpaginas = mDriverIF.oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cantidad_paginas()

            ' Even after a successful close, the printer may report that the last document was
            ' cancelled; in that case the user is told to retry and the routine returns.
            If mDriverIF.oDriverImpresoraFiscal.EnviarUltimoComprobanteFueCancelado() Then

                oMessageBox.MostrarError("El impresor fiscal reporta ultimo comprobante cancelado.", "MOVIMIENTOS > VENTAS > FACTURAS > IF_Imprimir_por_controlador_fiscal_factura", "Puede reintentar la emisión, si el problema persiste comuníquese con el soporte técnico.", Nothing)

                Exit Sub
            End If

            Dim CAI As String
            ' Any exception while reading the CAI from the close response is ignored, so a missing
            ' value does not stop the run.
            Try

                CAI = mDriverIF.oDriverImpresoraFiscal.Respuesta_CerrarComprobanteFiscal_cai()

            Catch ex As Exception

            End Try

            Try

                ' The printer date is read again after closing, with the same fallback to Today.
                mDriverIF.oDriverImpresoraFiscal.EnviarObtenerFecha()
                FechaHoraServidor_IF = mDriverIF.oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()

            Catch ex As Exception
                FechaHoraServidor_IF = Today

            End Try

            Dim FechaHoraServidor As Date

            FechaHoraServidor = Nothing


            Try

                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
                mDriverIF.oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)

            Catch ex As Exception

            End Try

            ' The field is set to Nothing right after Finalizar. If creating the new object below
            ' fails, the Finally then finds Nothing and does not finalize the closed driver a
            ' second time.
            mDriverIF.oDriverImpresoraFiscal.Finalizar()
            mDriverIF.oDriverImpresoraFiscal = Nothing

            Try
                ' A fresh driver object is created and started for the non-fiscal document,
                ' following the same start order as at the top.
                mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal()

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Imprimir Constancia de venta en cuenta corriente en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")

                Exit Sub
            End Try

            Try

                mDriverIF.oDriverImpresoraFiscal.Comenzar()

            Catch ex As Exception

                oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "Método Comenzar de driver fiscal en Imprimir Contancia de venta en cuenta correinte en controlador fiscal.", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

                Exit Sub
            End Try

            Try

                ' Unlike the first cancel, a failure here stops the routine.
                mDriverIF.oDriverImpresoraFiscal.CancelarTodo()

            Catch ex As Exception

                oMessageBox.MostrarExepcion("Error al intentar cancelar todo.", "Método CancelarTodo de driver fiscal en Imprimir comprobante de venta en cuenta corriente.", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

                Exit Sub
            End Try

            Try

                mDriverIF.oDriverImpresoraFiscal.EnviarSolicitudDeEstado()

            Catch ex As Exception

                oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "EnviarSolicitudDeEstado en Imprimir comprobante A", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

                Exit Sub
            End Try

            If mDriverIF.oDriverImpresoraFiscal.comando_ok() Then

                'Obtengo nro de punto de venta
                Try

                    ' The point-of-sale number is requested again on the new connection; an
                    ' exception stops the routine.
                    mDriverIF.oDriverImpresoraFiscal.NumeroPuntoDeVenta()

                Catch ex As Exception
                    oMessageBox.MostrarExepcion("No se pudo obtener el número de punto de venta.", "VENTAS > FACTURAS > ImprimirConstanciaVentaCtacteDNF", ex, Nothing)
                    Exit Sub
                End Try

                ' Each text line is sent only if the previous call returned True. The first False
                ' skips every later line, including EnviarCerrarDNF, and falls through to the
                ' error label.
                If mDriverIF.oDriverImpresoraFiscal.EnviarAbrirDNF() Then

                    If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("FECHA COMPROBANTE: ") Then

                        If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("N* DE COMPROBANTE: ") Then

                            If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("CLIENTE: ") Then

                                If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then

                                    If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("Reconozco  adeudar el  importe que surge") Then

                                        If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("del  presente  comprobante,  el que sera") Then

                                            If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("debitado en mi  cta.  que  abonare segun") Then

                                                If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("las condiciones pactadas.") Then

                                                    If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then

                                                        If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("Importe: ") Then

                                                            Dim ImporteLiteral As String = "Son pesos: "

                                                            Dim Linea As String = ""

                                                            ' For each character in line 
                                                            For iPosicion As Integer = 0 To ImporteLiteral.Length - 1

                                                                ' Characters are added one at a time, so a chunk is
                                                                ' sent as soon as it reaches exactly 40.
                                                                Linea = Linea & ImporteLiteral.Substring(iPosicion, 1)

                                                                If Linea.Length = 40 Then
                                                                    ' A failed chunk jumps to the error label, skipping
                                                                    ' the rest of the document and the close.
                                                                    If Not mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(Linea) Then GoTo Error_Imprimir_Constancia
                                                                    Linea = ""
                                                                End If
                                                            Next

                                                            ' Send line 
                                                            If Linea.Length > 0 And Linea.Length < 40 Then
                                                                ' Sends the leftover of 1 to 39 characters; a text
                                                                ' whose length is a multiple of 40 leaves nothing
                                                                ' here.
                                                                If Not mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(Linea) Then GoTo Error_Imprimir_Constancia
                                                            End If


                                                            If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then

                                                                If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then

                                                                    If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then

                                                                        If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal(".") Then

                                                                            ' This signature line and the caption below are both
                                                                            ' padded with spaces to exactly 40 characters, the
                                                                            ' same width used for the chunks.
                                                                            If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("     ------------------------------     ") Then

                                                                                If mDriverIF.oDriverImpresoraFiscal.EnviarTextoNoFiscal("                Aclaracion              ") Then

                                                                                    ' The return value of EnviarCerrarDNF is not
                                                                                    ' checked; the routine continues to the label either
                                                                                    ' way.
                                                                                    mDriverIF.oDriverImpresoraFiscal.EnviarCerrarDNF()

                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If


                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        End If
                    End If
                End If
            End If
        End If

' Reached both by GoTo after a failed chunk and by normal fall-through. The Exit Sub then runs the
' Finally, which finalizes the current driver.
Error_Imprimir_Constancia:

        Exit Sub

        Finally
            Try
                ' Errors from Finalizar are swallowed, so cleanup can never raise out of the
                ' routine.
                If mDriverIF.oDriverImpresoraFiscal IsNot Nothing Then mDriverIF.oDriverImpresoraFiscal.Finalizar()
            Catch ex As Exception
            End Try
        End Try

    End Sub

End Class
