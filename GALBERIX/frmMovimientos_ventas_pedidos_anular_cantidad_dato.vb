''' <summary>
''' Pide la cantidad anulada y las observaciones de un renglón de pedido de venta; la cantidad va de
''' cero a lo pedido y no facturado. El que llama lee txtCantidad.Text y txtObservaciones.Text
''' cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_pedidos_anular_cantidad_dato

    ''' <summary>
    ''' cancelado starts True and Load resets it. Only a passing cmdAceptar_Click sets it False.
    ''' </summary>
    Public cancelado As Boolean = True
    Public parametro_registro As Integer
    Public parametro_renglon As Short
    Public parametro_cantidad As Decimal
    Public parametro_cantidad_imputado As Decimal

    Private Sub frmMovimientos_ventas_pedidos_anular_cantidad_dato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        ' Zero is filled in only when the box is empty, so a quantity set by the caller before
        ' showing the form is kept.
        If txtCantidad.Text = "" Then txtCantidad.Text = Format(0D, FORMATO_CANTIDAD)
        txtObservaciones.MaxLength = 255
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal
        ' Zero is accepted, and only negative or non-numeric text is rejected here.
        If Not Decimal.TryParse(txtCantidad.Text, valor) OrElse valor < 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        ' The upper limit is the ordered quantity minus the quantity already imputed. For example,
        ' 10 ordered with 7 imputed allows up to 3, so 3 passes and 3.5 is rejected.
        If valor > parametro_cantidad - parametro_cantidad_imputado Then
            MessageBox.Show("La cantidad anulada no puede superar la cantidad pedida y no facturada (" & Format(parametro_cantidad - parametro_cantidad_imputado, FORMATO_CANTIDAD) & ").", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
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

    Private Sub frmMovimientos_ventas_pedidos_anular_cantidad_dato_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
