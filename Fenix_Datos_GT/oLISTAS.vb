''' <summary>Lists of fixed values that the printing code compares stored columns with.</summary>
Public Class oLISTAS

    ''' <summary>Sale condition of a voucher (VENTAS_FACTURAS.CONDICION_VENTA), as TiposCondicionVentaENUM stores it.</summary>
    Public Enum EnumCondicionVenta As Byte
        Contado = TiposCondicionVentaENUM.CONTADO
        CuentaCorriente = TiposCondicionVentaENUM.CUENTA_CORRIENTE
    End Enum

End Class
