''' <summary>
''' Pide los datos de un renglón de recepción de compra cuyo ítem no tiene código en la tabla de
''' ítems: descripción, código de barras, unidad de medida y cantidades aceptada y rechazada. El que
''' llama pone los valores actuales y los lee cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_compras_recepcion_grabar_item_inexistente

    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_compras_recepcion_grabar_item_inexistente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad_aceptado.KeyPress, txtCantidad_rechazado.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim aceptado As Decimal, rechazado As Decimal
        txtDescripcion.Text = txtDescripcion.Text.Trim
        If txtDescripcion.Text = "" Then
            MessageBox.Show("Indique la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtCantidad_aceptado.Text, aceptado) OrElse aceptado < 0 Then
            MessageBox.Show("Cantidad aceptada inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad_aceptado.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtCantidad_rechazado.Text, rechazado) OrElse rechazado < 0 Then
            MessageBox.Show("Cantidad rechazada inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad_rechazado.Focus()
            Exit Sub
        End If
        If aceptado + rechazado = 0 Then
            MessageBox.Show("Indique la cantidad recibida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad_aceptado.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_recepcion_grabar_item_inexistente_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
