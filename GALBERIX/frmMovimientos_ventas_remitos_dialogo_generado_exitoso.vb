''' <summary>
''' Dialog closed either by its exit button or by F12, which the KeyDown handler routes to the same
''' click handler; registro is a public Long field.
''' </summary>
Public Class frmMovimientos_ventas_remitos_dialogo_generado_exitoso
    Public registro As Long

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_dialogo_generado_exitoso_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdSalir_Click(sender, e)
    End Sub
End Class
