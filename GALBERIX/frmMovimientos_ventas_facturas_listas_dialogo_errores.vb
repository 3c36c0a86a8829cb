''' <summary>
''' Muestra los errores que informó el Web Service al solicitar los CAE de la facturación por lista; el que llama pone la tabla de errores en dg.DataSource antes de mostrarlo.
''' </summary>
Public Class frmMovimientos_ventas_facturas_listas_dialogo_errores

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Hide()
    End Sub

End Class
