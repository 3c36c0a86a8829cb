Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Modal entry of an "other concept" line of a receipt: detail and amount. It only hides itself,
''' so the caller reads CANCELADO, txtDetalle and txtImporte afterwards.
''' </summary>
Public Class frmMovimientos_recibos_otros_conceptos

    ''' <summary>
    ''' Starts True, so closing the window or pressing ESC counts as a cancel; only cmdAceptar_Click
    ''' with every check passed sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        txtDetalle.Text = txtDetalle.Text.Trim
        If txtDetalle.Text = "" Then
            oMessageBox.MostrarError("Ingrese el detalle.", "MOVIMIENTOS > RECIBOS > Otros conceptos")
            txtDetalle.Focus()
            Exit Sub
        End If
        Dim importe As Decimal
        If Not Decimal.TryParse(txtImporte.Text, importe) OrElse importe = 0 Then
            oMessageBox.MostrarError("Importe incorrecto.", "MOVIMIENTOS > RECIBOS > Otros conceptos")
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

    Private Sub frmMovimientos_recibos_otros_conceptos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then cmdCancelar_Click(sender, e)
    End Sub

    Private Sub txtDetalle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDetalle.KeyDown
        If e.KeyCode = Keys.Enter Then txtImporte.Focus()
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
