Partial Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

End Class
