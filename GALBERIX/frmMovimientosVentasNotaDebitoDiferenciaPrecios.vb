''' <summary>
''' Handles its base class's Load event, but the handler is empty and does nothing.
''' </summary>
Public Class frmMovimientosVentasNotaDebitoDiferenciaPrecios
    Private Sub frmMovimientosVentasNotaDebitoDiferenciaPrecios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
