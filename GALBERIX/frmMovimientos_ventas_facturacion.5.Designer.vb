Partial Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

End Class
