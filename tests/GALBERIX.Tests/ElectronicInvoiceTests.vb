Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports Xunit

' The tax authority's web services as the program calls them (FE proxies, login ticket signed with
' a certificate made for the test) and the update check, against the AfipServices stand-in on
' 127.0.0.1:8089. The fixture starts the stand-in when nothing listens there.
Public Class AfipServicesFixture
    Implements IDisposable

    Public Const BASE As String = "http://127.0.0.1:8089"
    Public Const CUIT_EMISOR As String = "20111111112"
    Private ReadOnly proceso As Process

    Public Sub New()
        If Not Escucha() Then
            Dim dll As String = BuscarStandIn()
            proceso = Process.Start(New ProcessStartInfo("dotnet", """" & dll & """ 8089") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim limite As Date = Date.Now.AddSeconds(30)
            While Not Escucha()
                If Date.Now > limite Then Throw New TimeoutException("AfipServices no arrancó en " & BASE)
                Threading.Thread.Sleep(200)
            End While
        End If
        FE.Module1.URLWSAA = BASE & "/ws/services/LoginCms?WSDL"
        FE.Module1.CUIT = CUIT_EMISOR
        FE.Module1.CERTIFICADO_X509 = CrearCertificado()
    End Sub

    Private Shared Function Escucha() As Boolean
        Try
            Using c As New TcpClient()
                c.Connect("127.0.0.1", 8089)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Private Shared Function BuscarStandIn() As String
        Dim dir As DirectoryInfo = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While dir IsNot Nothing
            Dim bin As String = Path.Combine(dir.FullName, "stubs", "AfipServices", "bin")
            If Directory.Exists(bin) Then
                Dim dlls = Directory.GetFiles(bin, "AfipServices.dll", SearchOption.AllDirectories)
                If dlls.Length > 0 Then Return dlls(0)
            End If
            dir = dir.Parent
        End While
        Throw New FileNotFoundException("Compile stubs/AfipServices (dotnet build) antes de las pruebas.")
    End Function

    ''' <summary>
    ''' A self-signed certificate for the issuing CUIT, with its key, as the station would hold it.
    ''' </summary>
    Private Shared Function CrearCertificado() As X509Certificate2
        Dim tmp As String = Path.Combine(Path.GetTempPath(), "fe-cert-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(tmp)
        Try
            Openssl("req -x509 -newkey rsa:2048 -nodes -keyout k.pem -out c.pem -days 30 -subj ""/CN=estacion/serialNumber=CUIT " & CUIT_EMISOR & """", tmp)
            Openssl("pkcs12 -export -in c.pem -inkey k.pem -out c.pfx -passout pass:prueba -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1", tmp)
            Return New X509Certificate2(File.ReadAllBytes(Path.Combine(tmp, "c.pfx")), "prueba", X509KeyStorageFlags.Exportable)
        Finally
            Directory.Delete(tmp, True)
        End Try
    End Function

    Private Shared Sub Openssl(ByVal argumentos As String, ByVal carpeta As String)
        Using p As Process = Process.Start(New ProcessStartInfo("openssl", argumentos) With {.WorkingDirectory = carpeta, .UseShellExecute = False, .RedirectStandardError = True})
            p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("openssl " & argumentos)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If proceso IsNot Nothing AndAlso Not proceso.HasExited Then
            proceso.Kill()
            proceso.WaitForExit()
        End If
    End Sub
End Class

Public Class ElectronicInvoiceTests
    Implements IClassFixture(Of AfipServicesFixture)

    Private Const FACTURA_B As Integer = 6

    Public Sub New(ByVal fixture As AfipServicesFixture)
    End Sub

    Private Shared Function Servicio() As FE.Wsfev1v4.Service
        Return New FE.Wsfev1v4.Service With {.Url = AfipServicesFixture.BASE & "/wsfev1/service.asmx"}
    End Function

    Private Shared Function Auth(ByVal servicioWSAA As String) As FE.Wsfev1v4.FEAuthRequest
        Dim ticket As New FE.ClassLoginTicket(New FE.wdClassLoginTicket)
        ticket.ObtenerLoginTicketResponse(servicioWSAA)
        Return New FE.Wsfev1v4.FEAuthRequest With {.Token = ticket.Token, .Sign = ticket.Sign, .Cuit = Long.Parse(AfipServicesFixture.CUIT_EMISOR)}
    End Function

    Private Shared Function Ultimo(ByVal auth As FE.Wsfev1v4.FEAuthRequest, ByVal ptoVta As Integer) As Integer
        Return Servicio().FECompUltimoAutorizado(auth, ptoVta, FACTURA_B).CbteNro
    End Function

    ' A consumer invoice B as oWSFEV1.FECAESolicitar builds it: 100 net at 21% VAT.
    Private Shared Function Factura(ByVal ptoVta As Integer, ByVal numero As Long, ByVal total As Double) As FE.Wsfev1v4.FECAERequest
        Dim det As New FE.Wsfev1v4.FECAEDetRequest With {
            .Concepto = 1, .DocTipo = 96, .DocNro = 28111222, .CbteDesde = numero, .CbteHasta = numero,
            .CbteFch = Format(Date.Today, "yyyyMMdd"), .ImpTotal = total, .ImpNeto = 100, .ImpIVA = 21,
            .FchServDesde = "", .FchServHasta = "", .FchVtoPago = "", .MonId = "PES", .MonCotiz = 1, .MonCotizSpecified = True,
            .CondicionIVAReceptorId = 5, .CondicionIVAReceptorIdSpecified = True,
            .Iva = {New FE.Wsfev1v4.AlicIva With {.Id = 5, .BaseImp = 100, .Importe = 21}}}
        Return New FE.Wsfev1v4.FECAERequest With {
            .FeCabReq = New FE.Wsfev1v4.FECAECabRequest With {.CantReg = 1, .PtoVta = ptoVta, .CbteTipo = FACTURA_B},
            .FeDetReq = {det}}
    End Function

    <Fact>
    Public Sub Factura_autorizada_recibe_CAE_y_el_ultimo_numero_la_sigue()
        Dim a = Auth(FE.Module1.CONST_SERVICIO_WSFE)
        Dim anterior As Integer = Ultimo(a, 21)

        Dim r As FE.Wsfev1v4.FECAEResponse = Servicio().FECAESolicitar(a, Factura(21, anterior + 1, 121))

        Assert.Equal("A", r.FeCabResp.Resultado)
        Assert.Equal(14, r.FeDetResp(0).CAE.Length)
        Assert.Equal(Format(Date.Today.AddDays(10), "yyyyMMdd"), r.FeDetResp(0).CAEFchVto)
        Assert.Equal(anterior + 1, Ultimo(a, 21))

        Dim consulta = Servicio().FECompConsultar(a, New FE.Wsfev1v4.FECompConsultaReq With {.PtoVta = 21, .CbteTipo = FACTURA_B, .CbteNro = anterior + 1})
        Assert.Equal(r.FeDetResp(0).CAE, consulta.ResultGet.CodAutorizacion)
        Assert.Equal(121.0, DirectCast(consulta.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTotal)
        Assert.Equal(5, consulta.ResultGet.Iva(0).Id)
    End Sub

    <Fact>
    Public Sub Numero_que_no_sigue_al_ultimo_es_rechazado_y_no_avanza()
        Dim a = Auth(FE.Module1.CONST_SERVICIO_WSFE)
        Dim anterior As Integer = Ultimo(a, 22)

        Dim r = Servicio().FECAESolicitar(a, Factura(22, anterior + 2, 121))

        Assert.Equal("R", r.FeCabResp.Resultado)
        Assert.Contains(r.FeDetResp(0).Observaciones, Function(o) o.Code = 10016)
        Assert.Equal(anterior, Ultimo(a, 22))
    End Sub

    <Fact>
    Public Sub Total_que_no_es_la_suma_de_sus_importes_es_rechazado()
        Dim a = Auth(FE.Module1.CONST_SERVICIO_WSFE)

        Dim r = Servicio().FECAESolicitar(a, Factura(23, Ultimo(a, 23) + 1, 120))

        Assert.Equal("R", r.FeDetResp(0).Resultado)
        Assert.Contains(r.FeDetResp(0).Observaciones, Function(o) o.Code = 10048)
    End Sub

    <Fact>
    Public Sub Ticket_de_otro_servicio_no_autoriza_facturas()
        Dim a = Auth(FE.Module1.CONST_SERVICIO_FECRED)

        Dim r = Servicio().FECompUltimoAutorizado(a, 24, FACTURA_B)

        Assert.Equal(600, r.Errors(0).Code)
    End Sub

    <Fact>
    Public Sub Sin_certificado_no_se_pide_ticket()
        Dim certificado = FE.Module1.CERTIFICADO_X509
        FE.Module1.CERTIFICADO_X509 = Nothing
        Try
            Dim ticket As New FE.ClassLoginTicket()
            Assert.Throws(Of InvalidOperationException)(Sub() ticket.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_WSFE))
        Finally
            FE.Module1.CERTIFICADO_X509 = certificado
        End Try
    End Sub

    Private Shared Function Padron() As FE.WSPadronA5.PersonaServiceA5
        Return New FE.WSPadronA5.PersonaServiceA5 With {.Url = AfipServicesFixture.BASE & "/sr-padron/webservices/personaServiceA5"}
    End Function

    <Fact>
    Public Sub Cuit_del_padron_trae_nombre_domicilio_y_condicion_de_iva()
        Dim t As New FE.ClassLoginTicket()
        t.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_PADRON_A5)

        Dim p As FE.WSPadronA5.personaReturn = Padron().getPersona_v2(t.Token, t.Sign, Long.Parse(AfipServicesFixture.CUIT_EMISOR), 30711111111L)

        Assert.Equal("DISTRIBUIDORA EJEMPLO SA", p.datosGenerales.razonSocial)
        Assert.Equal(30711111111L, p.datosGenerales.idPersona)
        Assert.Equal("ACTIVO", p.datosGenerales.estadoClave)
        Assert.Equal("3360", p.datosGenerales.domicilioFiscal.codPostal)
        Assert.Equal(19, p.datosGenerales.domicilioFiscal.idProvincia)
        Assert.Null(p.datosMonotributo)
        Assert.Contains(p.datosRegimenGeneral.impuesto, Function(i) i.idImpuesto = 30)
    End Sub

    <Fact>
    Public Sub Cuit_que_el_padron_no_tiene_es_un_error()
        Dim t As New FE.ClassLoginTicket()
        t.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_PADRON_A5)

        Dim ex = Assert.Throws(Of SoapException)(Function() Padron().getPersona_v2(t.Token, t.Sign, Long.Parse(AfipServicesFixture.CUIT_EMISOR), 20999999995L))

        Assert.Contains("No existe persona", ex.Message)
    End Sub

    <Fact>
    Public Sub Consulta_de_actualizacion_da_la_version_mas_reciente_y_lo_nuevo()
        Dim ws As New GALBERIX.wsVERSIONES.VERSIONES With {.Url = AfipServicesFixture.BASE & "/VERSIONES.asmx", .Timeout = 5000}

        Assert.Equal("1.0.1.0", ws.VersionGT())
        Assert.Equal(New Date(2026, 6, 30), ws.FechaVersionGT())
        Dim nuevas As String() = ws.ResumenVersionGTPreciso("1.0.0.0")
        Assert.Single(nuevas)
        Assert.StartsWith("1.0.1.0", nuevas(0))
    End Sub

End Class
