''' <summary>Voucher codes that the purchase settlements write into COMPRAS_FACTURAS.TIPO_COMPROBANTE.</summary>
Public Module Module3

    ''' <summary>AFIP voucher type codes.</summary>
    Public Enum COD_DOCUMENTO As Short
        ''' <summary>Liquidación B (AFIP code 64), the settlement a buyer issues to a producer.</summary>
        LIQUIDACION_COMPRA_B = 64
    End Enum

End Module
