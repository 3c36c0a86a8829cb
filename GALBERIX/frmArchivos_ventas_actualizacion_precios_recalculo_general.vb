Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_ventas_actualizacion_precios_recalculo_general

    ' The caller raises (or lowers) the final price of the selected rows by txtPorcentaje when
    ' CANCELADO is False.
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim porcentaje As Decimal
        If Not Decimal.TryParse(txtPorcentaje.Text, porcentaje) OrElse porcentaje = 0 OrElse porcentaje <= -100 Then
            oMessageBox.MostrarError("Porcentaje incorrecto.", "ARCHIVOS > ACTUALIZACION DE PRECIOS > Recálculo general.", "", Nothing)
            txtPorcentaje.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
