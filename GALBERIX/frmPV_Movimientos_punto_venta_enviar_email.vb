Imports Fenix_Mensajes_Pantalla.oMessageBox

''' <summary>
''' Asks for the address the last receipt is e-mailed to, prefilled by the caller with the
''' customer's. Hidden, not closed, so the caller reads CANCELADO and txtMail after it returns.
''' </summary>
Public Class frmPV_Movimientos_punto_venta_enviar_email
    ''' <summary>
    ''' True after Escape, False only after Enter with an address that looks valid.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Movimientos_punto_venta_enviar_email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtMail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMail.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMail.Text = txtMail.Text.Trim
            ' One address: a name, an @ and a domain with a dot, no spaces.
            If Not System.Text.RegularExpressions.Regex.IsMatch(txtMail.Text, "^[^@\s]+@[^@\s]+\.[^@\s]+$") Then
                MostrarError("Dirección de e-mail inválida.", "PUNTO DE VENTA > Enviar comprobante por e-mail")
                txtMail.Focus()
                Exit Sub
            End If
            CANCELADO = False
            Me.Hide()
        End If
    End Sub
End Class
