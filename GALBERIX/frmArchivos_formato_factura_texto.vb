Public Class frmArchivos_formato_factura_texto
    ' A fixed text of the printed voucher layout: what it says and where (X, Y) it is printed.
    ' Stays True unless Aceptar passes every check.
    Public cancelado As Boolean = True

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Trim(txtTitulo.Text) = "" Then
            MessageBox.Show("Falta el texto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTitulo.Focus()
            Exit Sub
        End If
        Dim posicion As Single
        If Not Single.TryParse(txtPosicion_X.Text, posicion) Then
            MessageBox.Show("La posición X no es válida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_X.Focus()
            Exit Sub
        End If
        If Not Single.TryParse(txtPosicion_Y.Text, posicion) Then
            MessageBox.Show("La posición Y no es válida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPosicion_Y.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
