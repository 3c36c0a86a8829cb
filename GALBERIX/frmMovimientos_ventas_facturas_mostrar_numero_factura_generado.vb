''' <summary>
''' Closes the form either when the cmdSalir button is clicked or when the form's KeyDown event
''' reports F12.
''' </summary>
Public Class frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_preimpreso_listo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 goes through the button's handler, so closing behaviour only needs changing in
            ' cmdSalir_Click.
            cmdSalir_Click(sender, e)
        End If
    End Sub

End Class
