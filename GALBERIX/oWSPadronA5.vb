Imports Fenix_Datos_GT

''' <summary>
''' Shared entry point for the taxpayer register (scope A5). URL must be set and Init must run
''' before any query.
''' </summary>
Public Class oWSPadronA5

    Public Shared URL As String

    Public Shared oLoginTicketPadronA5 As FE.ClassLoginTicket

    ''' <summary>
    ''' Loads the stored ticket of the register service.
    ''' </summary>
    Public Shared Sub Init()
        oLoginTicketPadronA5 = New FE.ClassLoginTicket(oTICKET_PERSONA_A5.SELECT_TICKET())
    End Sub

    ''' <summary>
    ''' After this, Init must run again before any query.
    ''' </summary>
    Public Shared Sub Terminar()
        oLoginTicketPadronA5 = Nothing
    End Sub

    ''' <summary>
    ''' A new ticket is requested only once the current one has expired; it is saved through
    ''' oTICKET_PERSONA_A5.UPDATE.
    ''' </summary>
    Public Shared Function GetLoginTiket() As FE.ClassLoginTicket
        If oLoginTicketPadronA5.ExpirationTime < Date.Now Then
            oTICKET_PERSONA_A5.UPDATE(oLoginTicketPadronA5.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_PADRON_A5))
        End If
        Return oLoginTicketPadronA5
    End Function

    ''' <summary>
    ''' The register's data of a CUIT (dashes and spaces are ignored). The query is made on behalf
    ''' of the registered company; a CUIT that the register does not hold raises the service's
    ''' fault.
    ''' </summary>
    Public Shared Function ObtenerDatos(ByVal cuit As String) As FE.WSPadronA5.personaReturn
        Dim ticket As FE.ClassLoginTicket = GetLoginTiket()
        Dim ws As New FE.WSPadronA5.PersonaServiceA5
        ws.Url = URL
        Return ws.getPersona_v2(ticket.Token, ticket.Sign,
                                Long.Parse(oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)),
                                Long.Parse(cuit.Replace("-", "").Replace(" ", "")))
    End Function

End Class
