Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Asks for the new description written on the selected sales documents (invoices, orders,
''' budgets). Hidden, not closed, so the caller reads CANCELADO and txtDescripcion after it returns.
''' </summary>
Public Class frmMovimientos_ventas_facturas_actualizar_descripcion
    ''' <summary>Starts True; only Aceptar with a description sets it False.</summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
        txtDescripcion.Text = txtDescripcion.Text.Trim
        If txtDescripcion.Text = "" Then
            oMessageBox.MostrarError("Ingrese la descripción.", "MOVIMIENTOS > VENTAS > Actualizar descripción")
            txtDescripcion.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_actualizar_descripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub
End Class
