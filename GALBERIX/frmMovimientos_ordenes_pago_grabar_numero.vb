' Collects a date, a point-of-sale number and a document number, and reports through the public
' cancelado flag whether they were accepted. Both buttons only hide the form, so it and its text
' boxes remain available after it is dismissed. Accepting, by button or F12, checks the three
' fields in order and stops at the first bad one, focusing it. The number boxes are zero-padded on
' leaving them, and the date picker writes its choice into the date box.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ordenes_pago_grabar_numero

    ''' <summary>
    ''' Starts True so the form reads as cancelled unless a fully valid accept sets it False; Cancel
    ''' resets it for reuse of the same instance.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_ordenes_pago_dialogo_numero_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation as the Accept button.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Passing Nothing discards the parsed value; only parseability counts, so "31/02/2024" is
        ' rejected.
        If Not DateTime.TryParse(txtFecha.Text, Nothing) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If

        ' Values beyond the Int32 range also fail here.
        If Not Int32.TryParse(txtNumero1.Text, Nothing) Then
            MessageBox.Show("Punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If

        If Not Int32.TryParse(txtNumero2.Text, Nothing) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If

        cancelado = False
        Me.Hide()

    End Sub

    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim numero As Int32
        If Int32.TryParse(txtNumero2.Text, numero) Then
            ' Pads to eight digits, so "123" becomes "00000123"; longer numbers stay unchanged.
            txtNumero2.Text = Format(numero, "00000000")
        End If
    End Sub

    Private Sub txtNumero1_GotFocus(sender As Object, e As EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros)

    End Sub

    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus

        Dim numero As Int32
        If Int32.TryParse(txtNumero1.Text, numero) Then
            ' Pads to five digits, so "7" becomes "00007".
            txtNumero1.Text = Format(numero, "00000")
        End If

    End Sub

    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        ' Tabs on from the date box once the picker has filled it.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_GotFocus(sender As Object, e As EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros)

    End Sub

    Private Sub txtNumero2_GotFocus(sender As Object, e As EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    Private Sub txtNumero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumeros)

    End Sub

End Class
