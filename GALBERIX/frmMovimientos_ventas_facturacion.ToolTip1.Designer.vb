Partial Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
