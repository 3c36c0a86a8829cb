''' <summary>
''' Asks for the point of sale and the number of the voucher to look up in the electronic-invoice
''' service. The caller reads cancelado, txtPunto_de_venta and txtNumero_comprobante after
''' ShowDialog.
''' </summary>
Public Class frmHerramientas_consultas_web_service_dialogo_numero_comprobante

    ''' <summary>
    ''' Stays True unless both numbers were given.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim punto_venta As Integer, numero As Long
        If Not Integer.TryParse(txtPunto_de_venta.Text, punto_venta) OrElse punto_venta <= 0 Then
            MessageBox.Show("Punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPunto_de_venta.Focus()
            Exit Sub
        End If
        If Not Long.TryParse(txtNumero_comprobante.Text, numero) OrElse numero <= 0 Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_comprobante.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Close()
    End Sub

    Private Sub SoloNumeros_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPunto_de_venta.KeyPress, txtNumero_comprobante.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub
End Class
