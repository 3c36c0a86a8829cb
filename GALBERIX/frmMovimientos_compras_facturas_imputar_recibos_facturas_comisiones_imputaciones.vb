''' <summary>
''' Declares this Friend class with no members in this declaration.
''' </summary>
Friend Class frmMovimientos_compras_facturas_imputar_recibos_facturas_comisiones_imputaciones

End Class
