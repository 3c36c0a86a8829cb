Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Broker data of a purchase settlement voucher (liquidación de compra / cuenta de venta y líquido
''' producto): the broker's CUIT and name and the VAT of the commission. With CUIT or name left
''' empty the caller uses the company's own. Hidden, not closed, so the caller reads CANCELADO and
''' the boxes after it returns.
''' </summary>
Public Class frmMovimientos_compras_comprobantes_datos_corredor
    ''' <summary>Starts True; only Aceptar with every check passed sets it False.</summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        txtCUIT_Corredor.Text = txtCUIT_Corredor.Text.Trim
        txtDenominacion_corredor.Text = txtDenominacion_corredor.Text.Trim
        ' 11 digits, with or without the dashes (20-12345678-6).
        If txtCUIT_Corredor.Text <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(txtCUIT_Corredor.Text.Replace("-", ""), "^\d{11}$") Then
            oMessageBox.MostrarError("CUIT del corredor inválido.", "MOVIMIENTOS > COMPRAS > Datos del corredor")
            txtCUIT_Corredor.Focus()
            Exit Sub
        End If
        Dim importe As Decimal
        If Not Decimal.TryParse(txtIMPORTE_IVA_Comision.Text, importe) OrElse importe < 0 Then
            oMessageBox.MostrarError("Importe de IVA de la comisión incorrecto.", "MOVIMIENTOS > COMPRAS > Datos del corredor")
            txtIMPORTE_IVA_Comision.Focus()
            Exit Sub
        End If
        txtIMPORTE_IVA_Comision.Text = Format(importe, "###,###,##0.00")
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_comprobantes_datos_corredor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then cmdCancelar_Click(sender, e)
    End Sub
End Class
