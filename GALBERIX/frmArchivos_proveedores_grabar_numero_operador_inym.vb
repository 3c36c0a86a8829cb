''' <summary>
''' Asks for an operator number. Aceptar trims it and clears CANCELADO, Cancelar keeps it True, and
''' both hide so the caller can read txtNumero_operador.
''' </summary>
Public Class frmArchivos_proveedores_grabar_numero_operador_inym

    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        txtNumero_operador.Text = txtNumero_operador.Text.Trim
        CANCELADO = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Hide()
    End Sub

End Class
