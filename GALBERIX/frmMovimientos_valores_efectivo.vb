Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Modal entry of a cash amount, for the treasury movements
''' (receipts, payments, transactions). It only hides itself, so the caller reads CANCELADO and
''' the fields afterwards.
''' </summary>
Public Class frmMovimientos_valores_efectivo

    ''' <summary>
    ''' Starts True, so closing the window or pressing ESC counts as a cancel; only cmdAceptar_Click
    ''' with every check passed sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click

        Dim importe As Decimal
        If Not Decimal.TryParse(txtImporte.Text, importe) OrElse importe <= 0 Then
            oMessageBox.MostrarError("Importe incorrecto.", "MOVIMIENTOS > TESORERIA > " & txtTitulo.Text)
            txtImporte.Focus()
            Exit Sub
        End If
        txtImporte.Text = Format(importe, "###,###,##0.00")

        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_valores_efectivo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub txtImporte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown
        If e.KeyCode = Keys.Enter Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtImporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.GotFocus
        txtImporte.SelectAll()
    End Sub
End Class
