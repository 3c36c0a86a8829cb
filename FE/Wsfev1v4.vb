' SOAP client of the tax authority's electronic invoice service WSFEv1 (document/literal), with the
' operations and types that the program uses. The address is set through Url.
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Wsfev1v4

    ''' <summary>
    ''' Calls go through the base class's transport; the constructor only sets the proxy, so Url
    ''' must be assigned before the first call.
    ''' </summary>
    <WebServiceBinding(Name:="ServiceSoap", [Namespace]:=Service.NS)>
    Public Class Service
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' Every operation, request and response type uses this namespace; changing it breaks
        ''' matching with the service's elements.
        ''' </summary>
        Friend Const NS As String = "http://ar.gov.afip.dif.FEV1/"

        ''' <summary>
        ''' ProxyWeb gives Nothing when no proxy URI is configured, which keeps the base class's
        ''' default proxy.
        ''' </summary>
        Public Sub New()
            Dim p = ProxyWeb()
            If p IsNot Nothing Then Me.Proxy = p
        End Sub

        ''' <summary>
        ''' The SOAPAction of each operation is NS followed by the operation name. Invoke locates
        ''' the method through the name string, so renaming a method without its string makes the
        ''' call fail.
        ''' </summary>
        <SoapDocumentMethod(NS & "FEDummy", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEDummy() As DummyResponse
            ' It sends no FEAuthRequest, so it can be called before any ticket exists.
            Return CType(Me.Invoke("FEDummy", New Object() {})(0), DummyResponse)
        End Function

        <SoapDocumentMethod(NS & "FECAESolicitar", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECAESolicitar(ByVal Auth As FEAuthRequest, ByVal FeCAEReq As FECAERequest) As FECAEResponse
            ' The arguments go in the order Auth, FeCAEReq. The response carries its own Errors
            ' and Events arrays, which are Nothing when the answer has none, so a call that
            ' returns normally still needs them checked.
            Return CType(Me.Invoke("FECAESolicitar", New Object() {Auth, FeCAEReq})(0), FECAEResponse)
        End Function

        <SoapDocumentMethod(NS & "FECompConsultar", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECompConsultar(ByVal Auth As FEAuthRequest, ByVal FeCompConsReq As FECompConsultaReq) As FECompConsultaResponse
            ' ResultGet holds the voucher as the service returns it; FECompConsResponse reuses
            ' every field of the request detail and adds the outcome.
            Return CType(Me.Invoke("FECompConsultar", New Object() {Auth, FeCompConsReq})(0), FECompConsultaResponse)
        End Function

        <SoapDocumentMethod(NS & "FECompUltimoAutorizado", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FECompUltimoAutorizado(ByVal Auth As FEAuthRequest, ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As FERecuperaLastCbteResponse
            ' PtoVta and CbteTipo are written as elements, in that order, after Auth.
            Return CType(Me.Invoke("FECompUltimoAutorizado", New Object() {Auth, PtoVta, CbteTipo})(0), FERecuperaLastCbteResponse)
        End Function

        ''' <summary>
        ''' The FEParamGet methods from here on, except FEParamGetCotizacion, take only Auth and
        ''' return a list in ResultGet. XmlArrayItem on each response type sets the list's item
        ''' element name.
        ''' </summary>
        <SoapDocumentMethod(NS & "FEParamGetTiposDoc", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposDoc(ByVal Auth As FEAuthRequest) As DocTipoResponse
            Return CType(Me.Invoke("FEParamGetTiposDoc", New Object() {Auth})(0), DocTipoResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetTiposMonedas", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposMonedas(ByVal Auth As FEAuthRequest) As MonedaResponse
            Return CType(Me.Invoke("FEParamGetTiposMonedas", New Object() {Auth})(0), MonedaResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetTiposCbte", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposCbte(ByVal Auth As FEAuthRequest) As CbteTipoResponse
            Return CType(Me.Invoke("FEParamGetTiposCbte", New Object() {Auth})(0), CbteTipoResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetTiposConcepto", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposConcepto(ByVal Auth As FEAuthRequest) As ConceptoTipoResponse
            Return CType(Me.Invoke("FEParamGetTiposConcepto", New Object() {Auth})(0), ConceptoTipoResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetTiposIva", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposIva(ByVal Auth As FEAuthRequest) As IvaTipoResponse
            Return CType(Me.Invoke("FEParamGetTiposIva", New Object() {Auth})(0), IvaTipoResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetTiposOpcional", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposOpcional(ByVal Auth As FEAuthRequest) As OpcionalTipoResponse
            Return CType(Me.Invoke("FEParamGetTiposOpcional", New Object() {Auth})(0), OpcionalTipoResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetTiposTributos", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetTiposTributos(ByVal Auth As FEAuthRequest) As FETributoResponse
            Return CType(Me.Invoke("FEParamGetTiposTributos", New Object() {Auth})(0), FETributoResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetPtosVenta", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetPtosVenta(ByVal Auth As FEAuthRequest) As FEPtoVentaResponse
            Return CType(Me.Invoke("FEParamGetPtosVenta", New Object() {Auth})(0), FEPtoVentaResponse)
        End Function

        <SoapDocumentMethod(NS & "FEParamGetCotizacion", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FEParamGetCotizacion(ByVal Auth As FEAuthRequest, ByVal MonId As String, ByVal FchCotiz As String) As FECotizacionResponse
            ' MonId and FchCotiz go as text exactly as passed; nothing here validates or formats
            ' them. The answer's ResultGet is a single Cotizacion, not an array.
            Return CType(Me.Invoke("FEParamGetCotizacion", New Object() {Auth, MonId, FchCotiz})(0), FECotizacionResponse)
        End Function

    End Class

    ''' <summary>
    ''' Cuit is a Long, so a CUIT held as text, like Module1.CUIT, must be converted to a number
    ''' before it is set.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FEAuthRequest
        Public Token As String
        Public Sign As String
        Public Cuit As Long
    End Class

    ''' <summary>
    ''' Err, Evt and Obs have the same two fields; each is read from elements named by the
    ''' XmlArrayItem of the array that holds it.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class Err
        Public Code As Integer
        Public Msg As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class Evt
        Public Code As Integer
        Public Msg As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class Obs
        Public Code As Integer
        Public Msg As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class DummyResponse
        Public AppServer As String
        Public DbServer As String
        Public AuthServer As String
    End Class

    ''' <summary>
    ''' Cuit and CbteFch are text, while Tipo, PtoVta and Nro are numbers. DataSetLotes.CBTESASOC
    ''' holds the same five values with FECHA as a Date, so the date must be turned into text when a
    ''' row is copied here.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class CbteAsoc
        Public Tipo As Integer
        Public PtoVta As Integer
        Public Nro As Long
        Public Cuit As String
        Public CbteFch As String
    End Class

    ''' <summary>
    ''' Amounts are Double and the serializer writes them with an invariant decimal point, e.g. 21.5
    ''' stays 21.5 whatever the machine culture.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class Tributo
        Public Id As Short
        Public Desc As String
        Public BaseImp As Double
        Public Alic As Double
        Public Importe As Double
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class AlicIva
        Public Id As Integer
        Public BaseImp As Double
        Public Importe As Double
    End Class

    ''' <summary>
    ''' Id and Valor are both text, so numeric optional values are sent as strings.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class Opcional
        Public Id As String
        Public Valor As String
    End Class

    ''' <summary>
    ''' XmlInclude lets the serializer accept the two derived types wherever FEDetRequest is
    ''' declared. Fields are written base first, then those of the derived type.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    <XmlInclude(GetType(FECAEDetRequest))>
    <XmlInclude(GetType(FECompConsResponse))>
    Public Class FEDetRequest
        Public Concepto As Integer
        Public DocTipo As Integer
        Public DocNro As Long
        Public CbteDesde As Long
        Public CbteHasta As Long
        Public CbteFch As String
        Public ImpTotal As Double
        Public ImpTotConc As Double
        Public ImpNeto As Double
        Public ImpOpEx As Double
        Public ImpTrib As Double
        Public ImpIVA As Double
        Public FchServDesde As String
        Public FchServHasta As String
        Public FchVtoPago As String
        Public MonId As String
        Public MonCotiz As Double
        ''' <summary>
        ''' MonCotizSpecified decides whether MonCotiz is written: while it is False, MonCotiz is
        ''' left out even when set to, say, 1.0. On reading it becomes True when the element is
        ''' present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <XmlIgnore> Public MonCotizSpecified As Boolean
        Public CondicionIVAReceptorId As Integer
        ''' <summary>
        ''' Same pattern: a CondicionIVAReceptorId of 5 goes out only while this flag is True; left
        ''' False, no element is sent.
        ''' </summary>
        <XmlIgnore> Public CondicionIVAReceptorIdSpecified As Boolean
        ''' <summary>
        ''' Each array is written inside a wrapper named after the field, e.g. two AlicIva in Iva
        ''' give an Iva element with two AlicIva children. An array left Nothing writes no wrapper
        ''' at all.
        ''' </summary>
        <XmlArrayItem("CbteAsoc")> Public CbtesAsoc() As CbteAsoc
        <XmlArrayItem("Tributo")> Public Tributos() As Tributo
        <XmlArrayItem("AlicIva")> Public Iva() As AlicIva
        <XmlArrayItem("Opcional")> Public Opcionales() As Opcional
    End Class

    ''' <summary>
    ''' It adds no fields; it gives the detail items of FECAERequest the FECAEDetRequest type of the
    ''' service namespace.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECAEDetRequest
        Inherits FEDetRequest
    End Class

    ''' <summary>
    ''' It inherits every request detail field, so a consulted voucher carries its amounts, dates
    ''' and arrays plus the outcome fields below. Those are written after the inherited ones.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECompConsResponse
        Inherits FECAEDetRequest
        Public Resultado As String
        Public CodAutorizacion As String
        Public EmisionTipo As String
        Public FchVto As String
        Public FchProceso As String
        <XmlArrayItem("Obs")> Public Observaciones() As Obs
        Public PtoVta As Integer
        Public CbteTipo As Integer
    End Class

    ''' <summary>
    ''' CantReg is sent as set; nothing here derives it from the length of FeDetReq.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECAECabRequest
        Public CantReg As Integer
        Public PtoVta As Integer
        Public CbteTipo As Integer
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class FECAERequest
        Public FeCabReq As FECAECabRequest
        ''' <summary>
        ''' Each detail is written as a FECAEDetRequest element inside FeDetReq, in array order.
        ''' </summary>
        <XmlArrayItem("FECAEDetRequest")> Public FeDetReq() As FECAEDetRequest
    End Class

    ''' <summary>
    ''' Header of the FECAESolicitar answer; Resultado and Reproceso are kept as text, not mapped to
    ''' other types.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECAECabResponse
        Public Cuit As Long
        Public PtoVta As Integer
        Public CbteTipo As Integer
        Public FchProceso As String
        Public CantReg As Integer
        Public Resultado As String
        Public Reproceso As String
    End Class

    ''' <summary>
    ''' CAE and CAEFchVto stay Nothing when the answer omits them, and Observaciones stays Nothing
    ''' when there are no Obs.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECAEDetResponse
        Public Concepto As Integer
        Public DocTipo As Integer
        Public DocNro As Long
        Public CbteDesde As Long
        Public CbteHasta As Long
        Public CbteFch As String
        Public Resultado As String
        <XmlArrayItem("Obs")> Public Observaciones() As Obs
        Public CAE As String
        Public CAEFchVto As String
    End Class

    ''' <summary>
    ''' FeCabResp and FeDetResp give the outcome; Events and Errors are Nothing when the answer has
    ''' none.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECAEResponse
        Public FeCabResp As FECAECabResponse
        <XmlArrayItem("FECAEDetResponse")> Public FeDetResp() As FECAEDetResponse
        <XmlArrayItem("Evt")> Public Events() As Evt
        <XmlArrayItem("Err")> Public Errors() As Err
    End Class

    ''' <summary>
    ''' Identifies one voucher by type, number and point of sale; the fields are written in this
    ''' order.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FECompConsultaReq
        Public CbteTipo As Integer
        Public CbteNro As Long
        Public PtoVta As Integer
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class FECompConsultaResponse
        Public ResultGet As FECompConsResponse
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    ''' <summary>
    ''' CbteNro is read into an Integer; a missing element leaves it 0.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class FERecuperaLastCbteResponse
        Public PtoVta As Integer
        Public CbteTipo As Integer
        Public CbteNro As Integer
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    ''' <summary>
    ''' The parameter types share Id, Desc and the dates FchDesde and FchHasta, with the dates kept
    ''' as text.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class DocTipo
        Public Id As Integer
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class DocTipoResponse
        <XmlArrayItem("DocTipo")> Public ResultGet() As DocTipo
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class Moneda
        Public Id As String
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class MonedaResponse
        <XmlArrayItem("Moneda")> Public ResultGet() As Moneda
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class CbteTipo
        Public Id As Integer
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class CbteTipoResponse
        <XmlArrayItem("CbteTipo")> Public ResultGet() As CbteTipo
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class ConceptoTipo
        Public Id As Integer
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class ConceptoTipoResponse
        <XmlArrayItem("ConceptoTipo")> Public ResultGet() As ConceptoTipo
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    ''' <summary>
    ''' Id is text here, while DocTipo, CbteTipo and ConceptoTipo use Integer ids.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class IvaTipo
        Public Id As String
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class IvaTipoResponse
        <XmlArrayItem("IvaTipo")> Public ResultGet() As IvaTipo
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class OpcionalTipo
        Public Id As String
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class OpcionalTipoResponse
        <XmlArrayItem("OpcionalTipo")> Public ResultGet() As OpcionalTipo
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    ''' <summary>
    ''' Id is a Short, like Tributo.Id, so a value read here can be copied into a Tributo without
    ''' conversion.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class TributoTipo
        Public Id As Short
        Public Desc As String
        Public FchDesde As String
        Public FchHasta As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class FETributoResponse
        <XmlArrayItem("TributoTipo")> Public ResultGet() As TributoTipo
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    ''' <summary>
    ''' Bloqueado and FchBaja are text; nothing here turns them into a Boolean or a Date.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class PtoVenta
        Public Nro As Integer
        Public EmisionTipo As String
        Public Bloqueado As String
        Public FchBaja As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class FEPtoVentaResponse
        <XmlArrayItem("PtoVenta")> Public ResultGet() As PtoVenta
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

    ''' <summary>
    ''' The rate is a Double, and FchCotiz stays as the text returned.
    ''' </summary>
    <XmlType([Namespace]:=Service.NS)>
    Public Class Cotizacion
        Public MonId As String
        Public MonCotiz As Double
        Public FchCotiz As String
    End Class

    <XmlType([Namespace]:=Service.NS)>
    Public Class FECotizacionResponse
        Public ResultGet As Cotizacion
        <XmlArrayItem("Err")> Public Errors() As Err
        <XmlArrayItem("Evt")> Public Events() As Evt
    End Class

End Namespace
