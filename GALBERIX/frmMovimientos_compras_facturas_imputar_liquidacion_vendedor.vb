' Partial form class whose constructor only calls InitializeComponent to build the form.
Partial Class frmMovimientos_compras_facturas_imputar_liquidacion_vendedor

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
