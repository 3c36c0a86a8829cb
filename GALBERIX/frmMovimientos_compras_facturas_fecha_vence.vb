Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Asks for the due date of a current-account purchase voucher. The date may be left empty (the
''' mask then reads "  /  /"); when typed it must be a valid date. Hidden, not closed, so the caller
''' reads CANCELADO and txtFecha_vence after it returns.
''' </summary>
Public Class frmMovimientos_compras_facturas_fecha_vence
    ''' <summary>
    ''' Starts True, so closing the window or ESC counts as a cancel; only a valid Aceptar sets it
    ''' False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        If txtFecha_vence.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_vence.Text, fecha) Then
            oMessageBox.MostrarError("Fecha de vencimiento inválida.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Fecha de vencimiento")
            txtFecha_vence.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_fecha_vence_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub txtFecha_vence_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha_vence.GotFocus
        txtFecha_vence.SelectAll()
    End Sub
End Class
