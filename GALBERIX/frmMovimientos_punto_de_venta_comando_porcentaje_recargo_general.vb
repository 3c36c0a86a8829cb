Imports Fenix_Datos_GT

''' <summary>
''' Point-of-sale command: asks for the general surcharge percentage of the receipt (the caller stores it negated). Hidden, not closed, so the caller
''' reads CANCELADO and txtPorcentaje after it returns.
''' </summary>
Public Class frmMovimientos_punto_de_venta_comando_porcentaje_recargo_general

    ''' <summary>
    ''' Starts True, and only a valid Enter sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_punto_de_venta_comando_porcentaje_recargo_general_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtPorcentaje_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPorcentaje.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim VALOR As Decimal
            If Not Decimal.TryParse(txtPorcentaje.Text, VALOR) OrElse VALOR < 0 Then
                MessageBox.Show("Ingrese un valor mayor o igual a cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtPorcentaje.Focus()
                Exit Sub
            End If
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub txtPorcentaje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoCampo_Importe)
    End Sub
End Class
