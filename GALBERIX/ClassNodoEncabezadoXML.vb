Public Class ClassNodoEncabezadoXML
    Inherits ClassNodoDocumentoXML

    ''' <summary>The kinds of node of the format file (the node's "tipo"), read by name.</summary>
    Public Enum TiposNodosEncabezadoENUM
        FORMULA
        TEXTO
    End Enum

    Public Sub New(ByVal pTitulo As String, ByVal pFormula As String, ByVal pFormato As String, ByVal pLongitud As Short, ByVal pAlineado As String, ByVal px As Single, ByVal py As Single, ByVal pImprimir_titulo_campo As Boolean)
        tipo = "FORMULA"
        Titulo = pTitulo
        Formula = pFormula
        Formato = pFormato
        Longitud = pLongitud
        Alineado = pAlineado
        x = px
        y = py
        imprimir_titulo_campo = pImprimir_titulo_campo
    End Sub
End Class
