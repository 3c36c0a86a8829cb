Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Shows the address a document is e-mailed to (prefilled by the caller) and lets it be changed
''' for this send. The caller reads DialogResult (Cancel drops the send) and txtMail.
''' </summary>
Public Class frmMovimientos_ventas_facturas_electronicas_Cambiar_direccion_email

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        txtMail.Text = txtMail.Text.Trim
        ' One or more addresses separated by ";", each a name, an @ and a domain with a dot.
        For Each direccion As String In txtMail.Text.Split(";"c)
            If Not System.Text.RegularExpressions.Regex.IsMatch(direccion.Trim, "^[^@\s]+@[^@\s]+\.[^@\s]+$") Then
                oMessageBox.MostrarError("Dirección de e-mail inválida.", "MOVIMIENTOS > VENTAS > Enviar por e-mail")
                txtMail.Focus()
                Exit Sub
            End If
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmMovimientos_ventas_facturas_electronicas_Cambiar_direccion_email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub
End Class
