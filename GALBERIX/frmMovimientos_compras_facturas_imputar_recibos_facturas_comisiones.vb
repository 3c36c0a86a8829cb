''' <summary>
''' Declares the class, with no members, fields or behavior in this declaration.
''' </summary>
Class frmMovimientos_compras_facturas_imputar_recibos_facturas_comisiones

End Class
