''' <summary>
''' Collects a new amount for an invoice in a sales receipt and checks it against the balance the
''' caller puts in PARAMETRO_IMPORTE_SALDO before showing the form. After the form hides, the caller
''' reads CANCELADO, which becomes False only when Accept passes validation; hiding rather than
''' closing keeps the form's fields readable.
''' </summary>
Public Class frmMovimientos_ventas_recibos_modificar_importe_factura
    ''' <summary>
    ''' Starts True, so leaving the form any way other than a valid Accept counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_IMPORTE_SALDO As Decimal

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NumericosConDecimales)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        Dim dcm As Decimal
        ' Only parseable text is reformatted, e.g. 1234.5 becomes 1,234.50; anything else stays as
        ' typed for Accept to reject.
        If Decimal.TryParse(txtImporte.Text, dcm) = True Then txtImporte.Text = Format(dcm, "###,###,##0.00")
    End Sub

    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim dcmImporte As Decimal
        If Decimal.TryParse(txtImporte.Text, dcmImporte) = False Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Return
        End If
        ' The balance's sign picks the bound: with -500, -600 is rejected while -400 passes.
        If PARAMETRO_IMPORTE_SALDO >= 0 Then
            If dcmImporte > PARAMETRO_IMPORTE_SALDO Then
                MessageBox.Show("El Importe supera el saldo de $ " & Format(PARAMETRO_IMPORTE_SALDO, "###,###,##0.00") & " del comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtImporte.Focus()
                Return
            End If
        Else
            If dcmImporte < PARAMETRO_IMPORTE_SALDO Then
                MessageBox.Show("El Importe supera el saldo de $ " & Format(PARAMETRO_IMPORTE_SALDO, "###,###,##0.00") & " del comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtImporte.Focus()
                Return
            End If
        End If
        Me.CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_recibos_modificar_importe_factura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 runs the same validation and hide path as Accept.
            cmdGrabar_Click(sender, e)
        End If
    End Sub

End Class
