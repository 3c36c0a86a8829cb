' Wraps calls to the FECred web service client in shared members that share one login ticket and
' the URL field. Init must run first, because the other members read the ticket it builds from the
' stored one. After Terminar, those members throw NullReferenceException until Init runs again.
' Each query gets the ticket through GetLoginTiket, copies its token, its sign and the represented
' CUIT into an auth request, points a new client at URL and calls the service.
Imports Fenix_Datos_GT
Imports FE
Imports System.Net.WebRequestMethods
Public Class oWSFECred
    ''' <summary>
    ''' Every new service client reads this value, so it must be set before the first call.
    ''' </summary>
    Public Shared URL As String
    Public Shared oLoginTicketWSFECred As ClassLoginTicket

    Public Shared Sub Init()
        oLoginTicketWSFECred = New ClassLoginTicket(oTICKET_FECRED.SELECT_TICKET())
    End Sub
    Public Shared Function FEDummy() As WSFECred.DummyResponseType
        Dim res_WSFECred As WSFECred.FECredService
        Dim results As WSFECred.DummyResponseType

        Try
            results = Nothing
            res_WSFECred = New WSFECred.FECredService()
            res_WSFECred.Url = URL
            results = res_WSFECred.dummy()

        Catch
            ' Rethrows the original exception unchanged; the Finally only drops the local client
            ' reference.
            Throw

        Finally
            res_WSFECred = Nothing
        End Try

        Return (results)

    End Function
    Public Shared Function GetLoginTiket() As ClassLoginTicket
        ' Compares against local time. On expiry, the renewal response is stored through
        ' oTICKET_FECRED.UPDATE, and the same shared instance is returned in both cases.
        If oLoginTicketWSFECred.ExpirationTime < Date.Now Then
            oTICKET_FECRED.UPDATE(oLoginTicketWSFECred.ObtenerLoginTicketResponse(FE.CONST_SERVICIO_FECRED))

        End If
        Return oLoginTicketWSFECred
    End Function

    Public Shared Sub ClearLoginTicket()
        oLoginTicketWSFECred.ClearTicket()
    End Sub
    Public Shared Sub Terminar()
        oLoginTicketWSFECred = Nothing
    End Sub



    Public Shared Function ConsultarMontoObligadoRecepcion(ByVal cuit As String, fecha As DateTime) As WSFECred.ConsultarMontoObligadoRecepcionReturnType
        Dim loginTiket As ClassLoginTicket
        Dim res_WSFECred As New WSFECred.FECredService
        Dim authRequest As New WSFECred.AuthRequestType

        loginTiket = GetLoginTiket()
        authRequest.token = loginTiket.Token
        authRequest.sign = loginTiket.Sign
        ' The represented CUIT comes from the table lookup, not from the cuit argument. Long.Parse
        ' throws on non-numeric or out-of-range text.
        authRequest.cuitRepresentada = Long.Parse(oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        res_WSFECred.Url = URL
        Return res_WSFECred.consultarMontoObligadoRecepcion(authRequest, Long.Parse(cuit), fecha)

        'Consultar Montos obligados de Recepcion de CreditoFiscal 
        'Devuelve el listado de Mipymes con el monto anual de ventas utilizado por los Agentes de Retencion del IVA 
        'para identificar las operaciones sujetas a la Factura de Credito Electronica MiPyME.

    End Function

    Public Shared Function ConsultarComprobantes(ByVal cuit As String, cuit_comprador As String, tipo_comprobante_afip As Short) As WSFECred.ConsultarCmpReturnType

        Dim loginTiket As ClassLoginTicket
        Dim res_WSFECred As New WSFECred.FECredService
        Dim authRequest As New WSFECred.AuthRequestType

        loginTiket = GetLoginTiket()
        authRequest.token = loginTiket.Token
        authRequest.sign = loginTiket.Sign
        authRequest.cuitRepresentada = Long.Parse(oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        res_WSFECred.Url = URL
        Dim rolx As WSFECred.RolSimpleType
        rolx = Nothing
        ' The role is fixed to seller for every query.
        rolx = WSFECred.RolSimpleType.Vendedor

        ' Buyer CUIT, document type and the Pendiente state are each followed by True; the
        ' remaining arguments pass False with zero or Nothing.
        Return res_WSFECred.consultarComprobantes(authRequest, rolx,
                                                  Long.Parse(cuit_comprador), True,
                                                  tipo_comprobante_afip, True,
                                                  WSFECred.EstadoCmpSimpleType.Pendiente,
                                                  False, Nothing,
                                                  0L, False,
                                                  Nothing, False,
                                                  0S, False)

    End Function

End Class
