' The login ticket of the tax authority's authentication service (WSAA): the signed access request
' (TRA) sent with the station's certificate, and the token and sign it returns for one service.
Imports System.Globalization
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' A ticket as the database stores it (TICKET_FE, TICKET_FECRED, ...).
''' </summary>
Public Class wdClassLoginTicket
    Public UniqueId As UInteger
    Public GenerationTime As Date
    Public ExpirationTime As Date
    Public Sign As String = ""
    Public Token As String = ""
    Public TicketRespuesta As String = ""
End Class

Public Class ClassLoginTicket

    Public UniqueId As UInteger
    Public GenerationTime As Date
    Public ExpirationTime As Date
    Public Sign As String = ""
    Public Token As String = ""
    Public TicketRespuesta As String = ""

    Private Shared _globalUniqueID As UInteger = CUInt(Date.UtcNow.Subtract(New Date(2000, 1, 1)).TotalSeconds)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Starts from a stored ticket; Nothing gives an empty, expired ticket.
    ''' </summary>
    Public Sub New(ByVal ticket As wdClassLoginTicket)
        If ticket Is Nothing Then Exit Sub
        UniqueId = ticket.UniqueId
        GenerationTime = ticket.GenerationTime
        ExpirationTime = ticket.ExpirationTime
        Sign = If(ticket.Sign, "")
        Token = If(ticket.Token, "")
        TicketRespuesta = If(ticket.TicketRespuesta, "")
    End Sub

    ''' <summary>
    ''' Forgets token and sign, so the next GetLoginTiket asks for a new ticket.
    ''' </summary>
    Public Sub ClearTicket()
        UniqueId = 0
        GenerationTime = Date.MinValue
        ExpirationTime = Date.MinValue
        Sign = ""
        Token = ""
        TicketRespuesta = ""
    End Sub

    ''' <summary>
    ''' Asks WSAA (Module1.URLWSAA) for a ticket for the service, signing the request with
    ''' Module1.CERTIFICADO_X509. This ticket takes the answer, which is returned for storing.
    ''' </summary>
    Public Function ObtenerLoginTicketResponse(ByVal servicio As String) As wdClassLoginTicket
        If CERTIFICADO_X509 Is Nothing Then
            Throw New InvalidOperationException("No hay un certificado digital X509 cargado.")
        End If
        If Not CERTIFICADO_X509.HasPrivateKey Then
            Throw New InvalidOperationException("El certificado digital X509 no contiene la clave privada.")
        End If

        _globalUniqueID = CUInt(_globalUniqueID + 1UI)
        Dim ahora As DateTimeOffset = DateTimeOffset.Now
        Dim tra As New XDocument(
            New XElement("loginTicketRequest", New XAttribute("version", "1.0"),
                New XElement("header",
                    New XElement("uniqueId", _globalUniqueID),
                    New XElement("generationTime", ahora.AddMinutes(-10).ToString("yyyy-MM-ddTHH:mm:sszzz", CultureInfo.InvariantCulture)),
                    New XElement("expirationTime", ahora.AddMinutes(10).ToString("yyyy-MM-ddTHH:mm:sszzz", CultureInfo.InvariantCulture))),
                New XElement("service", servicio)))

        Dim contenido As New ContentInfo(System.Text.Encoding.UTF8.GetBytes(tra.ToString(SaveOptions.DisableFormatting)))
        Dim cms As New SignedCms(contenido)
        Dim firmante As New CmsSigner(SubjectIdentifierType.IssuerAndSerialNumber, CERTIFICADO_X509)
        firmante.IncludeOption = X509IncludeOption.EndCertOnly
        cms.ComputeSignature(firmante)
        Dim cmsBase64 As String = Convert.ToBase64String(cms.Encode())

        Dim ws As New LoginCMSService()
        ws.Url = SinWSDL(URLWSAA)
        Dim respuesta As String = ws.loginCms(cmsBase64)

        Dim xr As XDocument = XDocument.Parse(respuesta)
        Dim header As XElement = xr.Root.Element("header")
        Dim credenciales As XElement = xr.Root.Element("credentials")
        UniqueId = UInteger.Parse(header.Element("uniqueId").Value, CultureInfo.InvariantCulture)
        GenerationTime = DateTimeOffset.Parse(header.Element("generationTime").Value, CultureInfo.InvariantCulture).LocalDateTime
        ExpirationTime = DateTimeOffset.Parse(header.Element("expirationTime").Value, CultureInfo.InvariantCulture).LocalDateTime
        Token = credenciales.Element("token").Value
        Sign = credenciales.Element("sign").Value
        TicketRespuesta = respuesta

        Return New wdClassLoginTicket With {.UniqueId = UniqueId, .GenerationTime = GenerationTime, .ExpirationTime = ExpirationTime,
                                            .Sign = Sign, .Token = Token, .TicketRespuesta = TicketRespuesta}
    End Function

End Class

''' <summary>
''' SOAP client of WSAA's LoginCms operation.
''' </summary>
<WebServiceBinding(Name:="LoginCmsSoapBinding", [Namespace]:=LoginCMSService.NS)>
Friend Class LoginCMSService
    Inherits SoapHttpClientProtocol

    Friend Const NS As String = "http://wsaa.view.sua.dvadac.desein.afip.gov"

    Public Sub New()
        Dim p = ProxyWeb()
        If p IsNot Nothing Then Me.Proxy = p
    End Sub

    <SoapDocumentMethod("", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
    Public Function loginCms(ByVal in0 As String) As <XmlElement("loginCmsReturn")> String
        Dim results() As Object = Me.Invoke("loginCms", New Object() {in0})
        Return CStr(results(0))
    End Function
End Class
