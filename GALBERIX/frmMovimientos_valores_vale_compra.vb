''' <summary>
''' Takes a purchase voucher as a means of payment in a treasury receipt: the same dialog as the
''' point of sale's (frmPV_Movimientos_punto_de_venta_pago_vales_compra), with the same members
''' (PARAMETRO_dsASIENTOS_TESORERIA, PARAMETRO_IMPORTE, CANCELADO, REGISTRO, txtSerie, txtNumero,
''' txtImporte). To edit an entry the caller fills the boxes and locks series and number.
''' </summary>
Public Class frmMovimientos_valores_vale_compra
    Inherits frmPV_Movimientos_punto_de_venta_pago_vales_compra
End Class
