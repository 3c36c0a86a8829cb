''' <summary>
''' Shown before an electronic invoice is issued while the company works with a manual invoice
''' date: the same dialog as Parámetros > Cambiar fecha de facturación
''' (frmArchivos_prarametros_cambiar_fecha_fe), so the date can be confirmed, changed or set back to
''' automatic. CANCELADO stays True when the user cancels, and the invoice is then not issued.
''' </summary>
Public Class frmMovimientos_ventas_facturas_cambiar_fecha_fe2
    Inherits frmArchivos_prarametros_cambiar_fecha_fe
End Class
