''' <summary>
''' Holds one field of a printed document layout: its kind, title, formula, format, length,
''' alignment, position and compiled formula object.
''' </summary>
Public Class ClassNodoDocumentoXML
    Public tipo As String
    Public Titulo As String
    Public lugar_titulo As Byte
    Public Formula As String
    Public Formato As String
    Public Alineado As String
    Public Longitud As Short
    Public x As Single
    Public y As Single
    Public imprimir_titulo_campo As Boolean

    Public oFormula As ValleVo.ClassFormula
End Class
