''' <summary>
''' Lets the user check or change the recipients, subject and body of a mail before the caller sends
''' it. The caller fills txtDestinos, txtSubject and txtBody, and reads them and cancelado after
''' ShowDialog.
''' </summary>
Public Class frmSendMail

    ''' <summary>
    ''' Stays True unless Enviar was pressed with at least one valid address.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub cmdEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviar.Click
        ' Several recipients go separated by ";" or ",".
        Dim destinos = txtDestinos.Text.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(d) d.Trim).Where(Function(d) d <> "").ToList
        If destinos.Count = 0 OrElse Not destinos.All(Function(d) ValidaDireccionEmail(d)) Then
            MessageBox.Show("Dirección de correo incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDestinos.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Close()
    End Sub
End Class
