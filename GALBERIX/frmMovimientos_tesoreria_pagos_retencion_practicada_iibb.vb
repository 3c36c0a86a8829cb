Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Gross-income (IIBB) withholding made in an order of payment: taxable base, percentage, amount
''' withheld (base × percentage / 100, rounded to cents, which may be overwritten) and certificate
''' number. The caller fills the boxes and the regime label and reads CANCELADO and the boxes.
''' </summary>
Public Class frmMovimientos_tesoreria_pagos_retencion_practicada_iibb
    ''' <summary>Starts True; only Aceptar with every check passed sets it False.</summary>
    Public CANCELADO As Boolean = True

    ''' <summary>Recomputes the amount withheld from base and percentage, e.g. 10,000.00 × 2.50 / 100 = 250.00.</summary>
    Private Sub CalcularRetencion(ByVal sender As Object, ByVal e As EventArgs) Handles txtBase_imponible.Validated, txtPorcentaje.Validated
        Dim base, porcentaje As Decimal
        If Decimal.TryParse(txtBase_imponible.Text, base) AndAlso Decimal.TryParse(txtPorcentaje.Text, porcentaje) Then
            txtBase_imponible.Text = Format(base, "###,###,##0.00")
            txtPorcentaje.Text = Format(porcentaje, "###,###,##0.00")
            txtImporte_retenido.Text = Format(Redondeo(base * porcentaje / 100, 2), "###,###,##0.00")
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        Dim base, porcentaje, retenido As Decimal
        If Not Decimal.TryParse(txtBase_imponible.Text, base) OrElse base < 0 Then
            oMessageBox.MostrarError("Base imponible incorrecta.", "MOVIMIENTOS > TESORERIA > PAGOS > Retención IIBB")
            txtBase_imponible.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtPorcentaje.Text, porcentaje) OrElse porcentaje < 0 OrElse porcentaje > 100 Then
            oMessageBox.MostrarError("Porcentaje incorrecto.", "MOVIMIENTOS > TESORERIA > PAGOS > Retención IIBB")
            txtPorcentaje.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtImporte_retenido.Text, retenido) OrElse retenido <= 0 Then
            oMessageBox.MostrarError("Importe retenido incorrecto.", "MOVIMIENTOS > TESORERIA > PAGOS > Retención IIBB")
            txtImporte_retenido.Focus()
            Exit Sub
        End If
        Dim numero As Integer
        txtNumero_certificado.Text = txtNumero_certificado.Text.Trim
        If txtNumero_certificado.Text <> "" AndAlso Not Integer.TryParse(txtNumero_certificado.Text, numero) Then
            oMessageBox.MostrarError("El número de certificado debe ser numérico.", "MOVIMIENTOS > TESORERIA > PAGOS > Retención IIBB")
            txtNumero_certificado.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_tesoreria_pagos_retencion_practicada_iibb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then cmdCancelar_Click(sender, e)
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBase_imponible.KeyPress, txtPorcentaje.KeyPress, txtImporte_retenido.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub
End Class
