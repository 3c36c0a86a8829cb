Imports Fenix_Datos_GT

''' <summary>
''' Point-of-sale command: asks for the quantity of the next item. Hidden, not closed, so the caller
''' reads CANCELADO and txtCantidad after it returns.
''' </summary>
Public Class frmMovimientos_punto_de_venta_comando_cantidad

    ''' <summary>
    ''' Starts True, and only a valid Enter sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_punto_de_venta_comando_cantidad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtCantidad_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCantidad.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim VALOR As Decimal
            If Not Decimal.TryParse(txtCantidad.Text, VALOR) OrElse VALOR <= 0 Then
                MessageBox.Show("Ingrese un valor mayor que cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCantidad.Focus()
                Exit Sub
            End If
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoCampo_Importe)
    End Sub
End Class
