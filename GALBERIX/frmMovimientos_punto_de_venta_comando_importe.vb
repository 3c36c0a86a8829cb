' Dialog that reads a positive amount from a text box and hands it back through public fields.
' Enter validates the text and, on success, sets CANCELADO to False and hides the form; Escape
' sets CANCELADO to True and hides it. Because the form is hidden rather than closed, the instance
' and both fields stay readable by the caller.
Imports Fenix_Datos_GT

Public Class frmMovimientos_punto_de_venta_comando_importe

    Public CANCELADO As Boolean = True
    Public PARAMETRO_PRECIO As Decimal


    Private Sub frmMovimientos_punto_de_venta_precio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub


    Private Sub txtPrecio_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' On failure TryParse also resets PARAMETRO_PRECIO to 0, so the field is meaningful
            ' only once CANCELADO is False.
            If Not Decimal.TryParse(txtImporte.Text, PARAMETRO_PRECIO) Then
                MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtImporte.Focus()
                Exit Sub
            End If

            ' Zero and negative amounts, for example 0 or -5, keep the dialog open with the focus
            ' on the text box.
            If PARAMETRO_PRECIO <= 0 Then
                MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtImporte.Focus()
                Exit Sub
            End If

            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoCampo_Importe)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.TipoCampo_Nombre)
    End Sub
End Class
