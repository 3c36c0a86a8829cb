''' <summary>
''' A layout node of kind TEXTO that carries only a title and an x, y position.
''' </summary>
Public Class ClassNodoTexto
    Inherits ClassNodoDocumentoXML

    Public Sub New(ByVal pTitulo As String, ByVal px As Single, ByVal py As Single)
        tipo = "TEXTO"
        Titulo = pTitulo
        x = px
        y = py
    End Sub

End Class
