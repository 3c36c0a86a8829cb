''' <summary>Codes of the electronic invoicing under the names the customer account statement uses.</summary>
Public Module mFacturacionElectronica

    ''' <summary>
    ''' VENTAS_FACTURAS.TIPO_INTERNO: the account statements leave out the vouchers of internal type 2, as
    ''' frmMovimientos_recibos_grabar does when it reads a customer's balance.
    ''' </summary>
    Public Enum TipoInternoTipoComprobante As Byte
        FACT_ELECTRON = 2
    End Enum

End Module
