''' <summary>
''' A dialog that collects a date, a point-of-sale number and a document number, and reports through
''' the public flag whether the user confirmed them. Accept (the button or F12) checks the three
''' fields in that order, stops at the first one that does not parse, and focuses it. Only when all
''' three parse does it clear the flag and hide the form. Cancel sets the flag and hides. The parsed
''' values are not kept, so after the form hides a caller must read them from the text boxes.
''' </summary>
Public Class frmMovimientos_compras_ordenes_compra_grabar_numero

    ''' <summary>
    ''' Starts True, so any way of leaving the dialog other than a fully valid Accept counts as
    ''' cancelled.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub frmMovimientos_compras_ordenes_compra_grabar_numero_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F12
                ' F12 runs the same validation as the Accept button.
                cmdAceptar_Click(sender, e)
        End Select
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Hide()
    End Sub


    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        Dim fecha As DateTime
        ' Parsing follows the current culture's date rules.
        If Not DateTime.TryParse(txtFecha.Text, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Return
        End If

        Dim punto_venta As Integer
        If Not Integer.TryParse(txtNumero1.Text, punto_venta) Then
            MessageBox.Show("Punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Return
        End If

        Dim numero As Integer
        ' Only validity matters here; the parsed value is discarded.
        If Not Integer.TryParse(txtNumero2.Text, numero) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Return
        End If

        ' Cleared only after every field has parsed.
        cancelado = False

        Hide()
    End Sub

    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim numero As Integer

        If Integer.TryParse(txtNumero2.Text, numero) Then
            ' Pads to eight digits, so 42 becomes "00000042"; text that fails to parse stays as
            ' typed so Accept can flag it.
            txtNumero2.Text = Format(numero, "00000000")
        End If
    End Sub

    Private Sub txtNumero1_GotFocus(sender As Object, e As EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NumeroSinComa)
    End Sub

    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus
        Dim numero As Integer

        If Integer.TryParse(txtNumero1.Text, numero) Then
            ' Same eight-digit padding as the number field.
            txtNumero1.Text = Format(numero, "00000000")
        End If
    End Sub

    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        ' Writes the picked date day-first, then sends Tab to move focus on from the date box.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_GotFocus(sender As Object, e As EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NumeroSinComa)
    End Sub

    Private Sub txtNumero2_GotFocus(sender As Object, e As EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    Private Sub txtNumero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NumeroSinComa)
    End Sub

End Class
