' Exercises the tax authority's web services against a local AfipServices process on a fixed
' loopback port, first through the FE client proxies directly and then through the program's own
' screens. AfipServicesFixture is built once per test class. It starts the service process only
' when nothing already listens on the port. It also points FE.Module1 at the login endpoint, the
' issuing CUIT and a freshly generated certificate, whose PKCS#12 bytes it keeps in PFX.
' ElectronicInvoiceTests builds tickets and requests by hand. ElectronicInvoiceScreenTests creates
' a fresh database per test, stores PFX on the company and redirects the web-service row to the
' same port, so both classes depend on the fixture running first. Modal dialogs raised by the
' screens are answered by Respondedor's timer.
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

    ''' <summary>
    ''' Base address shared by the fixture, the direct proxy URLs and the TIPOS_WEBSERVICES update;
    ''' its port must match the one Escucha probes and the one passed to the started process.
    ''' </summary>
    Public Const BASE As String = "http://127.0.0.1:8089"
    ''' <summary>
    ''' Issuing CUIT, written into the certificate subject, FE.Module1.CUIT, every FEAuthRequest and
    ''' the company row that ElectronicInvoiceScreenTests inserts, so issuer and signer always
    ''' agree.
    ''' </summary>
    Public Const CUIT_EMISOR As String = "20111111112"
    ' The same certificate as the station keeps it (PKCS#12, password "prueba").
    Public Shared PFX As Byte()
    ''' <summary>
    ''' Set only when this fixture started the service itself; it stays Nothing when a process was
    ''' already listening, so Dispose then leaves that process running.
    ''' </summary>
    Private ReadOnly proceso As Process

    Public Sub New()
        ' An already listening service is reused instead of starting a second one on the same
        ' port.
        If Not Escucha() Then
            Dim dll As String = BuscarStandIn()
            ' Launched through the dotnet host with the port as its only argument; standard output
            ' is redirected but never read.
            proceso = Process.Start(New ProcessStartInfo("dotnet", """" & dll & """ 8089") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Polls the port every 200 ms for up to 30 seconds, then throws TimeoutException
            ' instead of letting each test fail on a connection error.
            Dim limite As Date = Date.Now.AddSeconds(30)
            While Not Escucha()
                If Date.Now > limite Then Throw New TimeoutException("AfipServices no arrancó en " & BASE)
                Threading.Thread.Sleep(200)
            End While
        End If
        ' Set on the shared FE module before any test runs; the tests that build an
        ' FE.ClassLoginTicket rely on these three values, and Sin_certificado_no_se_pide_ticket
        ' clears the certificate only temporarily.
        FE.Module1.URLWSAA = BASE & "/ws/services/LoginCms?WSDL"
        FE.Module1.CUIT = CUIT_EMISOR
        FE.Module1.CERTIFICADO_X509 = CrearCertificado()
    End Sub

    ''' <summary>
    ''' Reports whether a TCP connect to the port succeeds; a refused connection surfaces as
    ''' SocketException and yields False, and a successful client is closed at once by Using.
    ''' </summary>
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

    ''' <summary>
    ''' Walks up from the test assembly's folder, parent by parent, until some ancestor has
    ''' stubs/AfipServices/bin holding AfipServices.dll at any depth; the first file found wins, and
    ''' reaching the root without one throws with a build hint.
    ''' </summary>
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
        ' A uniquely named temporary folder keeps key files of repeated or parallel runs apart;
        ' the Finally deletes it with its contents even when openssl fails.
        Dim tmp As String = Path.Combine(Path.GetTempPath(), "fe-cert-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(tmp)
        Try
            ' Creates an RSA 2048 key and a self-signed certificate valid for 30 days whose
            ' subject carries the issuing CUIT in serialNumber.
            Openssl("req -x509 -newkey rsa:2048 -nodes -keyout k.pem -out c.pem -days 30 -subj ""/CN=estacion/serialNumber=CUIT " & CUIT_EMISOR & """", tmp)
            ' Packs key and certificate into PKCS#12 with the SHA1/3DES algorithms named
            ' explicitly rather than left to openssl's defaults.
            Openssl("pkcs12 -export -in c.pem -inkey k.pem -out c.pfx -passout pass:prueba -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1", tmp)
            ' The raw PKCS#12 bytes go into the shared PFX field because
            ' ElectronicInvoiceScreenTests stores them on the company row.
            PFX = File.ReadAllBytes(Path.Combine(tmp, "c.pfx"))
            ' Loaded as Exportable so the private key can be exported again from this certificate
            ' object.
            Return New X509Certificate2(PFX, "prueba", X509KeyStorageFlags.Exportable)
        Finally
            Directory.Delete(tmp, True)
        End Try
    End Function

    ''' <summary>
    ''' Runs openssl in the given folder; standard error is drained before waiting so a full pipe
    ''' cannot stall the child, and a non-zero exit code throws with the arguments.
    ''' </summary>
    Private Shared Sub Openssl(ByVal argumentos As String, ByVal carpeta As String)
        Using p As Process = Process.Start(New ProcessStartInfo("openssl", argumentos) With {.WorkingDirectory = carpeta, .UseShellExecute = False, .RedirectStandardError = True})
            p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("openssl " & argumentos)
        End Using
    End Sub

    ''' <summary>
    ''' Kills only a process this fixture started, then waits for it so the port is free before
    ''' another fixture probes it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If proceso IsNot Nothing AndAlso Not proceso.HasExited Then
            proceso.Kill()
            proceso.WaitForExit()
        End If
    End Sub
End Class

''' <summary>
''' Calls the FE proxies directly; each test takes its own ticket and uses its own point of sale (21
''' to 24), so the last number one test reads is not moved by another.
''' </summary>
Public Class ElectronicInvoiceTests
    Implements IClassFixture(Of AfipServicesFixture)

    ''' <summary>
    ''' Voucher type sent as CbteTipo in every request and query of this class.
    ''' </summary>
    Private Const FACTURA_B As Integer = 6

    ''' <summary>
    ''' The parameter is unused; asking for it makes xUnit build AfipServicesFixture before any test
    ''' of this class runs.
    ''' </summary>
    Public Sub New(ByVal fixture As AfipServicesFixture)
    End Sub

    ''' <summary>
    ''' A new proxy on each call, addressed at the wsfev1 path of the local service.
    ''' </summary>
    Private Shared Function Servicio() As FE.Wsfev1v4.Service
        Return New FE.Wsfev1v4.Service With {.Url = AfipServicesFixture.BASE & "/wsfev1/service.asmx"}
    End Function

    ''' <summary>
    ''' Gets a login ticket for the named service and copies its Token and Sign, with the issuing
    ''' CUIT, into the auth object every WSFE call takes.
    ''' </summary>
    Private Shared Function Auth(ByVal servicioWSAA As String) As FE.Wsfev1v4.FEAuthRequest
        Dim ticket As New FE.ClassLoginTicket(New FE.wdClassLoginTicket)
        ticket.ObtenerLoginTicketResponse(servicioWSAA)
        Return New FE.Wsfev1v4.FEAuthRequest With {.Token = ticket.Token, .Sign = ticket.Sign, .Cuit = Long.Parse(AfipServicesFixture.CUIT_EMISOR)}
    End Function

    ''' <summary>
    ''' Last voucher number the service has authorised for this point of sale and type; tests derive
    ''' the next number to request from it.
    ''' </summary>
    Private Shared Function Ultimo(ByVal auth As FE.Wsfev1v4.FEAuthRequest, ByVal ptoVta As Integer) As Integer
        Return Servicio().FECompUltimoAutorizado(auth, ptoVta, FACTURA_B).CbteNro
    End Function

    ' A consumer invoice B as oWSFEV1.FECAESolicitar builds it: 100 net at 21% VAT.
    Private Shared Function Factura(ByVal ptoVta As Integer, ByVal numero As Long, ByVal total As Double) As FE.Wsfev1v4.FECAERequest
        ' Net 100 plus VAT 21 adds up to 121, so callers pass 121 for a consistent invoice and 120
        ' for one whose total does not match; the single rate line repeats base 100 and amount 21.
        Dim det As New FE.Wsfev1v4.FECAEDetRequest With {
            .Concepto = 1, .DocTipo = 96, .DocNro = 28111222, .CbteDesde = numero, .CbteHasta = numero,
            .CbteFch = Format(Date.Today, "yyyyMMdd"), .ImpTotal = total, .ImpNeto = 100, .ImpIVA = 21,
            .FchServDesde = "", .FchServHasta = "", .FchVtoPago = "", .MonId = "PES", .MonCotiz = 1, .MonCotizSpecified = True,
            .CondicionIVAReceptorId = 5, .CondicionIVAReceptorIdSpecified = True,
            .Iva = {New FE.Wsfev1v4.AlicIva With {.Id = 5, .BaseImp = 100, .Importe = 21}}}
        ' One detail line, hence CantReg 1 and CbteDesde equal to CbteHasta.
        Return New FE.Wsfev1v4.FECAERequest With {
            .FeCabReq = New FE.Wsfev1v4.FECAECabRequest With {.CantReg = 1, .PtoVta = ptoVta, .CbteTipo = FACTURA_B},
            .FeDetReq = {det}}
    End Function

    <Fact>
    Public Sub Factura_autorizada_recibe_CAE_y_el_ultimo_numero_la_sigue()
        ' Ticket for the WSFE service itself, the only one these calls are meant to accept.
        Dim a = Auth(FE.Module1.CONST_SERVICIO_WSFE)
        Dim anterior As Integer = Ultimo(a, 21)

        ' Requests the number right after the last authorised one, e.g. last 7 gives 8.
        Dim r As FE.Wsfev1v4.FECAEResponse = Servicio().FECAESolicitar(a, Factura(21, anterior + 1, 121))

        Assert.Equal("A", r.FeCabResp.Resultado)
        Assert.Equal(14, r.FeDetResp(0).CAE.Length)
        ' The expected due date is ten days after today in yyyyMMdd form, so the check depends on
        ' the run date only through Date.Today.
        Assert.Equal(Format(Date.Today.AddDays(10), "yyyyMMdd"), r.FeDetResp(0).CAEFchVto)
        Assert.Equal(anterior + 1, Ultimo(a, 21))

        ' Reads the same voucher back by point of sale, type and number; its CAE must equal the
        ' one just granted and its total the 121 sent.
        Dim consulta = Servicio().FECompConsultar(a, New FE.Wsfev1v4.FECompConsultaReq With {.PtoVta = 21, .CbteTipo = FACTURA_B, .CbteNro = anterior + 1})
        Assert.Equal(r.FeDetResp(0).CAE, consulta.ResultGet.CodAutorizacion)
        ' ResultGet is cast to FEDetRequest to reach ImpTotal.
        Assert.Equal(121.0, DirectCast(consulta.ResultGet, FE.Wsfev1v4.FEDetRequest).ImpTotal)
        Assert.Equal(5, consulta.ResultGet.Iva(0).Id)
    End Sub

    <Fact>
    Public Sub Numero_que_no_sigue_al_ultimo_es_rechazado_y_no_avanza()
        Dim a = Auth(FE.Module1.CONST_SERVICIO_WSFE)
        Dim anterior As Integer = Ultimo(a, 22)

        ' Skips a number (last + 2) so the request is out of sequence; e.g. with last 5, asking
        ' for 7 must be rejected and leave the last at 5.
        Dim r = Servicio().FECAESolicitar(a, Factura(22, anterior + 2, 121))

        Assert.Equal("R", r.FeCabResp.Resultado)
        Assert.Contains(r.FeDetResp(0).Observaciones, Function(o) o.Code = 10016)
        Assert.Equal(anterior, Ultimo(a, 22))
    End Sub

    <Fact>
    Public Sub Total_que_no_es_la_suma_de_sus_importes_es_rechazado()
        Dim a = Auth(FE.Module1.CONST_SERVICIO_WSFE)

        ' A total of 120 against net 100 plus VAT 21 is one short of their sum, which the service
        ' must reject on the detail line.
        Dim r = Servicio().FECAESolicitar(a, Factura(23, Ultimo(a, 23) + 1, 120))

        Assert.Equal("R", r.FeDetResp(0).Resultado)
        Assert.Contains(r.FeDetResp(0).Observaciones, Function(o) o.Code = 10048)
    End Sub

    <Fact>
    Public Sub Ticket_de_otro_servicio_no_autoriza_facturas()
        ' Ticket issued for the credit-invoice service, so the WSFE query must come back with an
        ' entry in Errors instead of a number.
        Dim a = Auth(FE.Module1.CONST_SERVICIO_FECRED)

        Dim r = Servicio().FECompUltimoAutorizado(a, 24, FACTURA_B)

        Assert.Equal(600, r.Errors(0).Code)
    End Sub

    <Fact>
    Public Sub Sin_certificado_no_se_pide_ticket()
        ' The shared certificate is saved and put back in Finally because the class's other tests
        ' reuse it.
        Dim certificado = FE.Module1.CERTIFICADO_X509
        FE.Module1.CERTIFICADO_X509 = Nothing
        Try
            Dim ticket As New FE.ClassLoginTicket()
            Assert.Throws(Of InvalidOperationException)(Sub() ticket.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_WSFE))
        Finally
            FE.Module1.CERTIFICADO_X509 = certificado
        End Try
    End Sub

    ''' <summary>
    ''' Proxy for the register (padrón A5) service on the same local address.
    ''' </summary>
    Private Shared Function Padron() As FE.WSPadronA5.PersonaServiceA5
        Return New FE.WSPadronA5.PersonaServiceA5 With {.Url = AfipServicesFixture.BASE & "/sr-padron/webservices/personaServiceA5"}
    End Function

    <Fact>
    Public Sub Cuit_del_padron_trae_nombre_domicilio_y_condicion_de_iva()
        ' The register call takes Token and Sign as separate arguments rather than an auth object.
        Dim t As New FE.ClassLoginTicket()
        t.ObtenerLoginTicketResponse(FE.Module1.CONST_SERVICIO_PADRON_A5)

        ' Looks up a CUIT other than the issuer's, passing the issuer as the one asking.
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

        ' A CUIT the register does not hold comes back as a SOAP fault, so the proxy throws
        ' SoapException and its message is checked.
        Dim ex = Assert.Throws(Of SoapException)(Function() Padron().getPersona_v2(t.Token, t.Sign, Long.Parse(AfipServicesFixture.CUIT_EMISOR), 20999999995L))

        Assert.Contains("No existe persona", ex.Message)
    End Sub

    <Fact>
    Public Sub Consulta_de_actualizacion_da_la_version_mas_reciente_y_lo_nuevo()
        ' The program's own update-check proxy, pointed at the local service with a five-second
        ' timeout so a missing endpoint fails quickly.
        Dim ws As New GALBERIX.wsVERSIONES.VERSIONES With {.Url = AfipServicesFixture.BASE & "/VERSIONES.asmx", .Timeout = 5000}

        Assert.Equal("1.0.1.0", ws.VersionGT())
        Assert.Equal(New Date(2026, 6, 30), ws.FechaVersionGT())
        ' Asked for what is newer than an older version, the service returns a single entry, which
        ' starts with the version VersionGT reports.
        Dim nuevas As String() = ws.ResumenVersionGTPreciso("1.0.0.0")
        Assert.Single(nuevas)
        Assert.StartsWith("1.0.1.0", nuevas(0))
    End Sub

End Class

' The same services reached through the program's own code, as Main joins it: the company's web
' service type and certificate, TIPOS_WEBSERVICES pointed at the stand-in, oDriverWSAfip and the
' oWS* classes started; then the invoice B screen asks for the CAE and fills a customer from the
' register. Each test makes its own database on the SQL Server stand-in.
<Collection("mDB")>
Public Class ElectronicInvoiceScreenTests
    Implements IClassFixture(Of AfipServicesFixture)

    ''' <summary>
    ''' The program's type number for the invoice B screen, used for its counter and queued rows,
    ''' while calls to the service pass 6; the first screen test checks that both advance together.
    ''' </summary>
    Private Const FACTURA_ELECTRONICA_B As Integer = 27
    ''' <summary>
    ''' Point of sale shared by every screen test; each test has its own database but the service
    ''' keeps its numbering, so tests read the last authorised number instead of assuming one.
    ''' </summary>
    Private Const PUNTO_VENTA As Integer = 31
    ''' <summary>
    ''' Company REGISTRO returned by the insert in Preparar and also set as mDB.REGISTRO_CUIT.
    ''' </summary>
    Private registro As Integer

    ''' <summary>
    ''' Answers the modal dialogs: message boxes with their first choice, the login with SUPERVISOR,
    ''' the current-account charge with Aceptar, the register lookup with the CUIT given; any other
    ''' modal screen is noted and closed.
    ''' </summary>
    Private Class Respondedor
        Implements IDisposable
        ''' <summary>
        ''' Log of each modal form handled, with its type name and its top-level control texts;
        ''' tests put it in assertion messages to show which dialogs appeared.
        ''' </summary>
        Public ReadOnly Vistos As New List(Of String)
        ''' <summary>
        ''' CUIT typed into the register lookup dialog; empty unless a test sets it.
        ''' </summary>
        Public Cuit As String = ""
        ''' <summary>When set, the voucher-number dialog gets this point of sale and number, and a lookup takes the row whose number its form's name gives in Elegir, else its first.</summary>
        Public Comprobante As Long()
        ''' <summary>
        ''' Maps a form type name to the row key Tomar picks; the key is matched against an item's
        ''' text or its second column.
        ''' </summary>
        Public Elegir As New Dictionary(Of String, String)
        ''' <summary>
        ''' A WinForms timer, so ticks run on the UI thread even while a modal dialog's loop is
        ''' running; the interval sets how soon each dialog is answered.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 150}

        Public Sub New()
            ' Answers from the moment it is created, so it must exist before the screen action
            ' that opens a dialog.
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            ' OpenForms is copied to a list first because accepting or closing a form inside the
            ' loop changes the collection.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Only visible modal forms are answered; the screen under test is shown modeless
                ' and is skipped.
                If Not f.Visible OrElse Not f.Modal Then Continue For
                Vistos.Add(f.GetType().Name & ": " & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                ' Any form whose type name contains MessageBox gets Yes, whatever buttons it
                ' shows.
                If f.GetType().Name.Contains("MessageBox") Then
                    f.DialogResult = DialogResult.Yes
                ElseIf f.GetType().Name = "frmLogin" Then
                    ' The login is confirmed by the button whose caption is Aceptar.
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
                ElseIf TypeOf f Is GALBERIX.frmMovimientos_tesoreria_cobros_ctacte Then
                    CType(f, GALBERIX.frmMovimientos_tesoreria_cobros_ctacte).cmdAceptar.PerformClick()
                ElseIf TypeOf f Is GALBERIX.frmBuscar_WS_PadronA5 Then
                    CType(f, GALBERIX.frmBuscar_WS_PadronA5).txtCUIT.Text = Cuit
                    CType(f, GALBERIX.frmBuscar_WS_PadronA5).cmdAceptar.PerformClick()
                ElseIf Comprobante IsNot Nothing AndAlso TypeOf f Is GALBERIX.frmHerramientas_consultas_web_service_dialogo_numero_comprobante Then
                    With CType(f, GALBERIX.frmHerramientas_consultas_web_service_dialogo_numero_comprobante)
                        .txtPunto_de_venta.Text = Comprobante(0).ToString()
                        .txtNumero_comprobante.Text = Comprobante(1).ToString()
                        .cmdAceptar.PerformClick()
                    End With
                ElseIf Comprobante Is Nothing OrElse Not Tomar(f) Then
                    f.Close()
                End If
            Next
        End Sub

        ' A lookup list takes its row (Aceptar, or a click on the list); a grid lookup its current row.
        Private Function Tomar(ByVal f As Form) As Boolean
            ' Searches nested controls too, since the list and the button can sit inside panels.
            Dim todos = Controles(f).ToList()
            Dim aceptar = todos.OfType(Of Button)().FirstOrDefault(Function(b) b.Name = "cmdAceptar")
            Dim lista = todos.OfType(Of ListView)().FirstOrDefault(Function(l) l.Items.Count > 0)
            If lista IsNot Nothing Then
                Dim clave As String = Nothing
                Elegir.TryGetValue(f.GetType().Name, clave)
                ' With no key in Elegir for this form the key stays Nothing, so normally no row
                ' matches and the first row is taken.
                Dim fila = lista.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(i) i.Text = clave OrElse (i.SubItems.Count > 1 AndAlso i.SubItems(1).Text = clave))
                lista.SelectedItems.Clear()
                If fila Is Nothing Then fila = lista.Items(0)
                fila.Selected = True
                ' Without an Aceptar button the choice is confirmed by raising the list's
                ' protected OnClick through reflection, as a user's click would.
                If aceptar Is Nothing Then GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
            End If
            If aceptar IsNot Nothing Then aceptar.PerformClick()
            ' True tells Reloj_Tick the form was handled and must not be closed.
            Return lista IsNot Nothing OrElse aceptar IsNot Nothing
        End Function

        ''' <summary>
        ''' Depth-first walk yielding each child before its own descendants.
        ''' </summary>
        Private Shared Iterator Function Controles(ByVal c As Control) As IEnumerable(Of Control)
            For Each hijo As Control In c.Controls
                Yield hijo
                For Each nieto In Controles(hijo)
                    Yield nieto
                Next
            Next
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stops the timer so nothing is answered after the Using block ends.
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' A database made by the program's own form, the company with the certificate's CUIT, and
    ''' the settings that point the program at the stand-in; then what Main starts.
    ''' </summary>
    Public Sub New(ByVal fixture As AfipServicesFixture)
        ' Each test gets its own temporary folder and database; the settings classes are
        ' re-initialised to that folder before the creation screen runs.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-fe-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.Init()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
        ' The responder lives only while the database is created, so dialogs raised by that screen
        ' are answered instead of blocking.
        Using New Respondedor()
            Preparar(carpeta)
        End Using
    End Sub

    Private Sub Preparar(ByVal carpeta As String)
        ' An eight-character random suffix gives each test a database name of its own.
        Dim nombre = "GTFE" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            crear.txtNumero_local.Value = 0
            ' Runs the program's own database creation with local number 0; the assert fails if
            ' the screen reports it was cancelled.
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado)
        End Using
        ' The data layer is pointed at the new database, the schema brought up to the program's
        ' version and the user logged in, in that order, before any insert below.
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "gt", nombre)
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The company gets the certificate's CUIT, so the service sees the same issuer
                ' that signs the tickets; the web-service update shares the same transaction.
                registro = Fenix_Datos_GT.oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA", Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, AfipServicesFixture.CUIT_EMISOR, "", "", Today, "", "", "", "CALLE FALSA", "123", "", "", "", "", "", "POSADAS", "3300", 14, Fenix_Datos_GT.mTiposGeneral.TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                ' The test environment (HOMOLOGACION) points at the stand-in: an UPDATE of its row.
                Using cmd As New SqlClient.SqlCommand("UPDATE TIPOS_WEBSERVICES SET URLWSAAWSDL = @WSAA, URLWSFEV1 = @WSFE, URLWSFECRED = @FECRED, URLWSPADRONA5 = @A5 WHERE TIPO = 1", cn, trs)
                    ' The WSAA, WSFE, FECRED and register URLs of row TIPO 1 all point at paths on
                    ' the local service.
                    cmd.Parameters.AddWithValue("@WSAA", AfipServicesFixture.BASE & "/ws/services/LoginCms?WSDL")
                    cmd.Parameters.AddWithValue("@WSFE", AfipServicesFixture.BASE & "/wsfev1/service.asmx")
                    cmd.Parameters.AddWithValue("@FECRED", AfipServicesFixture.BASE & "/wsfecred/FECredService")
                    cmd.Parameters.AddWithValue("@A5", AfipServicesFixture.BASE & "/sr-padron/webservices/personaServiceA5")
                    cmd.ExecuteNonQuery()
                End Using
                trs.Commit()
            End Using
        End Using
        ' Makes the new company current for the data layer and loads its settings before the
        ' company-specific updates below.
        Fenix_Datos_GT.mDB.REGISTRO_CUIT = registro
        ZenlaNix.oConfiguracionLocalEmpresa.Init(registro)
        ' Ties the company to the web-service row just redirected and stores the fixture's PKCS#12
        ' bytes with their password, so the program signs with the same certificate as the direct
        ' tests.
        Fenix_Datos_GT.oTABLA_CUITS.UPDATE_FE_TIPO_WEBSERVICE(registro, 1)
        Fenix_Datos_GT.oTABLA_CUITS.UPDATE_FE_CERTIFICADO_X509(registro, AfipServicesFixture.PFX)
        Fenix_Datos_GT.oTABLA_CUITS.UPDATE_FE_PASSWORD_CERTIFICADO_X509(registro, "prueba")
        ' Main, once the company is known.
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        GALBERIX.oDriverWSAfip.Init()
        GALBERIX.oWSFEV1.Init()
        GALBERIX.oWSPadronA5.Init()
    End Sub

    ''' <summary>The invoice B screen as oMovimientosVentasFacturacion.Nuevo hands it an electronic point of sale.</summary>
    Private Shared Function PantallaFacturaB() As GALBERIX.frmMovimientos_ventas_facturas_B
        ' The form is returned unshown, so every parameter is in place before the caller shows it.
        Dim f As New GALBERIX.frmMovimientos_ventas_facturas_B
        f.PARAMETRO_TIPO_COMPROBANTE = FACTURA_ELECTRONICA_B
        f.PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
        f.PARAMETRO_NUMERO_CAJA = 1
        f.PARAMETRO_NUMERO_ALMACEN = Short.MinValue
        f.PARAMETRO_NUMERO_VENDEDOR = 1
        f.PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE
        f.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
        f.PARAMETRO_TIPO_CONTROL_ENTREGA = Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA
        f.PARAMETRO_NUMERO_LOCAL_NC = 0
        f.PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue
        f.PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue
        f.PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
        f.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1
        f.PARAMETRO_NUMERO_ESTABLECIMIENTO = 1
        Return f
    End Function

    <Fact>
    Public Sub Factura_B_grabada_por_la_pantalla_recibe_CAE_y_numero_del_servicio()
        ' The licence a granted check leaves in force.
        Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY"
        ' A licence due 30 days ahead; the Finally resets both fields so it does not carry into
        ' later tests.
        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddDays(30)
        Try
            ' Last number the service holds for this point of sale; it is copied into the local
            ' counter below so the screen's next number agrees with the service.
            Dim anterior As Integer = GALBERIX.oWSFEV1.FECompUltimoAutorizado(PUNTO_VENTA, 6).CbteNro
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    ' Point of sale, counter, price list, item 100 with price 100, cash box and
                    ' customer 10 are committed in one transaction before the screen opens.
                    Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.INSERT(trs, PUNTO_VENTA, 14S, Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE, "CALLE FALSA 123", "POSADAS", "", Nothing, "", Integer.MinValue, 1, 0, 1)
                    Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(trs, PUNTO_VENTA, FACTURA_ELECTRONICA_B, anterior)
                    Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA GENERAL", 0)
                    Fenix_Datos_GT.oTABLA_ITEMS_VENTA.INSERT(trs, "100", "YERBA MATE 1KG", "", "", "YERBA MATE", "7790000000100", Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                      Integer.MinValue, Short.MinValue, Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                      Fenix_Datos_GT.mTiposGeneral.TiposItemsVentaENUM._NORMAL, 80D, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, Today,
                                      0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
                    Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 100D, Today, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                    Fenix_Datos_GT.oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 0)
                    ' A final consumer who buys on current account.
                    Fenix_Datos_GT.oTABLA_CLIENTES.INSERT(trs, 10, "JUAN PEREZ", Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, 1, Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.DNI, "28111222", "", "BELGRANO", "55", "", "", "POSADAS", "3300", 14, "",
                                                          Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, "", "", "", 1, 0D, 0D, False, Fenix_Datos_GT.mTiposGeneral.TiposCuentaCorrienteENUM.ILIMITADA, 0D, "", "", Nothing)
                    trs.Commit()
                End Using
            End Using

            ' The station sells goods, read with a scanner into the scanner box.
            ZenlaNix.oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
            ' Goods as the invoice concept, with the scanner box as the way lines are added below.
            ZenlaNix.oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA = Fenix_Datos_GT.mTiposGeneral.TiposConceptoFacturaVentaENUM.PRODUCTOS
            Using respondedor As New Respondedor(), f = PantallaFacturaB()
                ' Mono's grid opens its empty new row through the binding source, and the scan's move
                ' to the added line then saves that empty row; Windows leaves it to the user.
                f.dg.AllowUserToAddRows = False
                f.Show()
                ' DoEvents lets the load-time work finish before the button's visibility is
                ' checked.
                Application.DoEvents()
                Assert.True(f.cmdSolicitarCAE.Visible)
                ' The customer's number typed in its box, then the scanner box takes the focus.
                f.txtNumero_cliente.Focus()
                ' The focus moves around the text assignment drive the customer lookup whose
                ' result the next assertions check.
                f.txtNumero_cliente.Text = "10"
                f.txtEscaner.Focus()
                Assert.Equal("JUAN PEREZ", f.txtNombre.Text)
                ' The screen shows the customer's IVA and sale conditions.
                Assert.Equal(CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL), f.txtTipo_condicion_iva.SelectedValue)
                Assert.Equal(CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE), f.txtTipo_condicion_venta.SelectedValue)
                ' Enter is raised through the protected OnKeyDown by reflection, since a text box
                ' has no public way to simulate a key.
                f.txtEscaner.Text = "'100"
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtEscaner, {New KeyEventArgs(Keys.Enter)})
                ' With AllowUserToAddRows off, the row count is exactly the scanned lines.
                Assert.Equal(1, f.dg.Rows.Count)
                ' Asks the service for the CAE and saves; the responder answers every dialog this
                ' raises.
                f.cmdSolicitarCAE.PerformClick()

                ' On failure the message lists each modal dialog seen during the save.
                Assert.False(f.CANCELADO, String.Join(" | ", respondedor.Vistos))
                Dim local As Integer = Fenix_Datos_GT.mDB.P_NUMERO_LOCAL
                ' The saved invoice, found through REGISTRO_VENTAS_FACTURAS_GRABADO, must carry
                ' the next number, a 14-character CAE and a due date ten days out; e.g. last 4
                ' gives 5 on the invoice, at the service and in the local counter.
                Assert.Equal(anterior + 1, Fenix_Datos_GT.oVENTAS_FACTURAS.SELECT_NUMERO2(local, f.REGISTRO_VENTAS_FACTURAS_GRABADO))
                Assert.Equal(14, Fenix_Datos_GT.oVENTAS_FACTURAS.SELECT_NUMERO_CAE(local, f.REGISTRO_VENTAS_FACTURAS_GRABADO).Length)
                Assert.Equal(Today.AddDays(10), Fenix_Datos_GT.oVENTAS_FACTURAS.SELECT_FECHA_VENCE_CAEI(local, f.REGISTRO_VENTAS_FACTURAS_GRABADO))
                Assert.Equal(anterior + 1, GALBERIX.oWSFEV1.FECompUltimoAutorizado(PUNTO_VENTA, 6).CbteNro)
                Assert.Equal(anterior + 1, Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(PUNTO_VENTA, FACTURA_ELECTRONICA_B))
            End Using
        Finally
            Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = ""
            Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
        End Try
    End Sub

    <Fact>
    Public Sub Cuit_buscada_en_el_servidor_AFIP_llena_el_cliente_de_la_factura()
        ' The CUIT is typed with dashes, and the document box is later expected to hold it without
        ' them.
        Using respondedor As New Respondedor() With {.Cuit = "30-71111111-1"}, f = PantallaFacturaB()
            f.Show()
            Application.DoEvents()
            ' Opens the register lookup, which the responder fills with the CUIT; the person found
            ' goes in as a walk-in customer.
            f.DesdeServidorAFIPToolStripMenuItem.PerformClick()

            Assert.True(f.opCliente_eventual.Checked)
            Assert.Equal("DISTRIBUIDORA EJEMPLO SA", f.txtNombre.Text)
            Assert.Equal("30711111111", f.txtNumero_documento.Text)
            Assert.Equal("AV SIEMPREVIVA 742", f.txtCalle.Text)
            Assert.Equal("OBERA", f.txtLocalidad.Text)
            Assert.Equal("3360", f.txtCP.Text)
            ' The province is checked by name through the provinces table rather than by its code.
            Assert.Equal("MISIONES", Fenix_Datos_GT.oTIPOS_PROVINCIA.SELECT_NOMBRE(CShort(f.txtCodigo_provincia.SelectedValue)))
        End Using
    End Sub

    <Fact>
    Public Sub Factura_consultada_al_servicio_queda_en_la_cola_con_cada_tributo_en_su_importe()
        ' Next number after the last authorised, asked through the program's own oWSFEV1 rather
        ' than the raw proxy.
        Dim numero As Long = GALBERIX.oWSFEV1.FECompUltimoAutorizado(PUNTO_VENTA, 6).CbteNro + 1
        ' An invoice B of 100 net, 21 VAT and a 3% IIBB perception (tribute 7), authorised by the service.
        Dim r = GALBERIX.oWSFEV1.FECAESolicitar(PUNTO_VENTA, 6, 1, 96, 28111222, numero, Format(Today, "yyyyMMdd"), 124D, 0D, 100D, 0D, 3D, 21D, "", "", "", "PES", 1, 5, New FE.DataSetLotes.CBTESASOCDataTable,
                                                {New FE.Wsfev1v4.AlicIva With {.Id = 5, .BaseImp = 100, .Importe = 21}},
                                                {New FE.Wsfev1v4.Tributo With {.Id = 7, .Desc = "PERCEPCION IIBB", .BaseImp = 100, .Alic = 3, .Importe = 3}}, Nothing)
        Assert.Equal("A", r.FeCabResp.Resultado)
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' Sales profile, salesperson, cash box, warehouse, business unit, establishment,
                ' price list and item 100 are committed before the tool runs.
                Dim perfil = Fenix_Datos_GT.oTABLA_PERFILES_VENTA.INSERT(trs, "MOSTRADOR", Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM.SI, False, False, 0D)
                Fenix_Datos_GT.oTABLA_VENDEDORES.INSERT(trs, 1, "VENDEDOR", "SUPERVISOR", perfil, True)
                Fenix_Datos_GT.oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 0)
                Fenix_Datos_GT.oTABLA_ALMACENES.INSERT(trs, 1, "CENTRAL")
                Fenix_Datos_GT.oTABLA_UNIDADES_NEGOCIO.INSERT(trs, 1, "COMERCIO")
                ' The establishment is inserted with a plain command rather than through the data
                ' layer.
                Using cmd As New SqlClient.SqlCommand("INSERT INTO TABLA_ESTABLECIMIENTOS (NUMERO, DESCRIPCION) VALUES (@NUMERO, @DESCRIPCION)", cn, trs)
                    cmd.Parameters.AddWithValue("@NUMERO", 1)
                    cmd.Parameters.AddWithValue("@DESCRIPCION", "CASA CENTRAL")
                    cmd.ExecuteNonQuery()
                End Using
                Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA GENERAL", 0)
                Fenix_Datos_GT.oTABLA_ITEMS_VENTA.INSERT(trs, "100", "VENTA SIN DETALLE", "", "", "", "", Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.EAN13, 1S, "UN", "", 1D,
                                  Integer.MinValue, Short.MinValue, Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                  Fenix_Datos_GT.mTiposGeneral.TiposItemsVentaENUM._NORMAL, 0D, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioCompraENUM.INFORMADO_1, 0D, 0D, Today,
                                  0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
                Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 100D, Today, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                trs.Commit()
            End Using
        End Using

        ' The station's abbreviated means of payment, that the queued voucher is paid with.
        ZenlaNix.oConfiguracionLocalEmpresa.CODIGO_MEDIO_PAGO_ABREVIADO = 1
        ' The responder answers the voucher-number dialog with this point of sale and number and
        ' picks the rows named in Elegir from the lookup lists that follow.
        Using respondedor As New Respondedor() With {.Comprobante = {PUNTO_VENTA, numero}}, f As New GALBERIX.frmHerramientas_consultas_web_service()
            ' In the voucher lookup the row keyed 6, the type the service was called with; in the
            ' activity lookup the row keyed by BLANCOS.
            respondedor.Elegir("frmHerramientas_consultas_web_service_dialogo_comprobantes") = "6"
            respondedor.Elegir("frmBuscar_tipo_actividad") = CStr(Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM.BLANCOS)
            f.Show()
            Application.DoEvents()
            ' Queries the service for that voucher and writes it into COLA_VENTAS_FACTURAS.
            f.GrabarColaVentaToolStripButton5.PerformClick()

            Dim cola As New DataTable
            ' Reads the queued row straight from the table by NUMERO2.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM COLA_VENTAS_FACTURAS WHERE NUMERO2 = @NUMERO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", numero)
                da.Fill(cola)
            End Using
            Assert.True(cola.Rows.Count = 1, String.Join(" | ", respondedor.Vistos))
            ' The total stays 124 and the 3 from tribute 7 must land in the IIBB perception
            ' column, leaving 0 for other tributes.
            Assert.Equal(124D, CDec(cola.Rows(0)("IMPORTE_TOTAL")))
            Assert.Equal(3D, CDec(cola.Rows(0)("IMPORTE_PERCEPCION_IIBB")))
            Assert.Equal(0D, CDec(cola.Rows(0)("IMPORTE_OTROS_TRIBUTOS")))
        End Using
    End Sub

    <Fact>
    Public Sub Factura_C_con_pedidos_imputados_suma_sus_renglones_al_total()
        ' Customer 10 ordered 3 of item 100, listed at 100, at this station's local.
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA GENERAL", 0)
                Fenix_Datos_GT.oTABLA_ITEMS_VENTA.INSERT(trs, "100", "YERBA MATE 1KG", "", "", "YERBA MATE", "7790000000100", Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                  Integer.MinValue, Short.MinValue, Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                  Fenix_Datos_GT.mTiposGeneral.TiposItemsVentaENUM.PRODUCTO, 80D, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, Today,
                                  0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
                Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 100D, Today, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                Fenix_Datos_GT.oTABLA_CLIENTES.INSERT(trs, 10, "JUAN PEREZ", Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, 1, Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.DNI, "28111222", "", "BELGRANO", "55", "", "", "POSADAS", "3300", 14, "",
                                                      Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, "", "", "", 1, 0D, 0D, False, Fenix_Datos_GT.mTiposGeneral.TiposCuentaCorrienteENUM.ILIMITADA, 0D, "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        ' Order 9-1 of customer 10 at this station's local, with one line of 3 units, none imputed
        ' or cancelled, written by two statements in one call.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, IMPORTE_TOTAL, ANULADO) " &
                                  "VALUES (@R, " & Fenix_Datos_GT.mDB.P_NUMERO_LOCAL & ", 1, '" & Format(Today, "yyyyMMdd") & "', 9, 1, 10, 'JUAN PEREZ', 300, 0)",
                                  "INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_ITEM_STOCK, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) " &
                                  "VALUES (@R, " & Fenix_Datos_GT.mDB.P_NUMERO_LOCAL & ", 1, 1, '100', 'YERBA MATE 1KG', 1, 'UN', '', 3, 0, 0)")
        ' Imputar pedidos: Agregar todos, every pending line ticked, both dialogs accepted.
        Dim fallas As New List(Of String)
        Using cajero As New PointOfSaleTests.Cajero(), f As New GALBERIX.frmMovimientos_ventas_facturas_C
            cajero.Acciones("frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar") =
                Sub(d)
                    Try
                        ' Ticks every pending line, then F12 accepts; a failure is kept in fallas
                        ' and the dialog hidden so its modal call returns.
                        CType(d, GALBERIX.frmMovimientos_ventas_facturas_dialogo_imputar_pedidos_agregar).MarcarTodosToolStripButton.PerformClick()
                        PointOfSaleTests.Tecla(d, Keys.F12)
                    Catch ex As Exception
                        fallas.Add(ex.ToString())
                        d.Hide()
                    End Try
                End Sub
            cajero.Acciones("frmMovimientos_ventas_facturas_dialogo_imputar_pedidos") =
                Sub(d)
                    Try
                        ' Adds all pending orders and accepts with F12, with failures handled as
                        ' in the other dialog.
                        CType(d, GALBERIX.frmMovimientos_ventas_facturas_dialogo_imputar_pedidos).AgregarTodosToolStripButton.PerformClick()
                        PointOfSaleTests.Tecla(d, Keys.F12)
                    Catch ex As Exception
                        fallas.Add(ex.ToString())
                        d.Hide()
                    End Try
                End Sub
            ' Voucher type 30 with the same point of sale and parameters as PantallaFacturaB, all
            ' set before Show.
            f.PARAMETRO_TIPO_COMPROBANTE = 30
            f.PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
            f.PARAMETRO_NUMERO_CAJA = 1
            f.PARAMETRO_NUMERO_ALMACEN = Short.MinValue
            f.PARAMETRO_NUMERO_VENDEDOR = 1
            f.PARAMETRO_TIPO_FORMA_EMISION = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE
            f.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
            f.PARAMETRO_TIPO_CONTROL_ENTREGA = Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA
            f.PARAMETRO_NUMERO_LOCAL_NC = 0
            f.PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue
            f.PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue
            f.PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
            f.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1
            f.PARAMETRO_NUMERO_ESTABLECIMIENTO = 1
            ' Mono's grid keeps no empty new row on a bound grid (see above).
            f.dg.AllowUserToAddRows = False
            f.Show()
            Application.DoEvents()
            ' The customer's number typed in its box, then on to the grid.
            f.txtNumero_cliente.Focus()
            ' As in the invoice B test, leaving the customer box fills in the customer.
            f.txtNumero_cliente.Text = "10"
            f.dg.Focus()
            Assert.Equal("JUAN PEREZ", f.txtNombre.Text)
            ' Runs the order imputation that both dialog actions above answer.
            f.ImputacionPedidosToolStripButton1.PerformClick()
            Assert.Empty(fallas)
            ' The new line is priced from the list: 3 x 100.
            Assert.Equal(1, f.dg.Rows.Count)
            ' 3 units at list price 100 give 300, shown in the screen's pattern, e.g. 300.00 with
            ' the current culture's separators.
            Assert.Equal(Format(300, "###,###,##0.00"), f.txtImporte_total.Text)
        End Using
    End Sub

    ''' <summary>A voucher of this station's local with one line of item 100 at list 1, IVA 21%: quantity, net price and IVA given.</summary>
    Private Shared Sub Comprobante(ByVal registro As Integer, ByVal tipo As Integer, ByVal cantidad As Integer, ByVal precio As Decimal, ByVal iva As Decimal)
        ' Writes header and one line straight into the tables, CAE already set; the header total
        ' is quantity × price + iva, e.g. 2 × 100 + 42 = 242 with 200 taxed.
        Dim local As String = Fenix_Datos_GT.mDB.P_NUMERO_LOCAL.ToString()
        ' NUMERO2 repeats the REGISTRO, so registers 1 and 2 get numbers 1 and 2.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_IVA, CALLE, NUMERO_CASA, PISO, CODIGO_PROVINCIA, CP, LOCALIDAD, IMPORTE_TOTAL, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_EXENTO, NUMERO_CAEI, FECHA_VENCE_CAEI) " &
                                  "VALUES (@R, " & local & ", " & registro & ", GETDATE(), " & tipo & ", 'B', " & PUNTO_VENTA & ", " & registro & ", 4, '28111222', 'JUAN PEREZ', 5, 'BELGRANO', '55', '', 14, '3300', 'POSADAS', " & cantidad * precio + iva & ", " & cantidad * precio & ", " & iva & ", 0, '12345678901234', GETDATE())",
                                  "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, TIPO_UNIDAD_MEDIDA, PRECIO, PRECIO_NETO, IMPORTE_BONIFICACION, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, IMPORTE_IVA, CODIGO_LISTA_PRECIOS) " &
                                  "VALUES (@R, " & local & ", " & registro & ", 1, '100', 'YERBA MATE 1KG', " & cantidad & ", 1, " & precio & ", " & precio & ", 0, 2, 21, " & iva & ", 1)")
    End Sub

    <Fact>
    Public Sub Archivo_de_detalle_de_la_factura_lleva_el_IVA_de_cada_renglon()
        ' 2 x 100 at 21%: the line's IVA is 42, its subtotal 200.
        Comprobante(1, FACTURA_ELECTRONICA_B, 2, 100D, 42D)
        ' A temporary folder receives the generated files and is deleted in Finally.
        Dim carpeta = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "gt-txt-" & Guid.NewGuid().ToString("N"))).FullName
        Try
            ' Returns the paths of the files written; the third is the line-detail file, holding
            ' one record for the single line.
            Dim archivos = GALBERIX.oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.GenerarFacturaElectronicaTXT(Fenix_Datos_GT.mDB.P_NUMERO_LOCAL, 1, carpeta)
            Dim renglon = IO.File.ReadAllLines(archivos(2)).Single()
            ' Subtotal, rate 21.00, IVA, operation code.
            Assert.EndsWith("00000000000200002100" & "0000000000004200" & "G", renglon)
        Finally
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Diferencia_de_precios_resta_la_nota_de_credito_elegida()
        ' Item 100 now listed at 120; invoiced 3 at 100, and 1 of them credited back at 100.
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' Lists item 100 at 120 today, 20 above the price both vouchers carry.
                Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 120D, Today, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                trs.Commit()
            End Using
        End Using
        ' Invoice of 3 × 100 with IVA 63 and credit note of 1 × 100 with IVA 21, both on rate type
        ' 2.
        Comprobante(1, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FACTURA_B, 3, 100D, 63D)
        Comprobante(2, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCreditoB, 1, 100D, 21D)
        ' The invoices the selection screen hands on when both are ticked.
        Dim elegidas As New GALBERIX.DataSetMovimientos_ventas_facturas_calculo_diferencia_precios
        For registro As Integer = 1 To 2
            Dim fila = elegidas.FACTURAS.NewFACTURASRow
            fila.NUMERO_LOCAL = Fenix_Datos_GT.mDB.P_NUMERO_LOCAL
            fila.REGISTRO = registro
            elegidas.FACTURAS.AddFACTURASRow(fila)
        Next
        ' Differences are grouped by IVA rate type: (120 − 100) × 3 = 60 for the invoice, less
        ' (120 − 100) × 1 = 20 for the credit note, gives 40 for type 2.
        Dim diferencias = GALBERIX.oMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar.CalcularDiferencia(elegidas)
        ' 3 x 20 less 1 x 20.
        Assert.Equal(40D, diferencias.IMPORTES_DIFERENCIA.FindByTIPO_PORCENTAJE_IVA(2).IMPORTE_DIFERENCIA)
    End Sub

    ''' <summary>An invoice B queued on this station whose CAE never came back, at a point of sale the service never authorised; returns its REGISTRO.</summary>
    Private Shared Function EncolarSinCAE() As Integer
        ' Queued at local 0, REGISTRO 1, on point of sale 4321, which no test asks the service to
        ' authorise; BORRADO starts at 0.
        PointOfSaleTests.Ejecutar("INSERT INTO COLA_VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_FORMA_EMISION, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NOMBRE, CONDICION_IVA, IMPORTE_TOTAL, BORRADO, FLAG_ARCHIVAR) " &
                                  "VALUES (@R, 0, 1, " & CInt(Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturacionElectronicaWSFE) & ", GETDATE(), " & FACTURA_ELECTRONICA_B & ", 'B', 4321, 1, 'JUAN PEREZ', 5, 121, 0, 1)")
        Return 1
    End Function

    ''' <summary>Herramientas > Recuperar CAE pendiente on that queued invoice, its dialogs answered yes.</summary>
    Private Shared Sub Recuperar(ByVal registro As Integer)
        ' Runs the recovery on local 0 and the given REGISTRO, the responder answering its
        ' dialogs.
        Using respondedor As New Respondedor(), f As New GALBERIX.frmHerramientas_recuperar_fe_grabar()
            f.PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS = 0
            f.PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS = registro
            f.Show()
            f.cmdRecuperarCAE.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub Recuperar_CAE_sin_respuesta_del_servicio_deja_el_comprobante_en_la_cola()
        Dim registro = EncolarSinCAE()
        ' Redirects WSFE to port 9 on the loopback address, where no service listens, so the query
        ' gets no answer.
        PointOfSaleTests.Ejecutar("UPDATE TIPOS_WEBSERVICES SET URLWSFEV1 = 'http://127.0.0.1:9/wsfev1/service.asmx' WHERE TIPO = 1")
        Recuperar(registro)
        ' Without an answer the queued invoice must keep BORRADO false.
        Assert.False(Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(0, registro))
    End Sub

    <Fact>
    Public Sub Recuperar_CAE_de_un_comprobante_que_el_servicio_no_autorizo_lo_descarta()
        Dim registro = EncolarSinCAE()
        ' With the service reachable but holding no such voucher, the queued row must end marked
        ' BORRADO.
        Recuperar(registro)
        Assert.True(Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(0, registro))
    End Sub

End Class
