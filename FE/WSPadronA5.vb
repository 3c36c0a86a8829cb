' SOAP client of the tax authority's taxpayer register, scope A5 (constancia de inscripcion), with
' the operation and types that the program uses. The address is set through Url.
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSPadronA5

    ''' <summary>
    ''' The binding name and namespace tie this client to the service's SOAP binding; the
    ''' constructor sets no address, so Url must be assigned before a call.
    ''' </summary>
    <WebServiceBinding(Name:="PersonaServiceA5SoapBinding", [Namespace]:=PersonaServiceA5.NS)>
    Public Class PersonaServiceA5
        Inherits SoapHttpClientProtocol

        Friend Const NS As String = "http://a5.soap.ws.server.puc.sr/"

        ''' <summary>
        ''' ProxyWeb returns Nothing when no proxy URI is configured, and then the base class's
        ''' default proxy handling stays in place.
        ''' </summary>
        Public Sub New()
            Dim p = ProxyWeb()
            If p IsNot Nothing Then Me.Proxy = p
        End Sub

        ''' <summary>
        ''' The taxpayer idPersona as the register holds it; a CUIT it does not hold is a SOAP fault.
        ''' </summary>
        <SoapDocumentMethod("", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function getPersona_v2(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long) As <XmlElement("personaReturn")> personaReturn
            ' Invoke finds this method by the name string and wraps the four arguments, in this
            ' order, in a getPersona_v2 element of NS. It sends an empty SOAPAction and returns
            ' the personaReturn read from the answer. A SOAP fault comes back as a SoapException.
            Return CType(Me.Invoke("getPersona_v2", New Object() {token, sign, cuitRepresentada, idPersona})(0), personaReturn)
        End Function

    End Class

    <XmlType([Namespace]:=PersonaServiceA5.NS)>
    Public Class domicilio
        Public direccion As String
        Public localidad As String
        Public codPostal As String
        Public idProvincia As Integer
        Public descripcionProvincia As String
    End Class

    <XmlType([Namespace]:=PersonaServiceA5.NS)>
    Public Class impuesto
        Public idImpuesto As Integer
        Public descripcionImpuesto As String
    End Class

    <XmlType([Namespace]:=PersonaServiceA5.NS)>
    Public Class datosGenerales
        Public idPersona As Long
        Public tipoPersona As String
        Public estadoClave As String
        Public apellido As String
        Public nombre As String
        Public razonSocial As String
        Public domicilioFiscal As domicilio
    End Class

    <XmlType([Namespace]:=PersonaServiceA5.NS)>
    Public Class datosMonotributo
        ''' <summary>
        ''' XmlElement makes each impuesto a direct child with no wrapper element; when none is
        ''' present the array stays Nothing, not empty.
        ''' </summary>
        <XmlElement("impuesto")> Public impuesto() As impuesto
    End Class

    <XmlType([Namespace]:=PersonaServiceA5.NS)>
    Public Class datosRegimenGeneral
        <XmlElement("impuesto")> Public impuesto() As impuesto
    End Class

    <XmlType([Namespace]:=PersonaServiceA5.NS)>
    Public Class personaReturn
        ''' <summary>
        ''' A section missing from the answer stays Nothing, so each one is checked before it is
        ''' read.
        ''' </summary>
        Public datosGenerales As datosGenerales
        Public datosMonotributo As datosMonotributo
        Public datosRegimenGeneral As datosRegimenGeneral
    End Class

End Namespace
