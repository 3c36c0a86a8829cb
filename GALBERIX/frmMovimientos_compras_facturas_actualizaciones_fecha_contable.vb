''' <summary>
''' Pide la nueva fecha contable de la factura de compra. El que llama pone la actual en
''' txtFecha_contable y lee txtFecha_contable.Text (dd/MM/yyyy) cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_compras_facturas_actualizaciones_fecha_contable

    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        If Not Date.TryParseExact(txtFecha_contable.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_contable.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_actualizaciones_fecha_contable_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
