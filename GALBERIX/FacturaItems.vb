''' <summary>COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO of an invoice line: 1 an item bought (goods), 2 an expense concept.</summary>
Public Enum FacturaItems As Byte
    COMPRA = 1
End Enum
