' Collects a free-text detail and a positive amount for one payment. Focus starts on the detail,
' and Enter there moves to the amount. Enter in the amount checks both fields, then clears
' CANCELADO and hides. The caller therefore only sees a non-blank detail and an amount above zero
' written with two decimals.
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mTiposGeneral

''' <summary>
''' Modal entry of a payment by another kind of value: its detail and amount. It is hidden, not closed, so after it returns the caller can still read CANCELADO and
''' the fields.
''' </summary>
Public Class frmPV_Movimientos_punto_de_venta_pago_otros_valores
    ''' <summary>
    ''' Starts True, so any exit other than a validated Enter in the amount reads as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Movimientos_punto_de_venta_pago_otros_valores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmPV_Movimientos_punto_de_venta_pago_otros_valores_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtDetalle.Focus()
    End Sub

    Private Sub txtDetalle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDetalle.KeyDown
        If e.KeyCode = Keys.Enter Then txtImporte.Focus()
    End Sub

    Private Sub txtImporte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The detail is checked first, even though the amount has focus, so a blank detail
            ' sends the cursor back to it.
            If txtDetalle.Text.Trim = "" Then
                MostrarError("Complete todos los datos.", "PUNTO DE VENTA > PAGOS > " & Me.Text)
                txtDetalle.Focus()
                Exit Sub
            End If
            Dim dValue As Decimal
            If Not Decimal.TryParse(txtImporte.Text, dValue) OrElse dValue <= 0 Then
                MostrarError("Importe incorrecto.", "PUNTO DE VENTA > PAGOS > " & Me.Text)
                txtImporte.Focus()
                Exit Sub
            End If
            ' Rewrites the parsed value with two decimals, so 7 becomes 7.00 and the caller reads
            ' a normalised amount.
            txtImporte.Text = Format(dValue, "0.00")
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.decimal)
    End Sub

    ''' <summary>
    ''' Selecting everything lets a new amount replace the old one when the user comes back after an
    ''' error.
    ''' </summary>
    Private Sub txtImporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.GotFocus
        txtImporte.SelectAll()
    End Sub
End Class
