' Stand-in of the update server (VERSIONES.asmx): the newest published version of the program, its
' date and change summaries, read from <Versiones> of AfipServices.xml.
Imports System.Globalization

Public Module Versiones
    Public ReadOnly NS As XNamespace = "http://tempuri.org/"

    Private Function E(nombre As String, ParamArray contenido As Object()) As XElement
        Return New XElement(NS + nombre, contenido)
    End Function

    Private Function Publicadas() As List(Of XElement)
        Return Program.Datos.Root.Element("Versiones").Elements("Version").OrderBy(Function(v) Version.Parse(v.@numero)).ToList()
    End Function

    Public Function Atender(op As XElement) As XElement
        Dim nombre As String = op.Name.LocalName
        Dim ultima As XElement = Publicadas().Last()
        Dim resultado As Object
        Select Case nombre
            Case "VersionGT"
                resultado = ultima.@numero
            Case "FechaVersionGT"
                resultado = Date.ParseExact(ultima.@fecha, "yyyy-MM-dd", CultureInfo.InvariantCulture).ToString("yyyy-MM-ddT00:00:00")
            Case "ResumenVersionGT"
                resultado = ultima.Value.Trim()
            Case "ResumenVersionGTPreciso"
                Dim instalada As Version = Nothing
                If Not Version.TryParse(Valor(op, "version"), instalada) Then instalada = New Version(0, 0)
                resultado = Publicadas().Where(Function(v) Version.Parse(v.@numero) > instalada).
                        Select(Function(v) E("string", v.@numero & " (" & v.@fecha & "): " & v.Value.Trim())).ToList()
            Case Else
                Throw New FaultException("Operacion desconocida " & nombre)
        End Select
        Return E(nombre & "Response", E(nombre & "Result", resultado))
    End Function
End Module
