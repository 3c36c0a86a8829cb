Imports Fenix_Datos_GT

''' <summary>
''' Point-of-sale command: asks for the price of the next item; left empty, the price comes
''' from the price list. Hidden, not closed, so the caller reads CANCELADO and txtPrecio after it
''' returns.
''' </summary>
Public Class frmMovimientos_punto_de_venta_comando_precio

    ''' <summary>
    ''' Starts True, and only a valid Enter sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_PRECIO As Decimal

    Private Sub frmMovimientos_punto_de_venta_comando_precio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtPrecio_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPrecio.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim VALOR As Decimal
            If txtPrecio.Text.Trim = "" Then
                PARAMETRO_PRECIO = 0
                txtPrecio.Text = ""
                CANCELADO = False
                Me.Hide()
                Exit Sub
            End If
            If Not Decimal.TryParse(txtPrecio.Text, VALOR) OrElse VALOR <= 0 Then
                MessageBox.Show("Ingrese un valor mayor que cero.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtPrecio.Focus()
                Exit Sub
            End If
            PARAMETRO_PRECIO = VALOR
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub txtPrecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        KeyPressed(e, KeyPressedENUM.TipoCampo_Importe)
    End Sub
End Class
