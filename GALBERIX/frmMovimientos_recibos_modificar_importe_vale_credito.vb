''' <summary>
''' Pide el importe del vale de crédito, mayor que cero y no mayor que PARAMETRO_SALDO. Al abrir muestra ese saldo;
''' el que llama lee txtImporte.Text (o IMPORTE) cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_recibos_modificar_importe_vale_credito

    Public CANCELADO As Boolean = True
    Public PARAMETRO_SALDO As Decimal
    Public IMPORTE As Decimal

    ''' <summary>
    ''' Reset on each Load, so closing with the window's own close box, which neither button
    ''' handles, still reads as a cancel to the caller.
    ''' </summary>
    Private Sub frmMovimientos_recibos_modificar_importe_vale_credito_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        ' Prefilled with the whole balance in grouped form, e.g. 1234.5 shows as "1,234.50";
        ' Decimal.TryParse accepts the group separators, so accepting the untouched text passes
        ' the checks with 1234.50.
        txtImporte.Text = Format(PARAMETRO_SALDO, "###,###,##0.00")
        txtImporte.SelectAll()
    End Sub

    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal
        If Not Decimal.TryParse(txtImporte.Text, valor) OrElse valor <= 0 Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If
        If valor > PARAMETRO_SALDO Then
            MessageBox.Show("El importe no puede superar el saldo de " & Format(PARAMETRO_SALDO, "###,###,##0.00") & ".", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If
        IMPORTE = valor
        ' The field is rewritten ungrouped, e.g. "1,234.50" becomes "1234.50", so a caller reading
        ' Text sees the same value as IMPORTE.
        txtImporte.Text = valor.ToString
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_recibos_modificar_importe_vale_credito_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same checks as the Accept button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
