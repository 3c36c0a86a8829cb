' Stand-in of the authentication service WSAA (LoginCms): checks the CMS-signed access request and
' issues a token and sign for the service it names, valid 12 hours.
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Text.RegularExpressions

Public Class Credencial
    Public Sign As String
    Public Servicio As String
    Public Cuit As Long
    Public Vence As DateTimeOffset
End Class

Public Module Wsaa
    Public ReadOnly NS As XNamespace = "http://wsaa.view.sua.dvadac.desein.afip.gov"
    Public ReadOnly Servicios As String() = {"wsfe", "wsfecred", "ws_sr_constancia_inscripcion"}
    Private ReadOnly Tickets As New Dictionary(Of String, Credencial)

    Public Function Atender(op As XElement) As XElement
        If op.Name.LocalName <> "loginCms" Then Throw New FaultException("Operacion desconocida " & op.Name.LocalName)
        Dim cms As New SignedCms()
        Try
            cms.Decode(Convert.FromBase64String(Valor(op, "in0")))
            ' CheckSignature(True) verifies only the signature and skips certificate chain
            ' validation, so a self-signed certificate passes. The real service accepts only
            ' certificates issued by its own authority.
            cms.CheckSignature(True)
        Catch ex As Exception
            Throw New FaultException("ns1:cms.bad: No se ha podido validar la firma del CMS (" & ex.Message & ")")
        End Try
        Dim certificado = cms.SignerInfos(0).Certificate
        Dim m = Regex.Match(certificado.Subject, "SERIALNUMBER=CUIT (\d{11})", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New FaultException("ns1:cms.cert.untrusted: El certificado no indica una CUIT (SERIALNUMBER=CUIT nnnnnnnnnnn)")
        Dim ahora As DateTimeOffset = DateTimeOffset.Now
        If certificado.NotAfter < ahora.LocalDateTime OrElse certificado.NotBefore > ahora.LocalDateTime Then
            Throw New FaultException("ns1:cms.cert.expired: Certificado expirado")
        End If

        Dim tra As XDocument = XDocument.Parse(Text.Encoding.UTF8.GetString(cms.ContentInfo.Content))
        Dim header = Hijo(tra.Root, "header")
        Dim servicio As String = Valor(tra.Root, "service")
        ' Any CUIT may get a ticket for the three listed services. The real service also requires
        ' that the certificate be associated with the requested service.
        If Not Servicios.Contains(servicio) Then Throw New FaultException("ns1:coe.notAuthorized: Computador no autorizado a acceder al servicio " & servicio)
        Dim generado = DateTimeOffset.Parse(Valor(header, "generationTime"), CultureInfo.InvariantCulture)
        Dim expira = DateTimeOffset.Parse(Valor(header, "expirationTime"), CultureInfo.InvariantCulture)
        If generado > ahora OrElse expira < ahora Then Throw New FaultException("ns1:xml.generationTime.invalid: generationTime o expirationTime fuera de rango")

        ' A new ticket is issued on every call. The real service refuses a new one while a valid
        ' ticket for the same service still exists.
        Dim token As String = Convert.ToBase64String(RandomNumberGenerator.GetBytes(48))
        Dim sign As String = Convert.ToBase64String(RandomNumberGenerator.GetBytes(32))
        Dim vence As DateTimeOffset = ahora.AddHours(12)
        Tickets(token) = New Credencial With {.Sign = sign, .Servicio = servicio, .Cuit = Long.Parse(m.Groups(1).Value), .Vence = vence}

        Dim ta As New XElement("loginTicketResponse", New XAttribute("version", "1.0"),
            New XElement("header",
                New XElement("source", "CN=wsaahomo, O=AFIP, C=AR"),
                New XElement("destination", certificado.Subject),
                New XElement("uniqueId", CUInt(Tickets.Count)),
                New XElement("generationTime", ahora.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz", CultureInfo.InvariantCulture)),
                New XElement("expirationTime", vence.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz", CultureInfo.InvariantCulture))),
            New XElement("credentials", New XElement("token", token), New XElement("sign", sign)))
        Return New XElement(NS + "loginCmsResponse", New XElement(NS + "loginCmsReturn",
            "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & ta.ToString(SaveOptions.DisableFormatting)))
    End Function

    ''' <summary>
    ''' The CUIT of the certificate that obtained token and sign for the service, or an error text.
    ''' </summary>
    Public Function Validar(token As String, sign As String, servicio As String, ByRef cuit As Long) As String
        Dim c As Credencial = Nothing
        If token Is Nothing OrElse Not Tickets.TryGetValue(token, c) OrElse c.Sign <> sign Then Return "ValidacionDeToken: Error al verificar hash: VerificacionDeHash: Token o Sign invalidos"
        If c.Servicio <> servicio Then Return "ValidacionDeToken: el token no corresponde al servicio " & servicio
        If c.Vence < DateTimeOffset.Now Then Return "ValidacionDeToken: token expirado"
        cuit = c.Cuit
        Return Nothing
    End Function
End Module
