Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsVERSIONES

    ''' <summary>
    ''' SOAP client of the update server (VERSIONES.asmx): the newest published version of the
    ''' program, its date and its change summary. Url comes from the station's configuration
    ''' (wsVERSION).
    ''' </summary>
    <WebServiceBinding(Name:="VERSIONESSoap", [Namespace]:=VERSIONES.NS)>
    Public Class VERSIONES
        Inherits SoapHttpClientProtocol

        Friend Const NS As String = "http://tempuri.org/"

        Public Sub New()
            Me.Url = My.Settings.GT_wsVERSIONES_VERSIONES
        End Sub

        <SoapDocumentMethod(NS & "VersionGT", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function VersionGT() As String
            Return CStr(Me.Invoke("VersionGT", New Object() {})(0))
        End Function

        <SoapDocumentMethod(NS & "FechaVersionGT", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function FechaVersionGT() As Date
            Return CDate(Me.Invoke("FechaVersionGT", New Object() {})(0))
        End Function

        <SoapDocumentMethod(NS & "ResumenVersionGT", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function ResumenVersionGT() As String
            Return CStr(Me.Invoke("ResumenVersionGT", New Object() {})(0))
        End Function

        ''' <summary>
        ''' One line for each version published after the given one.
        ''' </summary>
        <SoapDocumentMethod(NS & "ResumenVersionGTPreciso", RequestNamespace:=NS, ResponseNamespace:=NS, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)>
        Public Function ResumenVersionGTPreciso(ByVal version As String) As String()
            Return CType(Me.Invoke("ResumenVersionGTPreciso", New Object() {version})(0), String())
        End Function

    End Class

End Namespace
