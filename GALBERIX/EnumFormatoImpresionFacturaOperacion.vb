''' <summary>
''' Formato de impresión del recibo X (ajuste local FORMATO_IMPRESION_RECIBO_X, 1 por defecto):
''' hoja carta (crReciboX) o rollo de terminal de 80 mm (crReciboXR80).
''' </summary>
Public Enum EnumFormatoImpresionFacturaOperacion As Byte
    _crFacturaOperacionCarta = 1
    _crFacturaOperacionTerminal = 2
End Enum
