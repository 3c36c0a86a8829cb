''' <summary>
''' Asks for the new description written on the selected purchase invoice. Hidden, not closed, so the caller reads
''' CANCELADO and txtDescripcion after it returns.
''' </summary>
Public Class frmMovimientos_compras_facturas_actualizar_descripcion
    ''' <summary>Starts True; only Aceptar with a description sets it False.</summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        txtDescripcion.Text = txtDescripcion.Text.Trim
        If txtDescripcion.Text = "" Then
            oMessageBox.MostrarError("Ingrese la descripción.", "MOVIMIENTOS > COMPRAS > Actualizar descripción")
            txtDescripcion.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_actualizar_descripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub
End Class
