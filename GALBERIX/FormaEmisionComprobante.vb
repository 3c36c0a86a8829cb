''' <summary>
''' ORDENES_PAGO.TIPO_FORMA_EMISION of the payment orders to harvest crews (cuadrilleros), as
''' frmMovimientos_ordenes_pago_grabar_cuadrillero issues them.
''' </summary>
Public Enum FormaEmisionComprobante As Byte
    PREIMPRESO = Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionOrdenPagoENUM.SERVICIO_DE_COSECHA_AGRICOLA
End Enum
