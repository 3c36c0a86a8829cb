''' <summary>Voucher type codes that filters compare against VENTAS_FACTURAS.TIPO_COMPROBANTE.</summary>
Public Class oTIPOS_COMPROBANTES

    ''' <summary>Internal voucher (not a fiscal one), shown only when PUBLIC_FLAG_COMPROBANTES_1001 is set.</summary>
    Public Const Codigo1001 As Short = 1001

End Class
