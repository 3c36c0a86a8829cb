''' <summary>
''' Pide la fecha y el detalle de un evento del pedido de venta (alta o modificación). El que llama
''' lee txtFecha.Text (dd/MM/yyyy) y txtDetalle.Text cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_pedidos_eventos2

    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ventas_pedidos_eventos2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        If Not IsDate(txtFecha.Text) Then txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        If Not Date.TryParseExact(txtFecha.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        If txtDetalle.Text.Trim = "" Then
            MessageBox.Show("Indique el detalle del evento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDetalle.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_pedidos_eventos2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
