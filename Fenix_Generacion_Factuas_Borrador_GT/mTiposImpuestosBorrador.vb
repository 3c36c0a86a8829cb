''' <summary>
''' Signo con que los impuestos dinámicos calculan sobre los renglones del borrador
''' (oImpuestos.IniciarParametros): una factura suma con 1.
''' </summary>
Public Enum PERCREC
    CREDITO = 1
End Enum

''' <summary>
''' Lo que devuelve ClassImpuesto.INCLUIR de un impuesto dinámico: 1 cuando su condición de inclusión
''' se cumple, 0 cuando no.
''' </summary>
Public Enum INCLUID
    NO = 0
    SI = 1
End Enum
