' Requests an electronic-invoice authorization code (CAE) from the AFIP WSFEv1 web service for one
' sales voucher and records the outcome. SOLICITAR_CAE first checks the connection and the
' certificate, then asks the service for the last authorized number. It builds the totals, VAT
' rates, taxes and optional fields from the invoice dataset, stores the voucher in a queue table,
' and only then calls FECAESolicitar. Answers A or P move the queued row into the invoices table
' and advance the point-of-sale counter; any other answer marks the queue row rejected and shows
' the returned errors. Results reach callers through the shared fields NUMERO2, NUMERO_CAEI,
' FECHA_VENCE_CAEI and REGISTRO, so read them right after a call; UltimoComprobanteAutorizado is a
' separate query that returns the last authorized number, or -1.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports FE

''' <summary>
''' Holds only shared members, so every call to SOLICITAR_CAE overwrites the same result fields.
''' </summary>
Public Class oMovimientos_ventas_fe

    ''' <summary>
    ''' Voucher number chosen by the last SOLICITAR_CAE call, equal to the service's last authorized
    ''' number plus one. It is set before the user confirmation and the request, so it holds a value
    ''' even when the call later fails.
    ''' </summary>
    Public Shared NUMERO2 As Integer
    ''' <summary>
    ''' Authorization code taken from the first detail of an accepted response; failed calls leave
    ''' the previous value unchanged.
    ''' </summary>
    Public Shared NUMERO_CAEI As String
    ''' <summary>
    ''' Expiry of NUMERO_CAEI, built from the yyyyMMdd string in the response.
    ''' </summary>
    Public Shared FECHA_VENCE_CAEI As Date
    ''' <summary>
    ''' Record key of the invoice row created from the queue record when the request is accepted.
    ''' </summary>
    Public Shared REGISTRO As Integer
    ''' <summary>
    ''' True when FECAESolicitar threw an exception and False when it returned; it is set on each
    ''' call that gets that far.
    ''' </summary>
    Public Shared RUNTIMEERRORSolicitandoCAE As Boolean
    ''' <summary>
    ''' Returns True only when the service answers A or P and the invoice is stored; every other
    ''' path returns False. The order is numbering, queue write, request, then final insert, and it
    ''' matters: the queue row keeps the voucher data before the remote call, so anything that goes
    ''' wrong afterwards stays tied to registro_en_cola. silecioso suppresses only the observations
    ''' dialog on success; rejection messages are shown regardless.
    ''' </summary>
    Public Shared Function SOLICITAR_CAE(ByVal tipo_comprobante As TiposComprobanteENUM, ByVal numero1 As Integer, ByVal numero_cliente As Integer, ByVal nombre As String,
                                        ByVal tipo_condicion_iva As TiposCondicionIVAClientesENUM,
                                        ByVal tipo_documento As TiposDocumentoENUM, ByVal numero_documento As String, ByVal calle As String,
                                        ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String,
                                        ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Short,
                                        ByVal mail As String, ByVal tipo_condicion_venta As TiposCondicionVentaENUM,
                                        ByVal tipo_concepto_fe As TiposConceptoFacturaVentaENUM, ByVal fecha_desde As Date,
                                        ByVal fecha_hasta As Date, ByVal fecha_vence As Date, ByVal porcentaje_descuento As Decimal,
                                        ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal,
                                        ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal,
                                        ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal,
                                        ByVal importe_percepcion_iva_no_categorizado As Decimal, ByVal importe_percepcion_iva As Decimal,
                                        ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal,
                                        ByVal importe_tasa_forestal As Decimal, ByVal importe_otros_tributos As Decimal,
                                        ByVal importe_total As Decimal, ByVal importe_contado As Decimal,
                                        ByVal redondeo_contable As Decimal, ByVal descripcion As String,
                                        ByVal numero_vendedor As Integer, ByVal tipo_control_entrega As TiposControlEntregaFacturaVentaENUM,
                                        ByVal numero_almacen As Short, ByVal importe_pagado As Decimal, ByVal importe_otros_creditos As Decimal,
                                        ByVal numero_caja As Short, ByVal numero_cierre_caja As Integer, ByVal numero_local_nc As Byte,
                                        ByVal registro_factura_nc As Integer, ByVal registro_presupuesto As Integer,
                                        ByVal numero_unidad_negocio As Byte, ByVal numero_establecimiento As Short,
                                        ByVal tipo_moneda As TiposMonedaENUM, ByVal cotizacion_moneda As Decimal,
                                        ByVal tipo_cobranza_factura_credito As TiposCobranzaFacturaCreditoENUM,
                                        ByVal dsVENTAS_FACTURAS As DataSetVENTAS_FACTURAS, ByVal dsASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA,
                                        ByVal RetencionSufriaIVA As TRetencionSufridaIVA, ByVal silecioso As Boolean) As Boolean

        ' FEDummy is a connectivity probe; any exception aborts the call before anything is
        ' written.
        Try
            oWSFEV1.FEDummy()
        Catch ex As System.Exception
            oMessageBox.MostrarExepcion("Error durante el test de conexión al servidor AFIP (WebService Server).", "MOVIMIENTOS > FACTURACION > Solicitar CAE", ex,
                                        "Puede verificar si tiene conexión a Internet y reintentar.")
            Return False
        End Try

        ' A failed certificate check stops the request here, while no state has been changed yet.
        If Not ValidaCertificadoX509("MOVIMIENTOS > VENTAS > FACTURACION") Then
            Return False
        End If

        ' Maps the internal voucher type to the service's code; the result is reused later as
        ' CbteTipo.
        Dim CodigoFE As Short = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(tipo_comprobante)
        Dim CbteAsoc As String
        ' These three types require a first row in the associated-voucher table, and Item(0)
        ' throws if that table is empty. CbteAsoc becomes S only when the referenced invoice's
        ' credit state is CONCILIADO, otherwise N. For every other type CbteAsoc stays empty, so
        ' option 22 is not sent.
        If tipo_comprobante = 110 Or tipo_comprobante = 113 Or tipo_comprobante = 116 Then 'NOTAS CREDITO ASOCIADAS AL CAE DE UNA FACTURA
            With dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Item(0)
                ' Finds the referenced invoice's record key from its type and both number parts,
                ' then its local number, so its credit state can be read.
                Dim registro As Integer = oVENTAS_FACTURAS.SELECT_REGISTRO(.TIPO, .NUMERO1, .NUMERO2)
                If oVENTAS_FACTURAS.SELECT_TIPO_ESTADO_FACTURA_CREDITO(oVENTAS_FACTURAS.SELECT_NUMERO_LOCAL(.TIPO, .NUMERO1, .NUMERO2), registro) <> TiposEstadoFacturasCreditoENUM.CONCILIADO Then
                    CbteAsoc = "N"
                Else
                    CbteAsoc = "S"
                End If
            End With
        Else
            CbteAsoc = ""
        End If

        'PASO 1: BUSCANDO EL SIGUIENTE NÚMERO DE COMPROBANTE
        Dim result As FE.Wsfev1v4.FERecuperaLastCbteResponse = Nothing
        Try
            ' Asks for the last number authorized for this point of sale and service voucher code;
            ' an exception aborts the call before any write.
            result = oWSFEV1.FECompUltimoAutorizado(numero1, CodigoFE)
        Catch ex As System.Exception
            oMessageBox.MostrarExepcion("Error obteniendo último número de comprobante.", "MOVIMIENTOS > FACTURACION > SOLICITAR CAE > FECompUltimoAutorizado", ex, Nothing)
            Return False
        End Try

        ' If the service reports 1520, the new voucher becomes 1521.
        NUMERO2 = (result.CbteNro + 1)

        ' Compares the new number with the local counter plus one. A mismatch only warns: the
        ' default button is No, so pressing Enter cancels, while continuing uses the service's
        ' number rather than the local one.
        If NUMERO2 <> oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(numero1, tipo_comprobante) + 1 Then
            If oMessageBox.MostrarPregunta("El número de comprobante obtenido no coincide con el registrado en el sistema." & vbCrLf & vbCrLf &
                                       "Ignorar y continuar?", "MOVIMIENTOS > PUNTO DE VENTA DE CAJA", MessageBoxDefaultButton.Button2, MessageBoxIcon.Exclamation) = DialogResult.No Then
                Return False
            End If
        End If

        'PASO 2: SOLICITANDO EL CAE
        Dim CBT As FE.Wsfev1v4.FECAEResponse = Nothing

        ' Request payload pieces. Each array stays Nothing when there is nothing of that kind to
        ' send.
        Dim myCbtesAsoc As New FE.DataSetLotes.CBTESASOCDataTable
        Dim myArrayIva() As FE.Wsfev1v4.AlicIva = Nothing
        Dim myArrayImpuestos() As FE.Wsfev1v4.Tributo = Nothing
        Dim myArrayOpcionales() As FE.Wsfev1v4.Opcional = Nothing
        ' Number of distinct VAT rate entries filled so far in myArrayIva.
        Dim myContadorArrayIva As Integer = 0

        Dim fecha_comprobantes As Date
        ' A voucher date configured for the current CUIT record overrides today's date; Nothing,
        ' the default Date, means none is set. The same date feeds CbteFch and the queue row, and
        ' is checked against the license.
        If oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(mDB.REGISTRO_CUIT) <> Nothing Then
            fecha_comprobantes = oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(mDB.REGISTRO_CUIT)
        Else
            fecha_comprobantes = Date.Today
        End If

        ' An expired license for the voucher date ends the call with False before any write.
        If oDatosLicencia.LICENCIA_VENCIDA(fecha_comprobantes) Then
            Return False
        End If

        Dim CodigoIvaCliente As Integer = oTIPOS_CONDICION_IVA_CLIENTE.SELECT_TIPO_AFIP(tipo_condicion_iva)
        Dim PtoVta As Integer = numero1
        Dim CbteTipo As Short = CodigoFE
        Dim Concepto As Integer = tipo_concepto_fe
        Dim DocTipo As Integer = oTIPOS_DOCUMENTO.SELECT_TIPO_AFIP(tipo_documento)
        Dim DocNro As Long = 0
        ' A document number that does not parse as a whole number, including an empty one, is sent
        ' as 0.
        If Not Long.TryParse(numero_documento, DocNro) Then DocNro = 0
        Dim CbteDesde As Long = NUMERO2
        Dim CbteFch As String = Format(fecha_comprobantes, "yyyyMMdd")
        Dim ImpTotal As Decimal = importe_total
        ' The non-taxed total is summed from the item rows rather than taken from
        ' importe_no_gravado, and so is the exempt total below. These two sums do not go through
        ' Redondeo, unlike ImpNeto, ImpTrib and ImpIVA.
        Dim ImpTotConc As Decimal = 0
        For Each rr As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows
            ImpTotConc += rr.IMPORTE_NO_GRAVADO
        Next
        Dim ImpNeto As Decimal = Redondeo(importe_gravado, 2)
        Dim ImpOpEx As Decimal = 0
        For Each rr As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS
            ImpOpEx += rr.IMPORTE_EXENTO
        Next
        ' Sums IMPORTE over every tax row and then applies Redondeo with 2. The same rows become
        ' myArrayImpuestos below, so the total and the detail come from one source.
        Dim ImpTrib As Decimal = 0
        For Each rr As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS
            ImpTrib += rr.IMPORTE
        Next
        ImpTrib = Redondeo(ImpTrib, 2)

        Dim ImpIVA As Decimal = Redondeo(importe_iva, 2)
        Dim FchServDesde As String
        Dim FchServHasta As String
        ' Service period dates are sent only for concepts other than products; for products both
        ' are empty strings.
        If tipo_concepto_fe = TiposConceptoFacturaVentaENUM.PRODUCTOS Then
            FchServDesde = ""
            FchServHasta = ""
        Else
            FchServDesde = Format(fecha_desde, "yyyyMMdd")
            FchServHasta = Format(fecha_hasta, "yyyyMMdd")
        End If
        Dim FchVtoPago As String
        ' An unset due date (Nothing, the default Date) is sent as an empty string.
        If fecha_vence <> Nothing Then
            FchVtoPago = Format(fecha_vence, "yyyyMMdd")
        Else
            FchVtoPago = ""
        End If
        Dim MonId As String = oTIPOS_MONEDA.SELECT_CODIGO_AFIP(tipo_moneda)
        ' The Decimal rate is converted to Double, the type the request takes.
        Dim MonCotiz As Double = cotizacion_moneda
        ' Copies every associated-voucher row into the library's CBTESASOC table and converts its
        ' type to the service code. Columns are read by name, so the source table must provide
        ' tipo, numero1, numero2, CUIT and FECHA.
        For Each rCBTESASOC As DataRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows
            Dim rr As FE.DataSetLotes.CBTESASOCRow = myCbtesAsoc.NewCBTESASOCRow
            rr.TIPO = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(rCBTESASOC("tipo"))
            rr.PTOVTA = rCBTESASOC("numero1")
            rr.NRO = rCBTESASOC("numero2")
            rr.CUIT = rCBTESASOC("CUIT").ToString
            rr.FECHA = rCBTESASOC("FECHA")
            myCbtesAsoc.Rows.Add(rr)
        Next

        ' Groups item rows by VAT rate code. Exempt, partially exempt and not-reached rates are
        ' skipped; every other row adds its taxed amount and VAT to one AlicIva per distinct code.
        ' For example, items with rates A, B, A give two entries in first-seen order, with A
        ' holding the sums of the first and third items.
        For f As Integer = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Count - 1
            Select Case dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(f).TIPO_PORCENTAJE_IVA
                Case TiposPorcentajeIvaENUM.PARCIALMENTE_EXENTO, TiposPorcentajeIvaENUM.EXENTO, TiposPorcentajeIvaENUM.NO_ALCANZADO
                Case Else
                    Dim X As Integer
                    ' Linear search over the filled entries. If it finds no match, X ends at
                    ' myContadorArrayIva + 1, which marks a new rate: with two entries and no
                    ' match, X becomes 3, the array grows to three slots and the new entry is
                    ' stored at index 2.
                    For X = 1 To myContadorArrayIva
                        If myArrayIva(X - 1).Id = oTIPOS_PORCENTAJE_IVA.SELECT_TIPO_AFIP(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(f).TIPO_PORCENTAJE_IVA) Then Exit For
                    Next X
                    If X > myContadorArrayIva Then
                        myContadorArrayIva = X
                        ReDim Preserve myArrayIva(X - 1)
                        myArrayIva(X - 1) = New FE.Wsfev1v4.AlicIva
                    End If
                    ' Id is also rewritten for an existing entry, where it equals the value
                    ' matched above.
                    myArrayIva(X - 1).Id = oTIPOS_PORCENTAJE_IVA.SELECT_TIPO_AFIP(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(f).TIPO_PORCENTAJE_IVA)
                    myArrayIva(X - 1).BaseImp += dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(f).IMPORTE_GRAVADO
                    myArrayIva(X - 1).Importe += dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(f).IMPORTE_IVA
            End Select
        Next
        ' Amounts are accumulated without rounding, and Redondeo is applied once per rate after
        ' all items are added.
        For X = 1 To myContadorArrayIva
            myArrayIva(X - 1).BaseImp = Redondeo(myArrayIva(X - 1).BaseImp, 2)
            myArrayIva(X - 1).Importe = Redondeo(myArrayIva(X - 1).Importe, 2)
        Next

        ' Builds one Tributo per tax row, in row order; with no rows the array stays Nothing.
        If dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows.Count > 0 Then
            ReDim Preserve myArrayImpuestos(dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows.Count - 1)
            For h = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows.Count - 1
                Dim rr As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_IMPUESTOS.Rows(h)
                myArrayImpuestos(h) = New FE.Wsfev1v4.Tributo
                ' The tax type is mapped to the service code. BaseImp and Importe are sent as
                ' stored; only Alic goes through Redondeo.
                myArrayImpuestos(h).Id = oTIPOS_IMPUESTO.SELECT_TIPO_TRIBUTO_AFIP(rr.TIPO_IMPUESTO)
                myArrayImpuestos(h).Desc = rr.DESCRIPCION
                myArrayImpuestos(h).BaseImp = rr.BASE_IMPONIBLE
                myArrayImpuestos(h).Alic = Redondeo(rr.ALICUOTA, 2)
                myArrayImpuestos(h).Importe = rr.IMPORTE
            Next
        Else
            myArrayImpuestos = Nothing
        End If

        ' For these three types, option 2101 carries the value SELECT_NUMERO_CBU returns for the
        ' current CUIT record.
        If tipo_comprobante = 108 Or tipo_comprobante = 111 Or tipo_comprobante = 114 Then
            ReDim Preserve myArrayOpcionales(0)
            myArrayOpcionales(0) = New FE.Wsfev1v4.Opcional
            myArrayOpcionales(0).Id = "2101"
            myArrayOpcionales(0).Valor = oTABLA_CUITS.SELECT_NUMERO_CBU(mDB.REGISTRO_CUIT)
        Else
            ' For the three types that need an associated voucher, option 22 carries the S or N
            ' flag computed at the start.
            If tipo_comprobante = 110 Or tipo_comprobante = 113 Or tipo_comprobante = 116 Then
                If CbteAsoc <> "" Then
                    ReDim Preserve myArrayOpcionales(0)
                    myArrayOpcionales(0) = New FE.Wsfev1v4.Opcional
                    myArrayOpcionales(0).Id = "22"
                    myArrayOpcionales(0).Valor = CbteAsoc
                End If
            End If
        End If
        ' Covers the same three types as the first branch, so the array already has one slot.
        ' Growing it to Count adds a second slot, which gets option 27 from the collection type;
        ' the array then holds 2101 followed by 27.
        If tipo_comprobante = 108 Or tipo_comprobante = 111 Or tipo_comprobante = 114 Then
            ReDim Preserve myArrayOpcionales(myArrayOpcionales.Count)
            myArrayOpcionales(myArrayOpcionales.Length - 1) = New FE.Wsfev1v4.Opcional
            myArrayOpcionales(myArrayOpcionales.Length - 1).Id = "27"
            myArrayOpcionales(myArrayOpcionales.Length - 1).Valor = oTIPOS_COBRANZA_FACTURA_CREDITO.SELECT_VALOR(tipo_cobranza_factura_credito)
        End If

        ' Starts as False; only the answers A and P set it to True.
        Dim VENTAS_FACTURAS_EN_COLA_TODO_OK As Boolean
        Dim registro_en_cola As Integer
        ' The voucher is committed to the queue table in its own transaction before the remote
        ' call, so its data survives if the request or a later step fails. registro_en_cola then
        ' links the error rows, the status update and the invoice insert to that record.
        Using cnCOLA_VENTAS_FACTURAS As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnCOLA_VENTAS_FACTURAS.Open()
            Dim trCOLA_VENTAS_FACTURAS As SqlClient.SqlTransaction = cnCOLA_VENTAS_FACTURAS.BeginTransaction
            ' Both the first and last number arguments are NUMERO2, recording a single voucher.
            registro_en_cola = oCOLA_VENTAS_FACTURAS.INSERT(trCOLA_VENTAS_FACTURAS, TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA, TiposFormaEmisionFacturaENUM.PUNTO_DE_VENTA, fecha_comprobantes,
                                                            tipo_comprobante, oTIPOS_COMPROBANTE.SELECT_LETRA(tipo_comprobante), numero1, NUMERO2, NUMERO2, numero_cliente, tipo_condicion_iva, tipo_documento,
                                                            numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, mail, tipo_condicion_venta,
                                                            tipo_concepto_fe, fecha_desde, fecha_hasta, fecha_vence,
                                                            porcentaje_descuento, importe_descuento, importe_gravado, importe_exento,
                                                            importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th,
                                                            importe_percepcion_iva_no_categorizado, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal,
                                                            importe_tasa_forestal, importe_otros_tributos, importe_total, importe_contado, redondeo_contable, 0, descripcion, numero_vendedor,
                                                            tipo_control_entrega, numero_almacen, "", Date.MinValue, importe_pagado, importe_otros_creditos, numero_caja, numero_cierre_caja, numero_local_nc,
                                                            registro_factura_nc, registro_presupuesto, 1, 1, Integer.MinValue, numero_unidad_negocio, numero_establecimiento,
                                                            tipo_moneda, cotizacion_moneda, tipo_cobranza_factura_credito, False, dsVENTAS_FACTURAS, Nothing, dsASIENTOS_TESORERIA, RetencionSufriaIVA, Nothing, Application.ProductVersion)
            trCOLA_VENTAS_FACTURAS.Commit()
        End Using

        ' The wait form is shown and repainted because the synchronous call blocks the UI thread;
        ' it is hidden and disposed whether or not the call threw.
        frmWaitSolicitandoCAE.Show()
        frmWaitSolicitandoCAE.Refresh()
        Try
            ' CbteDesde is sent as the single voucher number. The associated vouchers and the VAT,
            ' tributes and optional arrays built above are passed as they are, including any that
            ' are Nothing.
            CBT = oWSFEV1.FECAESolicitar(PtoVta,
                                         CbteTipo,
                                         Concepto,
                                         DocTipo,
                                         DocNro,
                                         CbteDesde,
                                         CbteFch,
                                         ImpTotal,
                                         ImpTotConc,
                                         ImpNeto,
                                         ImpOpEx,
                                         ImpTrib,
                                         ImpIVA,
                                         FchServDesde,
                                         FchServHasta,
                                         FchVtoPago,
                                         MonId,
                                         MonCotiz,
                                         CodigoIvaCliente,
                                         myCbtesAsoc,
                                         myArrayIva,
                                         myArrayImpuestos,
                                         myArrayOpcionales)
            RUNTIMEERRORSolicitandoCAE = False
        Catch ex As System.Exception
            oMessageBox.MostrarExepcion("Error al solicitar el CAE (FECAESolicitar)", "MOVIMIENTOS > FACTURACION > SOLICITAR CAE", ex, "")
            RUNTIMEERRORSolicitandoCAE = True
        End Try
        frmWaitSolicitandoCAE.Hide()
        frmWaitSolicitandoCAE.Dispose()

        ' After an exception the queue row stays as inserted, because no status update happens on
        ' this path.
        If RUNTIMEERRORSolicitandoCAE Then Return False

        ' Every row in dtErroresFECAEResponse is logged against the queue record in one
        ' transaction before the answer is judged, so observations on accepted vouchers are stored
        ' too.
        If dtErroresFECAEResponse.Rows.Count > 0 Then
            Using cnCOLA_VENTAS_FACTURAS_ERRORES As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnCOLA_VENTAS_FACTURAS_ERRORES.Open()
                Dim trCOLA_VENTAS_FACTURAS_ERRORES As SqlClient.SqlTransaction = cnCOLA_VENTAS_FACTURAS_ERRORES.BeginTransaction
                For c As Integer = 0 To dtErroresFECAEResponse.Rows.Count - 1
                    oCOLA_VENTAS_FACTURAS_ERRORES.INSERT(trCOLA_VENTAS_FACTURAS_ERRORES, mDB.P_NUMERO_LOCAL, registro_en_cola, dtErroresFECAEResponse.Rows(c)("TIPO").ToString,
                                                         dtErroresFECAEResponse.Rows(c)("CODIGO"), dtErroresFECAEResponse.Rows(c)("DESCRIPCION").ToString)
                Next
                trCOLA_VENTAS_FACTURAS_ERRORES.Commit()
            End Using
        End If

        ' A and P are accepted, while R and an empty answer are rejected. Any other value leaves
        ' the flag False and is also handled as a rejection.
        Select Case ResultadoFECAEResponse
            Case "A"
                VENTAS_FACTURAS_EN_COLA_TODO_OK = True
            Case "P"
                VENTAS_FACTURAS_EN_COLA_TODO_OK = True
            Case "R"
                VENTAS_FACTURAS_EN_COLA_TODO_OK = False
            Case ""
                VENTAS_FACTURAS_EN_COLA_TODO_OK = False
        End Select

        ' Rejection path: the queue row is marked RECHAZADO in its own transaction, and then the
        ' details are shown.
        If Not VENTAS_FACTURAS_EN_COLA_TODO_OK Then
            Using cnCOLA_VENTAS_FACTURAS As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnCOLA_VENTAS_FACTURAS.Open()
                Dim trCOLA_VENTAS_FACTURAS As SqlClient.SqlTransaction = cnCOLA_VENTAS_FACTURAS.BeginTransaction
                oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(trCOLA_VENTAS_FACTURAS, mDB.P_NUMERO_LOCAL, registro_en_cola, TiposEstadoColaENUM.RECHAZADO)
                trCOLA_VENTAS_FACTURAS.Commit()
            End Using

            oMessageBox.MostrarError("El comprobante fue rechazado por el WebService." & vbCrLf &
                                     "A continuación verá un detalle de la respuesta del Web Service.", "MOVIMIENTOS > FACTURACION > Solicitar CAE", "", Nothing)

            If dtErroresFECAEResponse.Rows.Count > 0 Then
                ' Copies the rows into the dialog's own dataset, reading the columns by lowercase
                ' name, and disposes the dialog after it closes.
                With frmMovimientos_ventas_facturas_mostrar_fe_errores_FECAEResponse
                    .PanelErrores.Visible = True
                    For f As Integer = 0 To dtErroresFECAEResponse.Rows.Count - 1
                        Dim oRow As DataSetMovimientos_ventas_facturas_mostrar_fe_errores.ERRORESRow = .ds.ERRORES.NewERRORESRow
                        oRow.TIPO = dtErroresFECAEResponse.Rows(f).Item("tipo").ToString
                        oRow.CODIGO = dtErroresFECAEResponse.Rows(f).Item("codigo").ToString
                        oRow.DESCRIPCION = dtErroresFECAEResponse.Rows(f).Item("descripcion").ToString
                        .ds.ERRORES.AddERRORESRow(oRow)
                    Next
                    .ShowDialog()
                    .Dispose()
                End With
            Else
                oMessageBox.MostrarError("El comprobante fue rechazado por el Web Service pero no devolvió información detallada sobre el error.",
                                     "MOVIMIENTOS > FACTURACION > Solicitar CAE", "Comuníquese con el Soporte Técnico de Belletec Software.", Nothing)
            End If

            Return False

        Else
            ' Only the first detail response is read, matching the single voucher requested. The
            ' yyyyMMdd expiry string is cut at offsets 0, 4 and 6 into year, month and day.
            NUMERO_CAEI = CBT.FeDetResp(0).CAE
            FECHA_VENCE_CAEI = DateSerial(Integer.Parse(CBT.FeDetResp(0).CAEFchVto.Substring(0, 4)), Integer.Parse(CBT.FeDetResp(0).CAEFchVto.Substring(4, 2)), Integer.Parse(CBT.FeDetResp(0).CAEFchVto.Substring(6, 2)))
            ' The invoice insert and the IMPACTADO mark on the queue row share one transaction, so
            ' both are committed or neither is.
            Using cnVENTAS_FACTURAS As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnVENTAS_FACTURAS.Open()
                Dim trVENTAS_FACTURAS As SqlClient.SqlTransaction = cnVENTAS_FACTURAS.BeginTransaction
                REGISTRO = oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(trVENTAS_FACTURAS, mDB.P_NUMERO_LOCAL, registro_en_cola, NUMERO_CAEI, FECHA_VENCE_CAEI, Application.ProductVersion)
                oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(trVENTAS_FACTURAS, mDB.P_NUMERO_LOCAL, registro_en_cola, TiposEstadoColaENUM.IMPACTADO)
                trVENTAS_FACTURAS.Commit()
            End Using
            ' The counter is set to NUMERO2 in a separate transaction after the invoice commit, so
            ' the next call's check expects NUMERO2 + 1.
            Using cnTABLA_PUNTOS_VENTA As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnTABLA_PUNTOS_VENTA.Open()
                Dim trTABLA_PUNTOS_VENTA As SqlClient.SqlTransaction = cnTABLA_PUNTOS_VENTA.BeginTransaction
                oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(trTABLA_PUNTOS_VENTA, numero1, tipo_comprobante, NUMERO2)
                trTABLA_PUNTOS_VENTA.Commit()
            End Using
            If Not silecioso Then
                ' On success, any returned rows are observations, and they are shown only when the
                ' call is not silent.
                If dtErroresFECAEResponse.Rows.Count > 0 Then
                    oMessageBox.MostrarExclamacion("El web service devolvio el CAE con observaciones." & vbCrLf &
                                               "Haga click en aceptar para verlo.", "MOVIMIENTOS > FACTURACION > Solicitar CAE")
                    With frmMovimientos_ventas_facturas_mostrar_fe_observaciones_FECAEResponse
                        For f As Integer = 0 To dtErroresFECAEResponse.Rows.Count - 1
                            Dim oRow As DataSetMovimientos_ventas_facturas_mostrar_fe_errores.ERRORESRow = .ds.ERRORES.NewERRORESRow
                            oRow.TIPO = dtErroresFECAEResponse.Rows(f).Item("tipo").ToString
                            oRow.CODIGO = dtErroresFECAEResponse.Rows(f).Item("codigo").ToString
                            oRow.DESCRIPCION = dtErroresFECAEResponse.Rows(f).Item("descripcion").ToString
                            .ds.ERRORES.AddERRORESRow(oRow)
                        Next
                        .ShowDialog()
                        .Dispose()
                    End With
                End If
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the last authorized number for a point of sale and service voucher code. It returns
    ''' -1 after showing a message when the ticket request throws, the ticket response is empty, or
    ''' the query throws.
    ''' </summary>
    Public Shared Function UltimoComprobanteAutorizado(ByVal punto_de_venta As Integer, ByVal codigo_comprobante_afip As Short) As Integer

        Dim myTicket As FE.ClassLoginTicket
        Try
            ' A login ticket is requested first; this method only checks that its response is not
            ' empty and does not pass it to the query.
            myTicket = oWSFEV1.GetLoginTiket
        Catch ex As System.Exception
            oMessageBox.MostrarExepcion("Error durante la solicitud del Tiquet De Acceso (GetLoginTiket)", "MOVIMIENTOS > FACTURACION > Solicitar CAE", ex,
                                        "Tome nota del error y comuníquese con el Soporte Técnico de Belletec Software.")
            Return -1
        End Try

        If myTicket.TicketRespuesta = "" Then
            oMessageBox.MostrarError("El Tiket obtenido resultó una cadena vacía.", "MOVIMIENTOS > FACTURACION > Solicitar CAE", "Tome nota del error y comuníquese con el Soporte Técnico de Belletec Software.", Nothing)
            Return -1
        End If

        Dim result As FE.Wsfev1v4.FERecuperaLastCbteResponse = Nothing
        Try
            result = oWSFEV1.FECompUltimoAutorizado(punto_de_venta, codigo_comprobante_afip)
        Catch ex As System.Exception
            oMessageBox.MostrarError("Error al intentar obtener el número de comprobante.", "MOVIMIENTOS > PUNTO DE VENTA DE CAJA > Solicitar CAE", "Tome nota del error y comuníquese con el Soporte Técnico de Belletec Software.", Nothing)
            Return -1
        End Try

        Return result.CbteNro

    End Function

End Class
