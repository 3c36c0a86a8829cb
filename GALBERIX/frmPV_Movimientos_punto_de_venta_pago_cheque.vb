' A dialog that collects a third-party cheque's issue date, collection date, bank, number and
' amount, then hides itself instead of closing. The public CANCELADO flag tells the caller whether
' the entry was accepted. Keystrokes in each field are filtered through the shared KeyPressed
' helper. Pressing Enter in the amount field validates everything in one pass and confirms the
' entry.
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmPV_Movimientos_punto_de_venta_pago_cheque
    ''' <summary>
    ''' Set to True when Escape is pressed and to False only after Enter in the amount field passes
    ''' every check. The caller should read it after the form hides.
    ''' </summary>
    Public CANCELADO As Boolean

    Private Sub frmMovimientos_punto_de_venta_pago_nuevo_cheque_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtImporte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown

        ' Enter acts as the accept button. The checks run in order: issue date, collection date,
        ' then amount. The first failure shows an error and leaves the form open without changing
        ' CANCELADO.
        If e.KeyCode = Keys.Enter Then
            Dim dtValue As DateTime

            If Not DateTime.TryParse(txtFecha_emision.Text, dtValue) Then
                MostrarError("Fecha inválida.", "PUNTO DE VENTA > CHEQUE DE TERCEROS > Aceptar.")
                txtFecha_emision.Focus()
                Exit Sub
            Else
                ' A string that parses as a date can still be rejected here by FechaChequesOk.
                If Not FechaChequesOk(txtFecha_emision.Text) Then
                    MostrarError("Fecha inválida.", "MOVIMIENTOS > CHEQUE DE TERCEROS > Aceptar.")
                    txtFecha_emision.Focus()
                    Exit Sub

                End If

            End If

            If Not DateTime.TryParse(txtFecha_cobro.Text, dtValue) Then
                MostrarError("Fecha inválida.", "MOVIMIENTOS > CHEQUE DE TERCEROS > Aceptar.")
                txtFecha_cobro.Focus()
                Exit Sub
            Else
                If Not FechaChequesOk(txtFecha_cobro.Text) Then
                    MostrarError("Fecha inválida.", "MOVIMIENTOS > CHEQUE DE TERCEROS > Aceptar.")
                    txtFecha_cobro.Focus()
                    Exit Sub
                End If

            End If


            Dim dValue As Decimal

            If Not Decimal.TryParse(txtImporte.Text, dValue) Then
                MostrarError("Importe incorrecto.", "Pagos en efectivo.")
                Exit Sub
            Else

                ' Rewrites the amount with two decimals, so "12.5" becomes "12.50" when the
                ' culture uses a period as the decimal separator.
                txtImporte.Text = Format(dValue, "0.00")
                CANCELADO = False
                Me.Hide()
            End If

        ElseIf e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If

    End Sub


    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.decimal)
    End Sub

    Private Sub txtBanco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBanco.KeyPress
        KeyPressed(e, KeyPressedENUM.char_sp_number)
    End Sub
    Private Sub txtFecha_emision_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.number)
    End Sub

    Private Sub txtNumero_cheque_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cheque.KeyPress
        KeyPressed(e, KeyPressedENUM.char_sp_number)
    End Sub

    Private Sub txtFecha_vencimiento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.number)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        Dim dValue As Decimal

        ' Leaving the field with an unparseable amount shows the error but does not pull focus
        ' back, so the Enter check still has to catch it.
        If Not Decimal.TryParse(txtImporte.Text, dValue) Then
            MostrarError("Importe incorrecto.", "Pagos en efectivo.")
            Exit Sub
        Else

            txtImporte.Text = Format(dValue, "0.00")
        End If
    End Sub

    Private Sub txtFecha_emision_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_emision.GotFocus
        ' Selecting the existing text lets a new date overwrite it instead of being appended.
        txtFecha_emision.SelectAll()
    End Sub

    Private Sub txtFecha_emision_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_emision.KeyPress
        KeyPressed(e, KeyPressedENUM.number)
    End Sub

    Private Sub txtFecha_cobro_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_cobro.GotFocus
        txtFecha_cobro.SelectAll()
    End Sub

    ''' <summary>
    ''' The collection date uses the same number-mode filtering as the issue date.
    ''' </summary>
    Private Sub txtFecha_cobro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_cobro.KeyPress
        KeyPressed(e, KeyPressedENUM.number)
    End Sub
End Class
