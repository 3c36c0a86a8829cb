' Settings shared by the tax authority's web-service proxies: the login-ticket service address,
' the station's certificate, the proxy server and the company's CUIT. GALBERIX.oDriverWSAfip.Init fills them.
Imports System.Net
Imports System.Security.Cryptography.X509Certificates

Public Module Module1

    Public Const CONST_SERVICIO_WSFE As String = "wsfe"
    Public Const CONST_SERVICIO_FECRED As String = "wsfecred"
    Public Const CONST_SERVICIO_PADRON_A5 As String = "ws_sr_constancia_inscripcion"

    Public URLWSAA As String = ""
    Public CERTIFICADO_X509 As X509Certificate2
    Public PASSWORD_CERTIFICADO_X509 As String = ""
    Public PROXY_URI As String = ""
    Public PROXY_USER As String = ""
    Public PROXY_PASSWORD As String = ""
    Public CUIT As String = ""

    ''' <summary>
    ''' The web proxy that every service call goes through, or Nothing when PROXY_URI is empty.
    ''' </summary>
    Friend Function ProxyWeb() As IWebProxy
        If String.IsNullOrEmpty(PROXY_URI) Then Return Nothing
        Dim proxy As New WebProxy(PROXY_URI)
        If Not String.IsNullOrEmpty(PROXY_USER) Then
            proxy.Credentials = New NetworkCredential(PROXY_USER, PROXY_PASSWORD)
        End If
        Return proxy
    End Function

    ''' <summary>
    ''' A service address as stored may be the WSDL address; calls go to the service itself.
    ''' </summary>
    Friend Function SinWSDL(ByVal url As String) As String
        If url Is Nothing Then Return Nothing
        Dim i As Integer = url.IndexOf("?wsdl", StringComparison.OrdinalIgnoreCase)
        If i >= 0 Then Return url.Substring(0, i)
        Return url
    End Function

End Module
