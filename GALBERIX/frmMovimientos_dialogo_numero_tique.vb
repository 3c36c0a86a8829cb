''' <summary>
''' Dialog that closes either from its exit button or on F12, with both routes ending in the same
''' close handler.
''' </summary>
Public Class frmMovimientos_dialogo_numero_tique
    Public registro As Integer
    Private Sub frmMovimientos_dialogo_numero_tique_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' KeyEventArgs derives from EventArgs, so the key event's arguments pass straight
                ' to the click handler.
                Call cmdSalir_Click(sender, e)
        End Select
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
