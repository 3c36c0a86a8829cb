''' <summary>
''' Pide la nueva cantidad imputada del renglón de la factura. El que llama lee txtCantidad.Text cuando cancelado queda
''' en False.
''' </summary>
Public Class frmMovimientos_ventas_remitos_dialogo_imputar_facturas_modificar

    ''' <summary>
    ''' cancelado starts True and Load sets it to True again, so closing the form any way other than
    ''' Aceptar leaves the caller seeing a cancel.
    ''' </summary>
    Public cancelado As Boolean = True
    Public PARAMETRO_REGISTRO_FACTURA As Integer
    Public PARAMETRO_RENGLON_FACTURA As Short

    Private Sub frmMovimientos_ventas_remitos_dialogo_imputar_facturas_modificar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim cantidad As Decimal
        ' Zero is rejected as well as negative values, so an entered 0 shows the error, and text
        ' that fails to parse under the current culture is rejected the same way.
        If Not Decimal.TryParse(txtCantidad.Text, cantidad) OrElse cantidad <= 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        cancelado = False
        ' Hide keeps the instance and its controls, so the caller can still read txtCantidad.Text
        ' and cancelado.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_dialogo_imputar_facturas_modificar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation as the Aceptar button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
