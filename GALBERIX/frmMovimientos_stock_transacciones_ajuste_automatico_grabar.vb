Public Class frmMovimientos_stock_transacciones_ajuste_automatico_grabar
  ''' <summary>
  ''' Starts True, so any way of leaving other than a successful save reads as a cancellation.
  ''' </summary>
  Public CANCELADO As Boolean = True

  Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
    ' A zero adjustment has nothing to record, so the dialog stays open; non-numeric text makes
    ' Parse throw.
    If Decimal.Parse(Me.txtAjuste_stock.Text) = 0 Then
      Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No existen diferencias entre el Stock actual real y el determinado por el registro del sistema.", "MOVIMIENTOS > STOCK > Ajuste automático.", "", Nothing)
      Exit Sub
    End If

    Me.CANCELADO = False
    ' Hiding keeps the form's state readable by the caller.
    Me.Hide()
  End Sub

  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
    Me.CANCELADO = True
    Me.Hide()
  End Sub
End Class
