' Drives a fiscal printer through one sale, either a consumer-final ticket (ABRIR_TIQUE,
' IMPRIMIR_RENGLON_TIQUE, CERRAR_TIQUE) or a ticket-invoice (ABRIR_TIQUE_FACTURA,
' IMPRIMIR_RENGLON_TIQUE_FACTURA_B, CERRAR_TIQUE_FACTURA_B). Calls must go in that order. An open
' method creates the shared oDriverImpresoraFiscal, starts it and opens the document. A line
' method then runs once per item. The close method adds discounts, payments and closing, then
' finalizes, disposes and clears the driver. The open methods store the printer's point of sale,
' document number and date in the public shared fields, and every method reports success only
' through its Boolean result.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Holds no instance state: every member is Shared, so the fields below and the driver object
''' belong to whichever sale was opened last, and a new open overwrites them.
''' </summary>
Public Class oPV_Movimientos_punto_venta_impresion_fiscal

    '******************************************************************************************************************
    'Variables públicas
    '******************************************************************************************************************
    Public Shared FECHA As DateTime
    ''' <summary>
    ''' Point-of-sale number read from the printer by the open methods; it must equal
    ''' PUNTO_VENTA_CAJA_TIQUE for the open to succeed, and CERRAR_TIQUE logs it padded to five
    ''' digits, e.g. 3 as 00003.
    ''' </summary>
    Public Shared NUMERO1 As Integer
    ''' <summary>
    ''' Value returned by EnviarUltimoNumeroComprobanteBC right after the document opens;
    ''' CERRAR_TIQUE logs it padded to eight digits, e.g. 145 as 00000145.
    ''' </summary>
    Public Shared NUMERO2 As Integer

    ''' <summary>
    ''' Opens a consumer-final ticket and returns True only when the driver started, the printer's
    ''' point of sale matches both the configuration and the database local number, the seller line
    ''' was set, the ticket opened and the licence is valid for FECHA. Any failing step returns
    ''' False at once, leaving the driver in the field.
    ''' </summary>
    Public Shared Function ABRIR_TIQUE(ByVal numero_vendedor As Integer) As Boolean

        'Creo objeto impresora fiscal
        Try
            ' A driver left from a sale that returned False before its close method is finalized
            ' and disposed here, before the field is overwritten with a new object.
            LiberarDriver()
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Abrir comprobante tique en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Return False
        End Try

        'Enviando comienzo al OCX
        Dim comenzo As Boolean = True
        Try
            Try
                ' Finalizar is tried first with any error ignored, so a failure there never keeps
                ' Comenzar from being attempted; only a Comenzar failure ends the open.
                oDriverImpresoraFiscal.Finalizar()
            Catch exc As Exception
            End Try
            oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar la apertura del puerto oDriverImpresoraFiscal.Comenzar().", "MOVIMIENTOS > PUNTO DE VENTA > IF_AbrirTique", DialogResult.OK)
            oDriverImpresoraFiscal.Comenzar()
        Catch ocxExcepcion As Exception
            oMessageBox.MostrarExepcion("Error al iniciar la conexión con la impresora." & vbCrLf & vbCrLf, "oDriverImpresoraFiscal.Comenzar()", ocxExcepcion, Nothing)
            comenzo = False
        End Try
        If comenzo = False Then
            Return False
        End If

        ' CancelarTodo sits outside any Try, so an exception from it shows no message here and
        ' reaches the caller.
        oDriverImpresoraFiscal.CancelarTodo()

        Try
            ' The point of sale is read only after CancelarTodo. Any exception from it ends the
            ' open with a message.
            NUMERO1 = oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "NumeroPuntoDeVenta", ex, Nothing)
            Return False
        End Try

        ' The printer's own point of sale must equal the configured one. For example, a printer
        ' answering 2 while the configuration holds 3 stops the sale before the ticket is opened.
        If NUMERO1 <> oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE Then
            oMessageBox.MostrarError("El punto de venta establecido no coincide con el punto de venta obtenido del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.", Nothing)
            Return False
        End If

        'Controla que el numero de punto de venta impreso coincida con el de la base de datos
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_LOCAL(NUMERO1) <> oGT_META_DATOS.SELECT_NUMERO_LOCAL() Then
            ' The message pads the point of sale to five digits, e.g. 7 becomes 00007, matching
            ' the format used in the close log.
            oMessageBox.MostrarError("El número local de base de datos del punto de venta " + Format(NUMERO1, "00000") + " no coincide con el de la base de datos instalada.", "MOVIMIENTOS > FACTURACION > Nuevo", "", Nothing)
            Return False
        End If

        'Borro los datos fijos 11 al 14 por las dudas que los est‚ imprimiendo cuando la impresora est‚ abierta
        Try
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch exc As Exception
        End Try

        Try
            oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: " + oTABLA_VENDEDORES.SELECT_NOMBRE(numero_vendedor))
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        ' A False from the printer's open command ends here without a message from this class.
        If oDriverImpresoraFiscal.EnviarAbrirTique() = False Then
            Return False
        End If
        ' Read after the ticket is open and not wrapped in a Try, so an exception here reaches the
        ' caller instead of returning False.
        NUMERO2 = oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteBC()

        Try
            oDriverImpresoraFiscal.EnviarObtenerFecha()
            Dim fecha_impresora As Date = oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
            FECHA = fecha_impresora
        Catch exc As Exception
            ' When the printer date cannot be read, the local date is used instead, so the licence
            ' check below still runs rather than failing the open.
            FECHA = Date.Today
        End Try
        ' The licence is checked against the printer's date whenever it could be read, so the
        ' result follows the printer's clock rather than the computer's.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) = True Then
            'La licencia est‚ vencida por lo tanto no grabo la factura
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Prints one ticket line, and the sign of cantidad chooses the command. A zero or positive
    ''' quantity is sold as given, while a negative one is sent as a return of its absolute value,
    ''' e.g. -2 becomes a return of 2. The unit price sent is precio_final minus
    ''' bonificacion_precio, e.g. 120 - 20 = 100. The three fixed taxes are summed into one
    ''' argument, e.g. 1.5 + 0.3 + 0.2 = 2.0, and porcentaje_iva is passed through as received.
    ''' </summary>
    Public Shared Function IMPRIMIR_RENGLON_TIQUE(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio_final As Decimal, ByVal bonificacion_precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal, ByVal codigo As String, ByVal tipo_item_stock As String) As Boolean

        oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar imprimir renglon en tique cons. final C:" + codigo + " D:" + descripcion, "MOVIMIENTOS > PUNTO DE VENTA > IMPRIMIR_RENGLON_IF", DialogResult.OK)

        If Math.Sign(cantidad) <> -1 Then
            If oDriverImpresoraFiscal.EnviarImprimirRenglonTique(descripcion, cantidad, precio_final - bonificacion_precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo + impuesto_iclygn + impuesto_th, codigo, tipo_item_stock, "", "") = False Then
                Return False
            End If
        Else
            If oDriverImpresoraFiscal.EnviarImprimirDevolucionItemTique(descripcion, Math.Abs(cantidad), precio_final - bonificacion_precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno_fijo + impuesto_iclygn + impuesto_th, codigo) = False Then
                Return False
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Closes the consumer-final ticket in this order: an optional global discount or surcharge,
    ''' the subtotal, one payment line per imputation row, the close command, clearing the fixed
    ''' lines, and releasing the driver. A False from any printer command returns at once, leaving
    ''' the driver in the field for the next open to release.
    ''' </summary>
    Public Shared Function CERRAR_TIQUE(ByVal dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA, ByVal importe_descuento As Decimal, ByVal porcentaje_recargo_ctacte As Decimal) As Boolean
        oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar cerrar el tique número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & ".", "MOVIMIENTOS > PUNTO DE VENTA > GRABAR", DialogResult.OK)
        ' A positive importe_descuento is a discount and is sent negated, e.g. 5 becomes -5 under
        ' DESCUENTO. A negative one is a surcharge and is sent as a positive amount, e.g. -3
        ' becomes 3. Zero sends nothing.
        If importe_descuento <> 0D Then
            If importe_descuento > 0 Then
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralTique("DESCUENTO", importe_descuento * -1) = False Then
                    Return False
                End If
            Else
                Dim leyenda As String = ""
                ' The surcharge label is RECARGO VTA CTA CTE whenever the current-account
                ' surcharge percentage is non-zero, and plain RECARGO otherwise.
                If porcentaje_recargo_ctacte = 0D Then
                    leyenda = "RECARGO"
                Else
                    leyenda = "RECARGO VTA CTA CTE"
                End If
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralTique(leyenda, importe_descuento * -1) = False Then
                    Return False
                End If
            End If
        End If
        ' The subtotal command is sent after any discount or surcharge and before any payment
        ' line.
        If oDriverImpresoraFiscal.EnviarSubtotalTique() = False Then
            Return False
        End If
        Dim total_factura As Decimal = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)
        For Each oASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
            'Esta posici¢n no sera analizada para impresi¢n o no cuando el usuario haga delete de filas en la grilla.
            If oASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE > 0 Then
                ' Only rows with a positive IMPORTE_DEBE print; rows with zero or a negative
                ' amount are skipped. The amount is multiplied by the row's exchange rate, e.g. 10
                ' at TIPO_CAMBIO 350 is sent as 3500.
                If oDriverImpresoraFiscal.EnviarImprimirPagoTique(oASIENTOS_TESORERIA_IMPUTACIONESRow.DESCRIPCION_MEDIO_PAGO, oASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE * oASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_CAMBIO) = False Then
                    Return False
                End If
            End If
        Next
        If oDriverImpresoraFiscal.EnviarCerrarComprobanteFiscal() = False Then
            Return False
        End If

        'Borro los datos fijos 11 al 14 por las dudas que los est‚ imprimiendo cuando la impresora est‚ abierta
        Try
            ' Clearing again after closing removes the seller line set during the open. Errors are
            ' ignored, so a failed clear never turns an already closed ticket into a False result.
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch exc As Exception
        End Try

        ' After this the field is Nothing, so the next open has no old driver for LiberarDriver to
        ' release, and any line or close call made before a new open would dereference Nothing.
        oDriverImpresoraFiscal.Finalizar()
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Releases a driver left from an earlier sale, if any; it is disposed even when Finalizar fails.
    ''' </summary>
    Private Shared Sub LiberarDriver()
        If oDriverImpresoraFiscal IsNot Nothing Then
            Try
                oDriverImpresoraFiscal.Finalizar()
            Catch exc As Exception
            End Try
            oDriverImpresoraFiscal.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens a ticket-invoice for a named customer. Before touching the printer it checks that the
    ''' printer type and the tique point of sale are configured and that this point of sale exists
    ''' in the table. It then repeats the start, point-of-sale match and seller steps of
    ''' ABRIR_TIQUE, and finally sends the customer data and opens a fiscal document instead of a
    ''' plain ticket.
    ''' </summary>
    Public Shared Function ABRIR_TIQUE_FACTURA(ByVal tipo_comprobante As TiposComprobanteENUM, ByVal nombre_cliente As String, ByVal tipo_documento As TiposDocumentoENUM, ByVal numero_documento As String, ByVal tipo_condicion_iva As TiposCondicionIVAClientesENUM, ByVal numero_vendedor As Integer) As Boolean

        ' Each configuration check shows its own message and returns False before any driver
        ' object is created or released.
        If oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = -32768 Then
            oMessageBox.MostrarError("Configure la impresora fiscal.", "MOVIMIENTOS > PUNTO DE VENTA", "Ingrese por parámetros.", Nothing)
            Return False
        End If

        If oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE = Integer.MinValue Then
            oMessageBox.MostrarError("No ha establecido el número de punto de venta para tique consumidor final.", "PUNTO DE VENTAS > TIQUES > Abrir tique factura B", "Ingrese a los parámetros en el menú de Gestión y seleccion la opción Punto de venta tique consumidor final.", Nothing)
            Return False
        End If

        If oTABLA_PUNTOS_VENTA.EXISTE(oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE) = False Then
            oMessageBox.MostrarError("Punto de venta establecido para tiques consumidor final inexistente.", "PUNTO DE VENTA > MOVIMIENTOS > TIQUES > Abrir tique factura B", "", Nothing)
            Return False
        End If

        'Creo objeto impresora fiscal
        Try
            ' Same release of a leftover driver as in ABRIR_TIQUE.
            LiberarDriver()
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Abrir comprobante tique en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Return False
        End Try

        'Enviando comienzo al OCX
        Dim comenzo As Boolean = True
        Try
            Try
                oDriverImpresoraFiscal.Finalizar()
            Catch exc As Exception
            End Try
            oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar la apertura del puerto oDriverImpresoraFiscal.Comenzar().", "MOVIMIENTOS > PUNTO DE VENTA > IF_AbrirTique", DialogResult.OK)
            oDriverImpresoraFiscal.Comenzar()
        Catch ocxExcepcion As Exception
            oMessageBox.MostrarExepcion("Error al iniciar la conexión con la impresora." & vbCrLf & vbCrLf, "oDriverImpresoraFiscal.Comenzar()", ocxExcepcion, Nothing)
            comenzo = False
        End Try
        If comenzo = False Then
            Return False
        End If

        oDriverImpresoraFiscal.CancelarTodo()

        Try
            NUMERO1 = oDriverImpresoraFiscal.NumeroPuntoDeVenta()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "NumeroPuntoDeVenta", ex, Nothing)
            Return False
        End Try

        If NUMERO1 <> oConfiguracionLocalEmpresa.PUNTO_VENTA_CAJA_TIQUE Then
            oMessageBox.MostrarError("El punto de venta establecido no coincide con el punto de venta obtenido del controlador fiscal.", "MOVIMIENTOS > FACTURACION > Imprimir", "Puede ingresar a ARCHIVOS > PARAMETROS > COMPROBANTES para establecer los comprobantes y puntos de venta correctos.", Nothing)
            Return False
        End If

        'Controla que el numero de punto de venta impreso coincida con el de la base de datos
        If oTABLA_PUNTOS_VENTA.SELECT_NUMERO_LOCAL(NUMERO1) <> oGT_META_DATOS.SELECT_NUMERO_LOCAL() Then
            oMessageBox.MostrarError("El número local de base de datos del punto de venta " + Format(NUMERO1, "00000") + " no coincide con el de la base de datos instalada.", "MOVIMIENTOS > FACTURACION > Nuevo", "", Nothing)
            Return False
        End If

        'Borro los datos fijos 11 al 14 por las dudas que los est‚ imprimiendo cuando la impresora est‚ abierta
        Try
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch exc As Exception
        End Try

        Try
            ' Same clear-then-set order for the seller line as in ABRIR_TIQUE.
            oDriverImpresoraFiscal.EnviarPonerDatosFijo(12, "VENDEDOR: " + oTABLA_VENDEDORES.SELECT_NOMBRE(numero_vendedor))
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo completar el comando.", "EnviarPonerDatosFijos en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        'Datos de Comprobante
        Try
            ' The document and IVA condition types are passed to the driver as Short via CShort,
            ' and three further arguments are the literal "."; any exception fails the open with a
            ' message.
            oDriverImpresoraFiscal.DatosComprobante(nombre_cliente, CShort(tipo_documento), numero_documento, CShort(tipo_condicion_iva), ".", ".", ".", tipo_comprobante)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error de datos del comprobante.", "DatosComprobante en Imprimir documento fiscal.", ex, "")
            Return False
        End Try

        'Abre Comprobante
        oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar la apertura del Comprobante Fiscal oDriverImpresoraFiscal.EnviarAbrirComprobanteFiscal.", "MOVIMIENTOS > PUNTO DE VENTA > IF_AbrirTique", DialogResult.OK)

        ' The open command receives fixed literal arguments rather than a number from this sale;
        ' the document number is read afterwards into NUMERO2.
        If oDriverImpresoraFiscal.EnviarAbrirComprobanteFiscal("0000-00000000", "", "") = False Then
            Return False
        End If
        NUMERO2 = oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteBC()

        Try
            oDriverImpresoraFiscal.EnviarObtenerFecha()
            Dim fecha_impresora As Date = oDriverImpresoraFiscal.Respuesta_EnviarObtenerFecha()
            FECHA = fecha_impresora
        Catch exc As Exception
            ' Same local-date fallback as in ABRIR_TIQUE, so FECHA is always set before the
            ' licence check.
            FECHA = Date.Today
        End Try
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) = True Then
            'La licencia est‚ vencida por lo tanto no grabo la factura
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Works like IMPRIMIR_RENGLON_TIQUE but with the invoice commands. The IVA rate sent is looked
    ''' up from oTIPOS_PORCENTAJE_IVA for tipo_porcentaje_iva. Math.Abs is applied to the quantity
    ''' in both branches, which leaves a non-negative sale quantity unchanged.
    ''' </summary>
    Public Shared Function IMPRIMIR_RENGLON_TIQUE_FACTURA_B(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio_final As Decimal, ByVal bonificacion_precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal, ByVal codigo As String, ByVal tipo_item_stock As String) As Boolean

        oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "Se va a solicitar imprimir renglon en Factura B/C:" + codigo + " D:" + descripcion, "MOVIMIENTOS > PUNTO DE VENTA > IMPRIMIR_RENGLON_FACTURA", DialogResult.OK)

        If Math.Sign(cantidad) <> -1 Then
            If oDriverImpresoraFiscal.EnviarImprimirRenglonFactura(descripcion, Math.Abs(cantidad), precio_final - bonificacion_precio, tipo_porcentaje_iva, oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva), porcentaje_impuesto_interno, impuesto_interno_fijo + impuesto_iclygn + impuesto_th, codigo, tipo_item_stock, "", "") = False Then
                Return False
            End If
        Else
            If oDriverImpresoraFiscal.EnviarImprimirDevolucionItemFactura(descripcion, Math.Abs(cantidad), precio_final - bonificacion_precio, tipo_porcentaje_iva, oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva), porcentaje_impuesto_interno, impuesto_interno_fijo + impuesto_iclygn + impuesto_th, codigo) = False Then
                Return False
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' Closes the ticket-invoice. After any discount or surcharge it sums the taxes printed later
    ''' as perceptions, then takes the printer subtotal and, depending on configuration, corrects
    ''' the rounding gap against importe_total. It then prints perceptions, payments and any
    ''' current-account balance, closes the document, and releases the driver as CERRAR_TIQUE does.
    ''' </summary>
    Public Shared Function CERRAR_TIQUE_FACTURA_B(ByVal dsVENTAS_FACTURAS As DataSetVENTAS_FACTURAS, ByVal dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA, ByVal importe_descuento As Decimal, ByVal porcentaje_recargo_ctacte As Decimal, ByVal importe_cuenta_corriente As Decimal, ByVal importe_total As Decimal) As Boolean
        ' Same sign rule as CERRAR_TIQUE: a positive amount is sent negated as DESCUENTO, and a
        ' negative one is sent as a positive surcharge.
        If importe_descuento <> 0D Then
            If importe_descuento > 0 Then
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("DESCUENTO", importe_descuento * -1) = False Then
                    Return False
                End If
            Else
                Dim leyenda As String = ""
                If porcentaje_recargo_ctacte = 0D Then
                    leyenda = "RECARGO"
                Else
                    leyenda = "RECARGO VTA CTA CTE"
                End If
                If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura(leyenda, importe_descuento * -1) = False Then
                    Return False
                End If
            End If
        End If

        'Determino los impuestos exentos
        Dim importe_impuestos_exentos As Decimal = 0D
        ' Only the four listed tax types are summed. They are the same types sent as perceptions
        ' after the subtotal, so they are not yet in the printer subtotal and must be taken out of
        ' importe_total before comparing.
        For Each ofilaVENTAS_FACTURAS_IMPUESTOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            Select Case CType(ofilaVENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO, TiposImpuestosENUM)
                Case TiposImpuestosENUM.IMPUESTO_A_NO_GRAVADO, TiposImpuestosENUM.IMPUESTO_A_EXENTO, TiposImpuestosENUM.IMPUESTO_A_PERCEPCION_IB, TiposImpuestosENUM.IMPUESTO_A_INTERES
                    importe_impuestos_exentos += ofilaVENTAS_FACTURAS_IMPUESTOS.IMPORTE
            End Select
        Next

        ' A failed subtotal here cancels the whole document with CancelarTodo before returning
        ' False, as do the failures in the rounding adjustment below.
        If oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
            oDriverImpresoraFiscal.CancelarTodo()
            Return False
        End If
        'Determino el subtotal mediante el controlador fiscal para calcular los redondeos.
        Dim total_factura As Decimal = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)
        ' Fix(total_factura * 100) / 100 truncates to cents toward zero. For example,
        ' importe_total 121.00 with no exempt taxes and a printer subtotal of 121.03 gives 121.00
        ' - 0 - 121.03 = -0.03.
        Dim diferencia_redondeo As Decimal = importe_total - importe_impuestos_exentos - Fix(total_factura * 100D) / 100D
        Dim diferencia_redondeo_recalculada As Decimal = 0D

        If diferencia_redondeo <> 0D Then
            ' Adjustments are sent only when TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL is 1. With
            ' any other value, the gap is left as the printer computed it.
            If oConfiguracionLocalEmpresa.TIPO_AJUSTE_DIFERENCIA_IMPRESORA_FISCAL = 1 Then
                ' A negative gap means the printer total is higher than importe_total, so the gap
                ' itself, already negative, is sent as a discount; in the example above, -0.03 is
                ' discounted.
                If diferencia_redondeo < 0 Then
                    'Resto la diferencia
                    If oDriverImpresoraFiscal.EnviarDescuentoGeneralFactura("AJUSTE POR REDONDEO", diferencia_redondeo) = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If
                    ' The subtotal is read again and the gap recomputed. If the new gap is
                    ' positive, e.g. a subtotal of 120.99 leaving 0.01, that remainder is added
                    ' back as a perception labelled AJUSTE POR REDONDEO; a new gap of zero or
                    ' below sends nothing more.
                    If oDriverImpresoraFiscal.EnviarSubtotalFactura() = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If
                    '18/7/2008. Diferencia de redondeo
                    total_factura = Redondeo(oDriverImpresoraFiscal.Respuesta_SubtotalComprobanteFiscal_total_factura(), 2)
                    diferencia_redondeo_recalculada = importe_total - importe_impuestos_exentos - Fix(total_factura * 100D) / 100D
                    If diferencia_redondeo_recalculada > 0 Then
                        If oDriverImpresoraFiscal.EnviarPercepcion(CType(99, TiposImpuestosENUM), "AJUSTE POR REDONDEO", 0D, diferencia_redondeo_recalculada, 0) = False Then
                            oDriverImpresoraFiscal.CancelarTodo()
                            Return False
                        End If
                    End If

                Else
                    ' A positive gap means the printer total falls short, e.g. 120.98 against
                    ' 121.00 gives 0.02, which is added as a perception with a zero base.
                    If oDriverImpresoraFiscal.EnviarPercepcion(CType(99, TiposImpuestosENUM), "AJUSTE POR REDONDEO", 0D, diferencia_redondeo, 0) = False Then
                        oDriverImpresoraFiscal.CancelarTodo()
                        Return False
                    End If
                End If
            End If
        End If

        ' The second pass prints the same four tax types and skips rows whose IMPORTE is zero.
        ' Each row is sent with its own type, description, base and amount, and its IVA percentage
        ' converted to Single.
        For Each ofilaVENTAS_FACTURAS_IMPUESTOS As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            If ofilaVENTAS_FACTURAS_IMPUESTOS.IMPORTE <> 0D Then
                Select Case CType(ofilaVENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO, TiposImpuestosENUM)
                    Case TiposImpuestosENUM.IMPUESTO_A_NO_GRAVADO, TiposImpuestosENUM.IMPUESTO_A_EXENTO, TiposImpuestosENUM.IMPUESTO_A_PERCEPCION_IB, TiposImpuestosENUM.IMPUESTO_A_INTERES
                        If oDriverImpresoraFiscal.EnviarPercepcion(CType(CInt(ofilaVENTAS_FACTURAS_IMPUESTOS.TIPO_IMPUESTO), TiposImpuestosENUM), ofilaVENTAS_FACTURAS_IMPUESTOS.DESCRIPCION, ofilaVENTAS_FACTURAS_IMPUESTOS.BASE_IMPONIBLE, ofilaVENTAS_FACTURAS_IMPUESTOS.IMPORTE, CSng(CDec(IIf(ofilaVENTAS_FACTURAS_IMPUESTOS.PORCENTAJE_IVA IsNot DBNull.Value, ofilaVENTAS_FACTURAS_IMPUESTOS.PORCENTAJE_IVA, 0)))) = False Then
                            Return False
                        End If
                End Select
            End If
        Next

        ' Same payment rule as CERRAR_TIQUE: only a positive IMPORTE_DEBE prints, multiplied by
        ' TIPO_CAMBIO.
        For Each oASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
            'Esta posici¢n no sera analizada para impresi¢n o no cuando el usuario haga delete de filas en la grilla.
            If oASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE > 0 Then
                If oDriverImpresoraFiscal.EnviarImprimirPagoFactura(oASIENTOS_TESORERIA_IMPUTACIONESRow.DESCRIPCION_MEDIO_PAGO, oASIENTOS_TESORERIA_IMPUTACIONESRow.IMPORTE_DEBE * oASIENTOS_TESORERIA_IMPUTACIONESRow.TIPO_CAMBIO) = False Then
                    Return False
                End If
            End If
        Next

        ' Any positive current-account amount is printed as one more payment line whose label
        ' comes from oTABLA_CUITS for mDB.REGISTRO_CUIT; zero or a negative amount prints nothing.
        If importe_cuenta_corriente > 0 Then
            If oDriverImpresoraFiscal.EnviarImprimirPagoFactura(oTABLA_CUITS.SELECT_LEYENDA_VENTA_CUENTA_CORRIENTE(mDB.REGISTRO_CUIT), importe_cuenta_corriente) = False Then
                Return False
            End If
        End If

        If oDriverImpresoraFiscal.EnviarCerrarComprobanteFiscal() = False Then
            Return False
        End If

        'Borro los datos fijos 11 al 14 por las dudas que los est‚ imprimiendo cuando la impresora est‚ abierta
        Try
            ' Same post-close clear as CERRAR_TIQUE, with errors ignored so the True result
            ' stands.
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(11)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(12)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(13)
            oDriverImpresoraFiscal.EnviarBorrarDatosfijos(14)
        Catch exc As Exception
        End Try

        ' Releases and clears the driver exactly as CERRAR_TIQUE does, so a new open is required
        ' before the next sale.
        oDriverImpresoraFiscal.Finalizar()
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing

        Return True

    End Function


    ''' <summary>
    ''' Always sends the return with the invoice command, using the absolute quantity, the net price
    ''' and the IVA rate looked up for tipo_porcentaje_iva. The result comes from comando_ok
    ''' afterwards rather than from the command's own return value.
    ''' </summary>
    Public Shared Function DEVOLUCION_ULTIMO_ITEM(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio_final As Decimal, ByVal bonificacion_precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal, ByVal codigo As String) As Boolean

        oDriverImpresoraFiscal.EnviarImprimirDevolucionItemFactura(descripcion, Math.Abs(cantidad), precio_final - bonificacion_precio, tipo_porcentaje_iva, oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(tipo_porcentaje_iva), porcentaje_impuesto_interno, impuesto_interno_fijo + impuesto_iclygn + impuesto_th, codigo)
        If oDriverImpresoraFiscal.comando_ok() = False Then
            Return False
        End If
        Return True

    End Function

End Class
