''' <summary>
''' Pide el importe imputado del pago a cuenta, mayor que cero y no mayor que importe_saldo_pago_a_cuenta. Al abrir muestra ese saldo;
''' el que llama lee txtImporte.Text (o IMPORTE) cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_recibos_modificar_importe_pago_a_cuenta

    Public cancelado As Boolean = True
    Public importe_saldo_pago_a_cuenta As Decimal
    Public IMPORTE As Decimal

    Private Sub frmMovimientos_ventas_recibos_modificar_importe_pago_a_cuenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on each load, so any exit other than a valid Aceptar leaves it True.
        cancelado = True
        ' The balance is prefilled and selected, so accepting at once imputes the whole balance.
        ' Decimal.TryParse's default style accepts the group separators this format adds.
        txtImporte.Text = Format(importe_saldo_pago_a_cuenta, "###,###,##0.00")
        txtImporte.SelectAll()
    End Sub

    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal
        ' Rejects text that does not parse, as well as zero and negative amounts.
        If Not Decimal.TryParse(txtImporte.Text, valor) OrElse valor <= 0 Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If
        ' An amount equal to the balance passes. With a balance of 100.00, 100.00 is accepted and
        ' 100.01 is rejected.
        If valor > importe_saldo_pago_a_cuenta Then
            MessageBox.Show("El importe no puede superar el saldo de " & Format(importe_saldo_pago_a_cuenta, "###,###,##0.00") & ".", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If
        IMPORTE = valor
        ' Puts the plain decimal back, without group separators.
        txtImporte.Text = valor.ToString
        cancelado = False
        ' Hide, not Close, so the caller can still read IMPORTE and cancelado.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_recibos_modificar_importe_pago_a_cuenta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same checks as the button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
