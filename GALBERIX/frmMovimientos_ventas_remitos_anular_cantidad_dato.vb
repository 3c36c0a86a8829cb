''' <summary>
''' Pide la cantidad anulada (rechazada) y las observaciones de un renglón de remito de venta; la
''' cantidad va de cero a lo remitido y no facturado. El que llama lee txtCantidad.Text y
''' txtObservaciones.Text cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_remitos_anular_cantidad_dato

    Public cancelado As Boolean = True
    Public PARAMETRO_CANTIDAD As Decimal
    Public PARAMETRO_CANTIDAD_FACTURADO As Decimal

    Private Sub frmMovimientos_ventas_remitos_anular_cantidad_dato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        If txtCantidad.Text = "" Then txtCantidad.Text = Format(0D, FORMATO_CANTIDAD)
        txtObservaciones.MaxLength = 255
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal
        If Not Decimal.TryParse(txtCantidad.Text, valor) OrElse valor < 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        If valor > PARAMETRO_CANTIDAD - PARAMETRO_CANTIDAD_FACTURADO Then
            MessageBox.Show("La cantidad anulada no puede superar la cantidad remitida y no facturada (" & Format(PARAMETRO_CANTIDAD - PARAMETRO_CANTIDAD_FACTURADO, FORMATO_CANTIDAD) & ").", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_anular_cantidad_dato_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
