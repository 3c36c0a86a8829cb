' Pressing Escape on this form runs the exit toolbar button's click handler, passing along the key
' event's sender and arguments.
Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    Private Sub frmListados_movimientos_compras_tiques_bascula_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

End Class
