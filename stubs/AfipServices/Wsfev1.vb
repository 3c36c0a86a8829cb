' Stand-in of the electronic invoice service WSFEv1: keeps the last number authorised per CUIT,
' point of sale and voucher type, authorises the next one with a CAE after checking number and
' totals, answers queries from what it authorised, and lists the reference tables of AfipServices.xml.
Imports System.Globalization

Public Class Autorizado
    Public Cuit As Long
    Public PtoVta As Integer
    Public CbteTipo As Integer
    Public Detalle As XElement
    Public CAE As String
    Public CAEFchVto As String
    Public FchProceso As String
End Class

Public Module Wsfev1
    Public ReadOnly NS As XNamespace = "http://ar.gov.afip.dif.FEV1/"
    Private ReadOnly Ultimos As New Dictionary(Of String, Long)
    Public ReadOnly Comprobantes As New List(Of Autorizado)
    Private ContadorCAE As Long = 0
    Public ArchivoEstado As String

    ''' <summary>
    ''' Loads the vouchers authorised in earlier runs, so numbering goes on after a restart.
    ''' </summary>
    Public Sub Cargar(archivo As String)
        ArchivoEstado = archivo
        If Not IO.File.Exists(archivo) Then Return
        For Each c In XDocument.Load(archivo).Root.Elements("Comprobante")
            Dim a As New Autorizado With {.Cuit = CLng(c.@Cuit), .PtoVta = CInt(c.@PtoVta), .CbteTipo = CInt(c.@CbteTipo), .CAE = c.@CAE,
                                          .CAEFchVto = c.@CAEFchVto, .FchProceso = c.@FchProceso, .Detalle = c.Elements().First()}
            Comprobantes.Add(a)
            Dim k = Clave(a.Cuit, a.PtoVta, a.CbteTipo)
            Dim nro = CLng(Valor(a.Detalle, "CbteDesde"))
            Dim ultimo As Long = 0
            If Not Ultimos.TryGetValue(k, ultimo) OrElse nro > ultimo Then Ultimos(k) = nro
        Next
        ContadorCAE = Comprobantes.Count
    End Sub

    Private Sub Guardar()
        If ArchivoEstado Is Nothing Then Return
        Dim doc As New XElement("Autorizados", Comprobantes.Select(Function(a) New XElement("Comprobante",
            New XAttribute("Cuit", a.Cuit), New XAttribute("PtoVta", a.PtoVta), New XAttribute("CbteTipo", a.CbteTipo),
            New XAttribute("CAE", a.CAE), New XAttribute("CAEFchVto", a.CAEFchVto), New XAttribute("FchProceso", a.FchProceso), a.Detalle)))
        doc.Save(ArchivoEstado)
    End Sub

    Private ReadOnly Tablas As New Dictionary(Of String, String) From {
        {"FEParamGetTiposDoc", "DocTipo"}, {"FEParamGetTiposMonedas", "Moneda"}, {"FEParamGetTiposCbte", "CbteTipo"},
        {"FEParamGetTiposConcepto", "ConceptoTipo"}, {"FEParamGetTiposIva", "IvaTipo"}, {"FEParamGetTiposOpcional", "OpcionalTipo"},
        {"FEParamGetTiposTributos", "TributoTipo"}}

    Private Function E(nombre As String, ParamArray contenido As Object()) As XElement
        Return New XElement(NS + nombre, contenido)
    End Function

    Private Function Errores(codigo As Integer, mensaje As String) As XElement
        Return E("Errors", E("Err", E("Code", codigo), E("Msg", mensaje)))
    End Function

    Private Function Clave(cuit As Long, ptoVta As Integer, tipo As Integer) As String
        Return cuit & "|" & ptoVta & "|" & tipo
    End Function

    Public Function Atender(op As XElement) As XElement
        Dim nombre As String = op.Name.LocalName
        Dim respuesta As XElement = E(nombre & "Response")
        Dim resultado As XElement = E(nombre & "Result")
        respuesta.Add(resultado)

        If nombre = "FEDummy" Then
            resultado.Add(E("AppServer", "OK"), E("DbServer", "OK"), E("AuthServer", "OK"))
            Return respuesta
        End If

        Dim auth As XElement = Hijo(op, "Auth")
        Dim cuit As Long
        Dim errorAuth As String = Wsaa.Validar(Valor(auth, "Token"), Valor(auth, "Sign"), "wsfe", cuit)
        ' The CUIT in Auth must equal the certificate's CUIT. The real service also accepts a CUIT
        ' that has delegated the service to the certificate's holder.
        If errorAuth Is Nothing AndAlso Valor(auth, "Cuit") <> cuit.ToString() Then
            errorAuth = "ValidacionDeToken: No aparecio CUIT en lista de relaciones: " & Valor(auth, "Cuit")
        End If
        If errorAuth IsNot Nothing Then
            resultado.Add(Errores(600, errorAuth))
            Return respuesta
        End If

        Select Case nombre
            Case "FECompUltimoAutorizado"
                Dim pv = CInt(Valor(op, "PtoVta")), tipo = CInt(Valor(op, "CbteTipo"))
                Dim ultimo As Long = 0
                Ultimos.TryGetValue(Clave(cuit, pv, tipo), ultimo)
                resultado.Add(E("PtoVta", pv), E("CbteTipo", tipo), E("CbteNro", ultimo))
            Case "FECAESolicitar"
                Solicitar(cuit, Hijo(op, "FeCAEReq"), resultado)
            Case "FECompConsultar"
                Dim req = Hijo(op, "FeCompConsReq")
                Dim pv = CInt(Valor(req, "PtoVta")), tipo = CInt(Valor(req, "CbteTipo")), nro = CLng(Valor(req, "CbteNro"))
                Dim a = Comprobantes.FirstOrDefault(Function(x) x.Cuit = cuit AndAlso x.PtoVta = pv AndAlso x.CbteTipo = tipo AndAlso CLng(Valor(x.Detalle, "CbteDesde")) = nro)
                If a Is Nothing Then
                    resultado.Add(Errores(602, "Sin Resultados: - en Metodo FECompConsultar"))
                Else
                    Dim r = E("ResultGet")
                    For Each campo In a.Detalle.Elements()
                        r.Add(Renombrar(campo))
                    Next
                    r.Add(E("Resultado", "A"), E("CodAutorizacion", a.CAE), E("EmisionTipo", "CAE"), E("FchVto", a.CAEFchVto),
                          E("FchProceso", a.FchProceso), E("PtoVta", a.PtoVta), E("CbteTipo", a.CbteTipo))
                    resultado.Add(r)
                End If
            Case "FEParamGetPtosVenta"
                ' Points of sale are taken only from vouchers this stub has already authorised, so
                ' a CUIT with none gets error 602. The real service lists the points of sale
                ' registered for the CUIT.
                Dim puntos = Comprobantes.Where(Function(x) x.Cuit = cuit).Select(Function(x) x.PtoVta).Distinct().OrderBy(Function(x) x).ToList()
                If puntos.Count = 0 Then
                    resultado.Add(Errores(602, "Sin Resultados: - en Metodo FEParamGetPtosVenta"))
                Else
                    resultado.Add(E("ResultGet", puntos.Select(Function(p) E("PtoVenta", E("Nro", p), E("EmisionTipo", "CAE"), E("Bloqueado", "N"), E("FchBaja", "NULL")))))
                End If
            Case "FEParamGetCotizacion"
                Dim monId As String = Valor(op, "MonId")
                Dim c = Program.Datos.Root.Element("Cotizaciones").Elements("Cotizacion").FirstOrDefault(Function(x) CStr(x.@MonId) = monId)
                If monId = "PES" Then
                    resultado.Add(E("ResultGet", E("MonId", "PES"), E("MonCotiz", 1), E("FchCotiz", Date.Today.ToString("yyyyMMdd"))))
                ElseIf c Is Nothing Then
                    resultado.Add(Errores(600, "El campo MonId no existe en la tabla de monedas: " & monId))
                Else
                    resultado.Add(E("ResultGet", E("MonId", monId), E("MonCotiz", c.@MonCotiz), E("FchCotiz", c.@FchCotiz)))
                End If
            Case Else
                If Not Tablas.ContainsKey(nombre) Then Throw New FaultException("Operacion desconocida " & nombre)
                Dim item As String = Tablas(nombre)
                Dim filas = Program.Datos.Root.Element("Parametros").Elements(item)
                resultado.Add(E("ResultGet", filas.Select(Function(f) E(item, E("Id", f.@Id), E("Desc", f.@Desc), E("FchDesde", "20100917"), E("FchHasta", "NULL")))))
        End Select
        Return respuesta
    End Function

    Private Function Renombrar(el As XElement) As XElement
        If el.HasElements Then Return New XElement(NS + el.Name.LocalName, el.Elements().Select(Function(h) Renombrar(h)))
        Return New XElement(NS + el.Name.LocalName, el.Value)
    End Function

    Private Sub Solicitar(cuit As Long, req As XElement, resultado As XElement)
        Dim cab = Hijo(req, "FeCabReq")
        Dim pv = CInt(Valor(cab, "PtoVta")), tipo = CInt(Valor(cab, "CbteTipo")), cantidad = CInt(Valor(cab, "CantReg"))
        Dim detalles = Hijos(Hijo(req, "FeDetReq"), "FECAEDetRequest").ToList()
        Dim fchProceso As String = Date.Now.ToString("yyyyMMddHHmmss")
        If cantidad <> detalles.Count OrElse cantidad = 0 Then
            resultado.Add(Errores(10001, "CantReg debe ser igual a la cantidad de registros del detalle"))
            Return
        End If

        Dim respuestas As New List(Of XElement)
        Dim aprobados As Integer = 0
        For Each d In detalles
            Dim obs As New List(Of XElement)
            Dim desde = CLng(Valor(d, "CbteDesde")), hasta = CLng(Valor(d, "CbteHasta"))
            Dim ultimo As Long = 0
            Ultimos.TryGetValue(Clave(cuit, pv, tipo), ultimo)
            ' Each detail must carry a single number (CbteHasta equal to CbteDesde). The real
            ' service accepts number ranges for some voucher classes.
            If desde <> ultimo + 1 OrElse hasta <> desde Then
                obs.Add(E("Obs", E("Code", 10016), E("Msg", "El numero o fecha del comprobante no se corresponde con el proximo a autorizar. Consultar metodo FECompUltimoAutorizado.")))
            End If
            Dim fecha As Date
            ' Any well-formed date is accepted. The real service also limits how far CbteFch may
            ' be from the processing date.
            If Not Date.TryParseExact(Valor(d, "CbteFch"), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) Then
                obs.Add(E("Obs", E("Code", 10015), E("Msg", "El campo CbteFch debe tener formato yyyymmdd")))
                fecha = Date.Today
            End If
            ' Only numbering, the date format and these three sums are checked. The real service
            ' also rejects many other field combinations, such as invalid document types or VAT
            ' rates.
            Dim suma As Decimal = Numero(d, "ImpTotConc") + Numero(d, "ImpNeto") + Numero(d, "ImpOpEx") + Numero(d, "ImpTrib") + Numero(d, "ImpIVA")
            If Math.Abs(suma - Numero(d, "ImpTotal")) > 0.01D Then
                obs.Add(E("Obs", E("Code", 10048), E("Msg", "El campo ImpTotal (" & Texto(Numero(d, "ImpTotal")) & ") debe ser igual a la suma de ImpTotConc + ImpNeto + ImpOpEx + ImpTrib + ImpIVA (" & Texto(suma) & ").")))
            End If
            Dim sumaIva As Decimal = Hijos(Hijo(d, "Iva"), "AlicIva").Sum(Function(a) Numero(a, "Importe"))
            If Math.Abs(sumaIva - Numero(d, "ImpIVA")) > 0.01D Then
                obs.Add(E("Obs", E("Code", 10023), E("Msg", "La suma de los importes del array de IVA (" & Texto(sumaIva) & ") debe ser igual al valor ingresado en ImpIVA (" & Texto(Numero(d, "ImpIVA")) & ").")))
            End If
            Dim sumaTrib As Decimal = Hijos(Hijo(d, "Tributos"), "Tributo").Sum(Function(a) Numero(a, "Importe"))
            If Math.Abs(sumaTrib - Numero(d, "ImpTrib")) > 0.01D Then
                obs.Add(E("Obs", E("Code", 10029), E("Msg", "La suma de los importes del array de tributos (" & Texto(sumaTrib) & ") debe ser igual al valor ingresado en ImpTrib (" & Texto(Numero(d, "ImpTrib")) & ").")))
            End If

            Dim r = E("FECAEDetResponse", E("Concepto", Valor(d, "Concepto")), E("DocTipo", Valor(d, "DocTipo")), E("DocNro", Valor(d, "DocNro")),
                      E("CbteDesde", desde), E("CbteHasta", hasta), E("CbteFch", Valor(d, "CbteFch")))
            If obs.Count = 0 Then
                ContadorCAE += 1
                Dim cae As String = (70000000000000L + (Date.Now.Ticks \ 10000000L Mod 100000000L) * 100L + ContadorCAE Mod 100L).ToString()
                Dim vence As String = fecha.AddDays(10).ToString("yyyyMMdd")
                Ultimos(Clave(cuit, pv, tipo)) = desde
                Comprobantes.Add(New Autorizado With {.Cuit = cuit, .PtoVta = pv, .CbteTipo = tipo, .Detalle = New XElement(d), .CAE = cae, .CAEFchVto = vence, .FchProceso = fchProceso})
                r.Add(E("Resultado", "A"), E("CAE", cae), E("CAEFchVto", vence))
                aprobados += 1
            Else
                r.Add(E("Resultado", "R"), E("Observaciones", obs), E("CAE", ""), E("CAEFchVto", ""))
            End If
            respuestas.Add(r)
        Next

        If aprobados > 0 Then Guardar()
        ' Reproceso is always "N". The real service answers a resent, already-authorised voucher
        ' with Reproceso "S" and the same CAE. Here such a resend is rejected with 10016 because
        ' its number is no longer the next one.
        Dim resultadoCab As String = If(aprobados = detalles.Count, "A", If(aprobados = 0, "R", "P"))
        resultado.Add(E("FeCabResp", E("Cuit", cuit), E("PtoVta", pv), E("CbteTipo", tipo), E("FchProceso", fchProceso),
                        E("CantReg", cantidad), E("Resultado", resultadoCab), E("Reproceso", "N")),
                      E("FeDetResp", respuestas))
    End Sub
End Module
