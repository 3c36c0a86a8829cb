''' <summary>
''' Collects a date, a point-of-sale number and a receipt number, and reports the result through the
''' cancelado flag. The form hides instead of closing, so the caller can still read the flag and the
''' text boxes after it returns. F12 acts as the Accept button. Each text box selects its contents
''' on focus, and both number boxes are zero-padded when they lose focus.
''' </summary>
Public Class frmMovimientos_recibos_grabar_dialogo_numero
    ''' <summary>
    ''' Starts True, and only a fully successful Accept sets it False, while Cancel resets it to
    ''' True.
    ''' </summary>
    Public cancelado As Boolean = True
    Private Sub frmMovimientos_ordenes_pago_dialogo_numero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fecha_aux As DateTime
        ' The fields are checked in the order date, point of sale, number; the first failure shows
        ' a message, focuses that box and exits, leaving cancelado unchanged. The parsed values
        ' are discarded.
        If (DateTime.TryParse(txtFecha.Text, fecha_aux) = False) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtFecha.Focus()
            Exit Sub
        End If
        Dim punto As Integer
        If (Integer.TryParse(txtNumero1.Text, punto) = False) Then
            MessageBox.Show("Punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtNumero1.Focus()
            Exit Sub
        End If
        Dim numero As Integer
        If (Integer.TryParse(txtNumero2.Text, numero) = False) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            txtNumero2.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Hide()
    End Sub
    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim a As Integer
        If Integer.TryParse(txtNumero2.Text, a) Then
            ' Pads to eight digits, for example 42 becomes "00000042"; text that does not parse is
            ' left as typed so Accept rejects it.
            txtNumero2.Text = Format(a, "00000000")
        End If
    End Sub
    Private Sub txtNumero1_GotFocus(sender As Object, e As EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub
    Private Sub txtNumero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Entero)
    End Sub
    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus
        Dim a As Integer
        If Integer.TryParse(txtNumero1.Text, a) Then
            ' Pads to five digits, for example 3 becomes "00003".
            txtNumero1.Text = Format(a, "00000")
        End If
    End Sub
    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        ' Refocusing the date box and sending TAB moves the cursor to the next control in tab
        ' order.
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub
    Private Sub txtFecha_GotFocus(sender As Object, e As EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub
    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Entero)
    End Sub
    Private Sub txtNumero2_GotFocus(sender As Object, e As EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub
    Private Sub txtNumero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Entero)
    End Sub
End Class
