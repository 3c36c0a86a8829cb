Public Class ClassNodoTotalesXML
    Inherits ClassNodoDocumentoXML

    ''' <summary>The kinds of node of the format file (the node's "tipo"), read by name.</summary>
    Public Enum TiposNodosTotalesENUM
        FORMULA
        TEXTO
    End Enum

    Public Sub New(ByVal pTitulo As String, ByVal pLugart_titulo As Byte, ByVal pFormula As String, ByVal pFormato As String, ByVal pLongitud As Short, ByVal pAlineado As String, ByVal px As Single, ByVal py As Single)
        tipo = "FORMULA"
        Titulo = pTitulo
        lugar_titulo = pLugart_titulo
        Formula = pFormula
        Formato = pFormato
        Longitud = pLongitud
        Alineado = pAlineado
        x = px
        y = py
    End Sub
End Class
