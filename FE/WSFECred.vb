' SOAP client of the tax authority's MiPyME credit invoice service (FECred), with the operations
' and types that the program uses. The address is set through Url.
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSFECred

    <WebServiceBinding(Name:="FECredServiceSoapBinding", [Namespace]:=FECredService.NS)>
    Public Class FECredService
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Namespace of the service's schema. The attributes below build each SOAPAction by
        ''' appending the operation name to it, so changing it changes every action and every
        ''' element namespace.
        ''' </summary>
        Friend Const NS As String = "http://ar.gob.afip.wsfecred/FECredService/"

        ''' <summary>
        ''' Replaces the default proxy only when ProxyWeb returns an object; otherwise the
        ''' SoapHttpClientProtocol default stays in place.
        ''' </summary>
        Public Sub New()
            Dim p = ProxyWeb()
            If p IsNot Nothing Then Me.Proxy = p
        End Sub

        ''' <summary>
        ''' The request goes out as element dummy, but Invoke finds this method by its .NET name, so
        ''' the string passed to Invoke must match dummyRespuesta exactly. The method is hidden from
        ''' IntelliSense so callers use dummy instead.
        ''' </summary>
        <SoapDocumentMethod(NS & "dummy", RequestElementName:="dummy", ResponseElementName:="dummyResponse", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        <ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
        Public Function dummyRespuesta() As <XmlElement("dummyReturn")> DummyReturnType
            Return CType(Me.Invoke("dummyRespuesta", New Object() {})(0), DummyReturnType)
        End Function

        ''' <summary>
        ''' Wraps the raw dummy reply in a DummyResponseType. That type is built only here and never
        ''' serialized, which is why it has no XmlType.
        ''' </summary>
        Public Function dummy() As DummyResponseType
            Return New DummyResponseType With {.dummyReturn = dummyRespuesta()}
        End Function

        <SoapDocumentMethod(NS & "consultarMontoObligadoRecepcion", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function consultarMontoObligadoRecepcion(ByVal authRequest As AuthRequestType, ByVal cuitConsultada As Long, ByVal fechaEmision As Date) As <XmlElement("consultarMontoObligadoRecepcionReturn")> ConsultarMontoObligadoRecepcionReturnType
            ' Invoke returns the out values as an object array, and index 0 holds the return
            ' value. The argument array must keep the order of the parameters.
            Return CType(Me.Invoke("consultarMontoObligadoRecepcion", New Object() {authRequest, cuitConsultada, fechaEmision})(0), ConsultarMontoObligadoRecepcionReturnType)
        End Function

        <SoapDocumentMethod(NS & "consultarComprobantes", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function consultarComprobantes(ByVal authRequest As AuthRequestType, ByVal rolCUITRepresentada As RolSimpleType,
                                              ByVal CUITContraparte As Long, <XmlIgnore> ByVal CUITContraparteSpecified As Boolean,
                                              ByVal codTipoCmp As Short, <XmlIgnore> ByVal codTipoCmpSpecified As Boolean,
                                              ByVal estadoCmp As EstadoCmpSimpleType, <XmlIgnore> ByVal estadoCmpSpecified As Boolean,
                                              ByVal fecha As FiltroFechaType,
                                              ByVal codCtaCte As Long, <XmlIgnore> ByVal codCtaCteSpecified As Boolean,
                                              ByVal estadoCtaCte As EstadoCtaCteSimpleType, <XmlIgnore> ByVal estadoCtaCteSpecified As Boolean,
                                              ByVal nroPagina As Short, <XmlIgnore> ByVal nroPaginaSpecified As Boolean) As <XmlElement("consultarCmpReturn")> ConsultarCmpReturnType
            ' Each XmlIgnore Boolean follows the XmlSerializer xxxSpecified convention: when it is
            ' False, the optional element before it is left out of the request. For example,
            ' passing nroPagina 3 with nroPaginaSpecified False sends no page number at all. The
            ' fecha filter has no such flag, so it is always sent.
            Return CType(Me.Invoke("consultarComprobantes", New Object() {authRequest, rolCUITRepresentada, CUITContraparte, CUITContraparteSpecified,
                                                                          codTipoCmp, codTipoCmpSpecified, estadoCmp, estadoCmpSpecified, fecha,
                                                                          codCtaCte, codCtaCteSpecified, estadoCtaCte, estadoCtaCteSpecified,
                                                                          nroPagina, nroPaginaSpecified})(0), ConsultarCmpReturnType)
        End Function

    End Class

    ''' <summary>
    ''' Credentials for each call: token and sign, plus the CUIT on whose behalf the query runs.
    ''' </summary>
    <XmlType([Namespace]:=FECredService.NS)>
    Public Class AuthRequestType
        Public token As String
        Public sign As String
        Public cuitRepresentada As Long
    End Class

    <XmlType([Namespace]:=FECredService.NS)>
    Public Class DummyReturnType
        Public appserver As String
        Public authserver As String
        Public dbserver As String
    End Class

    Public Class DummyResponseType
        Public dummyReturn As DummyReturnType
    End Class

    <XmlType([Namespace]:=FECredService.NS)>
    Public Class ConsultarMontoObligadoRecepcionReturnType
        ''' <summary>
        ''' Held as text exactly as the service returns it, not as a Boolean.
        ''' </summary>
        Public obligado As String
        Public montoDesde As Decimal
    End Class

    ''' <summary>
    ''' XmlSerializer writes enum members by name, so renaming a member changes the value sent or
    ''' expected on the wire.
    ''' </summary>
    <XmlType([Namespace]:=FECredService.NS)>
    Public Enum RolSimpleType
        Emisor
        Receptor
        Comprador
        Vendedor
    End Enum

    <XmlType([Namespace]:=FECredService.NS)>
    Public Enum EstadoCmpSimpleType
        Pendiente
        Aceptado
        Rechazado
    End Enum

    <XmlType([Namespace]:=FECredService.NS)>
    Public Enum EstadoCtaCteSimpleType
        Modificable
        Aceptada
        Rechazada
    End Enum

    <XmlType([Namespace]:=FECredService.NS)>
    Public Class FiltroFechaType
        Public desde As Date
        Public hasta As Date
    End Class

    <XmlType([Namespace]:=FECredService.NS)>
    Public Class ComprobanteType
        Public cuitEmisor As Long
        Public codTipoCmp As Short
        Public ptoVta As Integer
        Public nroCmp As Long
        ''' <summary>
        ''' Kept as the raw string from the reply, with no date parsing.
        ''' </summary>
        Public fechaEmision As String
        Public importeTotal As Decimal
    End Class

    <XmlType([Namespace]:=FECredService.NS)>
    Public Class ConsultarCmpReturnType
        ''' <summary>
        ''' Read as an arrayComprobantes wrapper holding comprobante elements. If the reply has no
        ''' wrapper, the array stays Nothing instead of becoming empty.
        ''' </summary>
        <XmlArrayItem("comprobante")> Public arrayComprobantes() As ComprobanteType
    End Class

End Namespace
