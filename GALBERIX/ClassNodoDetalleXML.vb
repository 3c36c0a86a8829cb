Public Class ClassNodoDetalleXML
    Inherits ClassNodoDocumentoXML

    ''' <summary>The kinds of node of the format file (the node's "tipo"), read by name.</summary>
    Public Enum TiposNodosDetalleENUM
        FORMULA
        TEXTO
    End Enum

    Public Sub New(ByVal pTitulo As String, ByVal pFormula As String, ByVal pFormato As String, ByVal pLongitud As Short, ByVal pAlineado As String, ByVal px As Single)
        tipo = "FORMULA"
        Titulo = pTitulo
        Formula = pFormula
        Formato = pFormato
        Longitud = pLongitud
        Alineado = pAlineado
        x = px
    End Sub
End Class
