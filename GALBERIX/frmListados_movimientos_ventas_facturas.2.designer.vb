Partial Class frmListados_movimientos_ventas_facturas
    Inherits System.Windows.Forms.Form

End Class
