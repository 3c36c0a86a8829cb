' Collects a date, a point of sale, a number and a letter, and validates them before a save goes
' ahead. The caller reads CANCELADO after the form hides and reads the entered values from its
' text boxes. Accepting checks the fields in order: date, point of sale, number, letter, then
' whether the point of sale exists in oTABLA_PUNTOS_VENTA. The first failure shows a message,
' focuses the offending field and keeps the dialog open.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Public Class frmMovimientos_ventas_remitos_grabar_dialogo_numero
    ''' <summary>
    ''' Starts True, and only cmdAceptar_Click sets it False, once every check has passed.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_ordenes_pago_dialogo_numero_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 runs the same validation as the accept button.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim d As DateTime
        ' The date is parsed with the current culture's rules, so the accepted formats follow the
        ' machine's settings.
        If Not DateTime.TryParse(Me.txtFecha.Text, d) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha.Focus()
            Return
        End If

        Dim nPV As Integer
        If Not Integer.TryParse(Me.txtNumero1.Text, nPV) Then
            MessageBox.Show("Punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero1.Focus()
            Return
        End If

        Dim n As Integer
        If Not Integer.TryParse(Me.txtNumero2.Text, n) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero2.Focus()
            Return
        End If

        ' The comparison is case-sensitive, so a lowercase "r" or "x" is rejected.
        If Me.txtLetra.Text <> "R" And Me.txtLetra.Text <> "X" Then
            oMessageBox.MostrarError("Letra inválida. R o X.", "MOVIMIENTOS > REMITOS > Grabar", "", Nothing)
            Me.txtLetra.Focus()
            Return
        End If

        ' This lookup runs last, so it only ever receives a point of sale that has already parsed
        ' as an integer.
        If Not oTABLA_PUNTOS_VENTA.EXISTE(nPV) Then
            oMessageBox.MostrarError("Número de punto de venta inexistente.", "MOVIMIENTOS > REMITOS > Grabar", "", Nothing)
            Me.txtNumero1.Focus()
            Return
        End If

        CANCELADO = False
        ' Hiding rather than closing leaves the text boxes readable by the caller.
        Me.Hide()
    End Sub

    Private Sub txtNumero2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        Module1.KeyPressed(e, KeyPressedENUM.Numero_completo)
    End Sub

    Private Sub txtNumero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.LostFocus
        Dim n As Integer
        If Integer.TryParse(txtNumero2.Text, n) Then
            ' Pads to eight digits, so 123 becomes "00000123". Text that does not parse is left as
            ' typed, so the accept check can still report it.
            txtNumero2.Text = Format(n, "00000000")
        End If
    End Sub

    Private Sub txtNumero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.GotFocus
        Me.txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        Module1.KeyPressed(e, KeyPressedENUM.Numero_completo)
    End Sub

    Private Sub txtNumero1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero1.LostFocus
        Dim n As Integer
        If Integer.TryParse(txtNumero1.Text, n) Then
            ' Pads to five digits, e.g. 3 becomes "00003".
            txtNumero1.Text = Format(n, "00000")
        End If
    End Sub

    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        ' The picked date is written as day/month/year. Focus goes back to txtFecha first so the
        ' sent TAB moves on from the date field.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        Module1.KeyPressed(e, KeyPressedENUM.Numero_completo)
    End Sub

    Private Sub txtLetra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra.KeyPress
        Module1.KeyPressed(e, KeyPressedENUM.Letra)
    End Sub

End Class
