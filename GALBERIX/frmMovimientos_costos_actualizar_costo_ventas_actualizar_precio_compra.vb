''' <summary>
''' Pide el nuevo precio de compra para los ítems seleccionados y, opcionalmente, la fecha del precio de compra (vacía
''' deja la fecha como está). El que llama lee txtPrecio.Text y txtFecha.Text cuando CANCELADO queda
''' en False.
''' </summary>
Public Class frmMovimientos_costos_actualizar_costo_ventas_actualizar_precio_compra

    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_costos_actualizar_costo_ventas_actualizar_precio_compra_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal, fecha As Date
        If Not Decimal.TryParse(txtPrecio.Text, valor) OrElse valor <= 0 Then
            MessageBox.Show("Valor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If
        If txtFecha.Text <> "  /  /" AndAlso Not Date.TryParseExact(txtFecha.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_costos_actualizar_costo_ventas_actualizar_precio_compra_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
