' Stand-in of the MiPyME credit invoice service FECred: the receiving obligation of a CUIT comes
' from the register (montoFCE of <Persona>), and the vouchers are the credit invoices (types 201 to
' 213) that the WSFEv1 stand-in authorised.
Public Module FECred
    Public ReadOnly NS As XNamespace = "http://ar.gob.afip.wsfecred/FECredService/"

    Private Function E(nombre As String, ParamArray contenido As Object()) As XElement
        Return New XElement(NS + nombre, contenido)
    End Function

    Public Function Atender(op As XElement) As XElement
        Dim nombre As String = op.Name.LocalName
        If nombre = "dummy" Then
            ' The dummy check here always answers OK for the application, authentication and
            ' database servers, whereas the real service reports the actual state of each one.
            Return E("dummyResponse", E("dummyReturn", E("appserver", "OK"), E("authserver", "OK"), E("dbserver", "OK")))
        End If
        Dim auth = Hijo(op, "authRequest")
        Dim cuit As Long
        Dim errorAuth = Wsaa.Validar(Valor(auth, "token"), Valor(auth, "sign"), "wsfecred", cuit)
        If errorAuth IsNot Nothing Then Throw New FaultException(errorAuth)
        If Valor(auth, "cuitRepresentada") <> cuit.ToString() Then Throw New FaultException("La CUIT representada no esta autorizada para el certificado")

        Select Case nombre
            Case "consultarMontoObligadoRecepcion"
                Dim p = PadronA5.Buscar(CLng(Valor(op, "cuitConsultada")))
                If p Is Nothing Then Throw New FaultException("No existe persona con ese Id")
                Dim monto As String = p.@montoFCE
                Return E("consultarMontoObligadoRecepcionResponse", E("consultarMontoObligadoRecepcionReturn",
                         E("obligado", If(monto Is Nothing, "N", "S")), E("montoDesde", If(monto, "0"))))
            Case "consultarComprobantes"
                Dim contraparte As String = Valor(op, "CUITContraparte")
                Dim tipo As String = Valor(op, "codTipoCmp")
                Dim lista = Wsfev1.Comprobantes.Where(Function(a) a.Cuit = cuit AndAlso a.CbteTipo >= 201 AndAlso a.CbteTipo <= 213 AndAlso
                                                          (contraparte Is Nothing OrElse Valor(a.Detalle, "DocNro") = contraparte) AndAlso
                                                          (tipo Is Nothing OrElse a.CbteTipo.ToString() = tipo))
                Return E("consultarComprobantesResponse", E("consultarCmpReturn", E("arrayComprobantes",
                         lista.Select(Function(a) E("comprobante", E("cuitEmisor", a.Cuit), E("codTipoCmp", a.CbteTipo), E("ptoVta", a.PtoVta),
                                                    E("nroCmp", Valor(a.Detalle, "CbteDesde")), E("fechaEmision", Valor(a.Detalle, "CbteFch")),
                                                    E("importeTotal", Valor(a.Detalle, "ImpTotal")))))))
            Case Else
                Throw New FaultException("Operacion desconocida " & nombre)
        End Select
    End Function
End Module
