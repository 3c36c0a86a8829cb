' Stand-in of the tax authority's web services (WSAA login ticket, WSFEv1, FECred, taxpayer register A5)
' and of the update server (VERSIONES.asmx): a small SOAP server on 127.0.0.1 over HttpListener.
' Usage: AfipServices [port] [data file] [state file]
'   defaults: 8089, AfipServices.xml beside the program, estado-wsfev1.xml beside the program (the
'   vouchers WSFEv1 authorised, kept across restarts)
Imports System.IO
Imports System.Net
Imports System.Text

Module Program

    Public Datos As XDocument
    Public ReadOnly Candado As New Object

    Sub Main(args As String())
        Dim puerto As Integer = If(args.Length > 0, Integer.Parse(args(0)), 8089)
        Dim archivo As String = If(args.Length > 1, args(1), Path.Combine(AppContext.BaseDirectory, "AfipServices.xml"))
        Datos = XDocument.Load(archivo)
        Wsfev1.Cargar(If(args.Length > 2, args(2), Path.Combine(AppContext.BaseDirectory, "estado-wsfev1.xml")))

        Dim listener As New HttpListener()
        ' Requests are taken only on the loopback address over plain HTTP, whereas the real
        ' services are reached over HTTPS on public hosts.
        listener.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        listener.Start()
        Console.WriteLine("AfipServices listening on http://127.0.0.1:" & puerto & "/")
        Console.WriteLine("  WSAA      /ws/services/LoginCms")
        Console.WriteLine("  WSFEv1    /wsfev1/service.asmx")
        Console.WriteLine("  FECred    /wsfecred/FECredService")
        Console.WriteLine("  Padron A5 /sr-padron/webservices/personaServiceA5")
        Console.WriteLine("  Versiones /VERSIONES.asmx")
        While True
            Dim ctx As HttpListenerContext = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Atender(ctx))
        End While
    End Sub

    Private Sub Atender(ctx As HttpListenerContext)
        Dim estado As Integer = 200
        Dim respuesta As XElement
        Try
            Dim cuerpo As String
            Using sr As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                cuerpo = sr.ReadToEnd()
            End Using
            Dim sobre As XDocument = XDocument.Parse(cuerpo)
            Dim body As XElement = sobre.Root.Elements().First(Function(e) e.Name.LocalName = "Body")
            Dim operacion As XElement = body.Elements().First()
            Dim ruta As String = ctx.Request.Url.AbsolutePath.ToLowerInvariant()
            SyncLock Candado
                If ruta.EndsWith("/logincms") Then
                    respuesta = Wsaa.Atender(operacion)
                ElseIf ruta.EndsWith("/service.asmx") Then
                    respuesta = Wsfev1.Atender(operacion)
                ElseIf ruta.EndsWith("/fecredservice") Then
                    respuesta = FECred.Atender(operacion)
                ElseIf ruta.EndsWith("/personaservicea5") Then
                    respuesta = PadronA5.Atender(operacion)
                ElseIf ruta.EndsWith("/versiones.asmx") Then
                    respuesta = Versiones.Atender(operacion)
                Else
                    Throw New FaultException("No hay un servicio en " & ctx.Request.Url.AbsolutePath)
                End If
            End SyncLock
        Catch ex As Exception
            estado = 500
            If Not TypeOf ex Is FaultException Then Console.Error.WriteLine(ex.ToString())
            respuesta = New XElement(Soap.NS + "Fault",
                                     New XElement("faultcode", If(TypeOf ex Is FaultException, "soap:Client", "soap:Server")),
                                     New XElement("faultstring", ex.Message),
                                     New XElement("detail"))
        End Try
        Dim sobreRespuesta As New XDocument(New XDeclaration("1.0", "utf-8", Nothing),
            New XElement(Soap.NS + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NS.NamespaceName),
                New XElement(Soap.NS + "Body", respuesta)))
        Dim bytes As Byte() = New UTF8Encoding(False).GetBytes(sobreRespuesta.Declaration.ToString() & sobreRespuesta.ToString(SaveOptions.DisableFormatting))
        ctx.Response.StatusCode = estado
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.OutputStream.Close()
    End Sub

End Module

''' <summary>A fault caused by the request (sent back as soap:Client).</summary>
Public Class FaultException
    Inherits Exception
    Public Sub New(mensaje As String)
        MyBase.New(mensaje)
    End Sub
End Class

Public Module Soap
    Public ReadOnly NS As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    ''' <summary>Text of the first child with that local name, or Nothing.</summary>
    Public Function Valor(el As XElement, nombre As String) As String
        If el Is Nothing Then Return Nothing
        Dim h = Hijo(el, nombre)
        Return If(h Is Nothing, Nothing, h.Value)
    End Function

    Public Function Hijo(el As XElement, nombre As String) As XElement
        If el Is Nothing Then Return Nothing
        Return el.Elements().FirstOrDefault(Function(e) e.Name.LocalName = nombre)
    End Function

    Public Function Hijos(el As XElement, nombre As String) As IEnumerable(Of XElement)
        If el Is Nothing Then Return Enumerable.Empty(Of XElement)()
        Return el.Elements().Where(Function(e) e.Name.LocalName = nombre)
    End Function

    Public Function Numero(el As XElement, nombre As String) As Decimal
        Dim v = Valor(el, nombre)
        If String.IsNullOrEmpty(v) Then Return 0D
        Return Decimal.Parse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function Texto(d As Decimal) As String
        Return d.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
