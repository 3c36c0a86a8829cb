''' <summary>
''' Un tipo de comprobante de venta habilitado en esta estación y el punto de venta con que se emite.
''' </summary>
Public Class ClassComprobante
    Public tipo As Short
    Public punto_venta As Integer
End Class
