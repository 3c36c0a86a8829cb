''' <summary>
''' Módulos del manual de funciones (MANUAL_FUNCIONES.MODULO) que el buscador de funciones lista para
''' las fórmulas del formato de factura: encabezado, detalle y totales (como CONST_FUNCIONES_IMPUESTOS).
''' </summary>
Public Module mFUNCIONES_IMPRESION_FACTURA
    Public Const CONST_FUNCIONES_IMPRESION_FACTURA_CABECERA As String = "FUNCIONES_IMPRESION_FACTURA_CABECERA"
    Public Const CONST_FUNCIONES_IMPRESION_FACTURA_DETALLE As String = "FUNCIONES_IMPRESION_FACTURA_DETALLE"
    Public Const CONST_FUNCIONES_IMPRESION_FACTURA_TOTALES As String = "FUNCIONES_IMPRESION_FACTURA_TOTALES"
End Module
