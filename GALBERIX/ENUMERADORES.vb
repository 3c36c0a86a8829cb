''' <summary>Codes of the tables' type columns under the names the trade-balance statistics use.</summary>
Public Class ENUMERADORES

    ''' <summary>VENTAS_FACTURAS.TIPO_INTERNO.</summary>
    Public Enum TAB_TIPO_INTERNO As Byte
        FACTURA_A = Fenix_Datos_GT.eInternoComprobante.FACTURA
    End Enum

    ''' <summary>COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO: 1 an item (goods), 2 an expense concept.</summary>
    Public Enum TAB_TIPO_CONCEPTO As Byte
        ARTICULOS = 1
    End Enum

End Class
