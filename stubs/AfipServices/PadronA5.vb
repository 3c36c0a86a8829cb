' Stand-in of the taxpayer register, scope A5 (getPersona_v2): answers from the taxpayers that
' AfipServices.xml holds (<Padron>).
Public Module PadronA5
    Public ReadOnly NS As XNamespace = "http://a5.soap.ws.server.puc.sr/"

    Private Function E(nombre As String, ParamArray contenido As Object()) As XElement
        Return New XElement(NS + nombre, contenido)
    End Function

    Public Function Buscar(idPersona As Long) As XElement
        Return Program.Datos.Root.Element("Padron").Elements("Persona").FirstOrDefault(Function(p) CStr(p.@idPersona) = idPersona.ToString())
    End Function

    Public Function Atender(op As XElement) As XElement
        If op.Name.LocalName <> "getPersona_v2" AndAlso op.Name.LocalName <> "getPersona" Then Throw New FaultException("Operacion desconocida " & op.Name.LocalName)
        Dim cuit As Long
        Dim errorAuth = Wsaa.Validar(Valor(op, "token"), Valor(op, "sign"), "ws_sr_constancia_inscripcion", cuit)
        If errorAuth IsNot Nothing Then Throw New FaultException(errorAuth)
        If Valor(op, "cuitRepresentada") <> cuit.ToString() Then Throw New FaultException("La CUIT representada " & Valor(op, "cuitRepresentada") & " no esta autorizada para el certificado")
        Dim id As Long
        If Not Long.TryParse(Valor(op, "idPersona"), id) Then Throw New FaultException("El idPersona debe ser numerico")
        Dim p As XElement = Buscar(id)
        If p Is Nothing Then Throw New FaultException("No existe persona con ese Id")

        ' Builds only the general data, the fiscal address and the tax lists, whereas the real
        ' register response also carries other blocks, such as the activities.
        Dim generales = E("datosGenerales", E("idPersona", id), E("tipoPersona", p.@tipoPersona), E("estadoClave", p.@estadoClave))
        If p.@apellido IsNot Nothing Then generales.Add(E("apellido", p.@apellido))
        If p.@nombre IsNot Nothing Then generales.Add(E("nombre", p.@nombre))
        If p.@razonSocial IsNot Nothing Then generales.Add(E("razonSocial", p.@razonSocial))
        generales.Add(E("domicilioFiscal", E("direccion", p.@direccion), E("localidad", p.@localidad), E("codPostal", p.@codPostal),
                        E("idProvincia", p.@idProvincia), E("descripcionProvincia", p.@descripcionProvincia)))
        Dim persona = E("personaReturn", generales)
        For Each regimen In {"datosMonotributo", "datosRegimenGeneral"}
            Dim r = p.Element(If(regimen = "datosMonotributo", "Monotributo", "RegimenGeneral"))
            If r IsNot Nothing Then
                persona.Add(E(regimen, r.Elements("Impuesto").Select(Function(i) E("impuesto", E("idImpuesto", i.@id), E("descripcionImpuesto", i.@desc)))))
            End If
        Next
        Return E(op.Name.LocalName & "Response", persona)
    End Function
End Module
