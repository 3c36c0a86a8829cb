' Wraps the electronic-invoicing web service client (FE.Wsfev1v4) behind shared methods, each of
' which builds a new Service pointed at the shared URL. Init loads the stored login ticket into
' oLoginTicket. Every authenticated call goes through FEAuthRequest, which refreshes an expired
' ticket through GetLoginTiket and pairs its token and sign with the company CUIT. FECAESolicitar
' sends one voucher for authorization and, like FECompConsultar, rewrites the shared error table
' in mWSFEV1_respuesta from the reply. URL must be set and Init called before any authenticated
' call, and after Terminar drops the ticket, Init is needed again.
Imports FE
Imports Fenix_Datos_GT

Public Class oWSFEV1

    ''' <summary>
    ''' Endpoint assigned to every Service instance created here; nothing in this class sets it, so
    ''' callers must assign it before the first request.
    ''' </summary>
    Public Shared URL As String

    ''' <summary>
    ''' Shared by all calls; it is Nothing until Init and again after Terminar, and the methods that
    ''' use it do not check for that.
    ''' </summary>
    Public Shared oLoginTicket As FE.ClassLoginTicket

    Public Shared Sub Init()
        Dim wdClassLoginTicket As FE.wdClassLoginTicket

        ' Starts from the ticket persisted through oTICKET_FE, so a ticket that has not expired is
        ' reused without a new login.
        wdClassLoginTicket = oTICKET_FE.SELECT_TICKET()

        oLoginTicket = New FE.ClassLoginTicket(wdClassLoginTicket)
    End Sub

    Public Shared Sub Terminar()
        oLoginTicket = Nothing
    End Sub

    ''' <summary>
    ''' Calls the service's dummy method, which takes no credentials, so it needs URL to be set but
    ''' not Init.
    ''' </summary>
    Public Shared Function FEDummy() As FE.Wsfev1v4.DummyResponse

        Dim c As New FE.Wsfev1v4.Service
        ' inicializa servicio
        c.Url = URL

        Return c.FEDummy

    End Function

    Public Shared Sub ClearLoginTicket()
        oLoginTicket.ClearTicket()
    End Sub

    Public Shared Function GetLoginTiket() As FE.ClassLoginTicket
        ' Refreshes only after the expiration time has passed, saving the new login response for
        ' the WSFE service through oTICKET_FE.UPDATE. The same oLoginTicket object is returned
        ' either way.
        If oLoginTicket.ExpirationTime < Date.Now Then
            oTICKET_FE.UPDATE(oLoginTicket.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_WSFE))
        End If

        Return oLoginTicket
    End Function


    Public Shared Function FEAuthRequest() As FE.Wsfev1v4.FEAuthRequest
        GetLoginTiket()
        ' The CUIT string of the current company record is parsed to Long, so it must hold digits
        ' only.
        Return New FE.Wsfev1v4.FEAuthRequest With {.Token = oLoginTicket.Token, .Sign = oLoginTicket.Sign, .Cuit = Long.Parse(oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))}
    End Function

    Public Shared Function FECAESolicitar(ByVal PtoVta As Integer, ByVal CbteTipo As Integer, ByVal concepto As Integer, ByVal DocTipo As Integer, ByVal DocNro As Long, ByVal CbteNumero As Long, ByVal CbteFch As String, ByVal impTotal As Decimal, ByVal ImpTotConc As Decimal, ByVal ImpNeto As Decimal, ByVal ImpOpEx As Decimal, ByVal ImpTrib As Decimal, ByVal ImpIVA As Decimal, ByVal FchServDesde As String, ByVal FchServHasta As String, ByVal FchVtoPago As String, ByVal MonId As String, ByVal MonCotiz As Double, ByVal CondicionIVAReceptorId As Integer, ByVal dtCbtesAsoc As FE.DataSetLotes.CBTESASOCDataTable, ByVal AlicIva() As FE.Wsfev1v4.AlicIva, ByVal Tributos() As FE.Wsfev1v4.Tributo, ByVal Opcionales() As FE.Wsfev1v4.Opcional) As FE.Wsfev1v4.FECAEResponse

        Dim c As New FE.Wsfev1v4.Service()
        ' inicializa servicio
        c.Url = URL

        oTIPOS_COMPROBANTE.SELECT_LETRA(oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CbteTipo))

        ''Primero creamos los datos del encabezado de la factura

        Dim FeCAECabReq As New FE.Wsfev1v4.FECAECabRequest() ' cabecera de la factura

        ' Exactly one voucher goes in each request: CantReg is 1, the detail array below has a
        ' single slot, and CbteDesde and CbteHasta are both set to CbteNumero.
        FeCAECabReq.CantReg = 1
        FeCAECabReq.CbteTipo = CbteTipo 'TIPO FACTURA (FACTURA, NOTA DE CREDITO, NOTA DE DEBITO) 
        FeCAECabReq.PtoVta = PtoVta

        ''Segundo creamos los datos del detalle de la factura
        ''ahora creamos el detalle del comprobante
        Dim FeCAEDetReq(0 To 0) As FE.Wsfev1v4.FECAEDetRequest
        Dim FeCAEDetReq1 As New FE.Wsfev1v4.FECAEDetRequest

        With FeCAEDetReq1
            .Concepto = concepto   'BIENES Y SERVICIOS, BIENES O SERVICIOS
            .DocTipo = DocTipo   ' TIPO DNI CUIT CUIL Etc
            .DocNro = DocNro   ' NUMERO DNI CUIT CUIL Etc
            .CbteDesde = CbteNumero ' NUMERACION EN RANGO (@cbtedesde y @cbtehasta)
            .CbteHasta = CbteNumero
            .CbteFch = CbteFch   'FECHA FACTURA
            .ImpTotal = impTotal 'TOTAL DE LA VENTA (@imp_total, @imp_neto, @imptoconc, @imp_op_ex + @imp_trib + @imp_iva)
            .ImpTotConc = ImpTotConc
            .ImpNeto = ImpNeto
            .ImpOpEx = ImpOpEx 'IMPORTE DE OPERACIONES EXENTAS (SUMATORIA IVA 03)
            .ImpTrib = ImpTrib ' IMPUESTOS QUE NO SON IVA
            .ImpIVA = ImpIVA 'IMPORTE DE IVA (SUMATORIA DE MONTOS IVA) 
            .FchServDesde = FchServDesde 'SOLO CON CONCEPTO DE SERVICIOS
            .FchServHasta = FchServHasta 'SOLO CON CONCEPTO DE SERVICIOS
            .FchVtoPago = FchVtoPago 'SOLO CON CONCEPTO DE SERVICIOS
            .MonId = MonId 'Nomenclatura Moneda 
            .MonCotiz = MonCotiz 'COTIZACION DE MONEDA USADA
            ' Optional value-type members are serialized only when their Specified flag is True,
            ' so without these lines the receptor condition and the exchange rate would be left
            ' out of the request.
            .CondicionIVAReceptorIdSpecified = True
            .CondicionIVAReceptorId = CondicionIVAReceptorId 'CONDICION FRENTE AL IVA DEL RECEPTOR
            .MonCotizSpecified = True

            ' comprobantes asociados
            If dtCbtesAsoc.Rows.Count > 0 Then
                Dim cbtes_asoc(dtCbtesAsoc.Rows.Count - 1) As FE.Wsfev1v4.CbteAsoc

                For i As Integer = 0 To dtCbtesAsoc.Count - 1
                    Dim c_a As New FE.Wsfev1v4.CbteAsoc
                    c_a.Tipo = CShort(dtCbtesAsoc(i).Item("Tipo"))
                    c_a.PtoVta = dtCbtesAsoc(i).Item("PtoVta")
                    c_a.Nro = dtCbtesAsoc(i).Item("Nro")
                    c_a.Cuit = dtCbtesAsoc(i).Item("CUIT").ToString
                    c_a.CbteFch = Format(dtCbtesAsoc(i).Item("FECHA"), "yyyyMMdd")

                    cbtes_asoc(i) = c_a
                Next

                .CbtesAsoc = cbtes_asoc
            End If


            ' The VAT rates, taxes and optional arrays are passed through as given, including
            ' Nothing.
            .Iva = AlicIva
            .Tributos = Tributos
            .Opcionales = Opcionales


        End With

        'Tercero agregamos los datos a la factura  
        FeCAEDetReq(0) = FeCAEDetReq1

        ''Formamos el requests
        Dim FeCAEReq As New FE.Wsfev1v4.FECAERequest()
        FeCAEReq.FeCabReq = FeCAECabReq
        FeCAEReq.FeDetReq = FeCAEDetReq

        ''Finalmente solicitamos el CAE
        Dim FeCAERes = c.FECAESolicitar(FEAuthRequest(), FeCAEReq)

        ' Both shared results are reset before the reply is read, so after this call they describe
        ' only this request.
        dtErroresFECAEResponse.Rows.Clear()
        ResultadoFECAEResponse = ""


        If Not IsNothing(FeCAERes) Then
            If Not IsNothing(FeCAERes.FeDetResp) Then
                ' The overall result comes from the header response but is taken only when a
                ' detail response is present; otherwise it stays empty.
                ResultadoFECAEResponse = FeCAERes.FeCabResp.Resultado
            Else
                ResultadoFECAEResponse = ""
            End If

        Else
            ResultadoFECAEResponse = ""
        End If

        If Not IsNothing(FeCAERes) Then

            ' Rows are appended in a fixed order: service errors as ERRORES, then events as
            ' EVENTOS, then observations on the single voucher as OBSERVACIONES.
            If Not IsNothing(FeCAERes.Errors) AndAlso FeCAERes.Errors.Count > 0 Then

                For i As Integer = 0 To FeCAERes.Errors.Count - 1

                    Dim oERROR As DataSetFEErroresFECAEResponse.ERRORESRow
                    oERROR = dtErroresFECAEResponse.NewERRORESRow
                    oERROR.TIPO = "ERRORES"
                    oERROR.CODIGO = FeCAERes.Errors(i).Code
                    oERROR.DESCRIPCION = FeCAERes.Errors(i).Msg

                    dtErroresFECAEResponse.Rows.Add(oERROR)
                Next

            End If

            If Not IsNothing(FeCAERes.Events) AndAlso FeCAERes.Events.Count > 0 Then
                For i As Integer = 0 To FeCAERes.Events.Count - 1

                    Dim oERROR As DataSetFEErroresFECAEResponse.ERRORESRow
                    oERROR = dtErroresFECAEResponse.NewERRORESRow
                    oERROR.TIPO = "EVENTOS"
                    oERROR.CODIGO = FeCAERes.Events(i).Code
                    oERROR.DESCRIPCION = FeCAERes.Events(i).Msg

                    dtErroresFECAEResponse.Rows.Add(oERROR)
                Next
            End If
        End If

        If Not FeCAERes.FeDetResp Is Nothing AndAlso FeCAERes.FeDetResp.Count > 0 AndAlso Not IsNothing(FeCAERes.FeDetResp(0).Observaciones) AndAlso FeCAERes.FeDetResp(0).Observaciones.Count > 0 Then
            For i As Integer = 0 To FeCAERes.FeDetResp(0).Observaciones.Count - 1
                Dim oERROR As DataSetFEErroresFECAEResponse.ERRORESRow

                oERROR = dtErroresFECAEResponse.NewERRORESRow
                oERROR.TIPO = "OBSERVACIONES"
                oERROR.CODIGO = FeCAERes.FeDetResp(0).Observaciones(i).Code
                ' The voucher number is appended to the message, so an observation on voucher 125
                ' reads "<message> en el comprobante 125".
                oERROR.DESCRIPCION = FeCAERes.FeDetResp(0).Observaciones(i).Msg & " en el comprobante " & FeCAERes.FeDetResp(0).CbteDesde

                dtErroresFECAEResponse.Rows.Add(oERROR)
            Next

        End If

        Return FeCAERes

    End Function

    Public Shared Function FECompConsultar(ByVal oFECompConsultaReq As FE.Wsfev1v4.FECompConsultaReq) As FE.Wsfev1v4.FECompConsultaResponse

        Dim c As New FE.Wsfev1v4.Service
        Dim FeConsultaRes As FE.Wsfev1v4.FECompConsultaResponse
        c.Url = URL

        FeConsultaRes = c.FECompConsultar(FEAuthRequest(), oFECompConsultaReq)

        ' Only the error table is reset here; ResultadoFECAEResponse keeps the value from the last
        ' FECAESolicitar call.
        dtErroresFECAEResponse.Rows.Clear()


        If Not IsNothing(FeConsultaRes) Then
            If Not IsNothing(FeConsultaRes.Errors) AndAlso FeConsultaRes.Errors.Count > 0 Then
                For i As Integer = 0 To FeConsultaRes.Errors.Count - 1

                    Dim oERROR As DataSetFEErroresFECAEResponse.ERRORESRow
                    oERROR = dtErroresFECAEResponse.NewERRORESRow
                    oERROR.TIPO = "ERRORES"
                    oERROR.CODIGO = FeConsultaRes.Errors(i).Code
                    oERROR.DESCRIPCION = FeConsultaRes.Errors(i).Msg

                    dtErroresFECAEResponse.Rows.Add(oERROR)
                Next
            End If

            If Not IsNothing(FeConsultaRes.Events) AndAlso FeConsultaRes.Events.Count > 0 Then
                For i As Integer = 0 To FeConsultaRes.Events.Count - 1

                    Dim oERROR As DataSetFEErroresFECAEResponse.ERRORESRow
                    oERROR = dtErroresFECAEResponse.NewERRORESRow
                    oERROR.TIPO = "EVENTOS"
                    oERROR.CODIGO = FeConsultaRes.Events(i).Code
                    oERROR.DESCRIPCION = FeConsultaRes.Events(i).Msg

                    dtErroresFECAEResponse.Rows.Add(oERROR)
                Next
            End If
        End If


        ' Observations come from the retrieved voucher and are labeled with its CbteDesde in the
        ' same way as in FECAESolicitar.
        If Not FeConsultaRes Is Nothing AndAlso Not FeConsultaRes.ResultGet Is Nothing AndAlso Not FeConsultaRes.ResultGet.Observaciones Is Nothing AndAlso FeConsultaRes.ResultGet.Observaciones.Count > 0 Then
            For i As Integer = 0 To FeConsultaRes.ResultGet.Observaciones.Count - 1
                Dim oERROR As DataSetFEErroresFECAEResponse.ERRORESRow

                oERROR = dtErroresFECAEResponse.NewERRORESRow
                oERROR.TIPO = "OBSERVACIONES"
                oERROR.CODIGO = FeConsultaRes.ResultGet.Observaciones(i).Code
                oERROR.DESCRIPCION = FeConsultaRes.ResultGet.Observaciones(i).Msg & " en el comprobante " & FeConsultaRes.ResultGet.CbteDesde

                dtErroresFECAEResponse.Rows.Add(oERROR)
            Next

        End If

        Return FeConsultaRes
    End Function

    Public Shared Function FECompUltimoAutorizado(ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As FE.Wsfev1v4.FERecuperaLastCbteResponse


        Dim c As New FE.Wsfev1v4.Service
        ' inicializa el servicio
        c.Url = URL


        ' Returns the raw reply without touching the shared error table, so any errors must be
        ' read from the response itself.
        Dim FeUltNro = c.FECompUltimoAutorizado(FEAuthRequest(), PtoVta, CbteTipo)

        Return FeUltNro


    End Function

End Class

''' <summary>
''' The answer of the last CAE request (oWSFEV1.FECAESolicitar): its result ("A" approved, "P"
''' partial, "R" rejected, "" none) and the errors, events and observations it carried. The
''' callers that issue electronic vouchers read them right after the request.
''' </summary>
Public Module mWSFEV1_respuesta
    ''' <summary>
    ''' Filled by FECAESolicitar and FECompConsultar with one row per error, event or observation;
    ''' FECompUltimoAutorizado does not touch it.
    ''' </summary>
    Public dtErroresFECAEResponse As New DataSetFEErroresFECAEResponse.ERRORESDataTable
    Public ResultadoFECAEResponse As String = ""
End Module
