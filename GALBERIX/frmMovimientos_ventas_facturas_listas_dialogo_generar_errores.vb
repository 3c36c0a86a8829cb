''' <summary>
''' Muestra los errores de los comprobantes borrador que no se pudieron generar desde la lista; el que llama pone la tabla de errores en dg.DataSource antes de mostrarlo.
''' </summary>
Public Class frmMovimientos_ventas_facturas_listas_dialogo_generar_errores

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Hide()
    End Sub

End Class
