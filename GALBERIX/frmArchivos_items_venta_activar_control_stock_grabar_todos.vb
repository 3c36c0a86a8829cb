Public Class frmArchivos_items_venta_activar_control_stock_grabar_todos

    ' The caller activates stock control of the selected items when CANCELADO is False.
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
