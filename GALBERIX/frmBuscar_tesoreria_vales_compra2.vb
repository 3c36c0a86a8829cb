''' <summary>
''' Modal picker for a result grid: accepting copies the current row's registro and clears
''' cancelado, cancelling sets it, and F12 accepts. Both actions hide the form, so the caller can
''' still read these fields.
''' </summary>
Public Class frmBuscar_tesoreria_vales_compra2

	Public cancelado As Boolean = True
	Public registro As Long

	Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
		' Without a selected row, accepting leaves the dialog open.
		If dg.CurrentRow Is Nothing Then Exit Sub
		cancelado = False
		registro = dg.CurrentRow.Cells(dgcRegistro.Name).Value
		Me.Hide()
	End Sub

	Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
		cancelado = True
		Me.Hide()
	End Sub

	Private Sub frmBuscar_ventas_remitos2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Windows.Forms.Keys.F12 Then cmdAceptar_Click(sender, e)
	End Sub

End Class
