Partial Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgcVendedor2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
