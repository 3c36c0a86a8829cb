Partial Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

End Class
