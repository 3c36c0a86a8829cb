''' <summary>
''' COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION: 1 a receipt whose goods are still to be invoiced, as
''' frmListados_movimientos_compras_remitos_sin_facturar_detallado_pantalla reads it.
''' </summary>
Public Enum CONTROL_FACTURACION As Byte
    SIN_FACTURAR = 1
End Enum
