''' <summary>
''' Lets the user pick a grid row and hands its record number back through the public fields; it
''' hides instead of closing, so the caller reads cancelado and registro afterward.
''' </summary>
Public Class frmBuscar_compras_factura2
    Public cancelado As Boolean = True
    Public registro As Integer
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' With no current row the dialog stays open and cancelado keeps its value.
        If dg.CurrentRow Is Nothing Then Exit Sub
        cancelado = False
        registro = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub
    Private Sub frmBuscar_compras_factura2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F12 acts as Accept, including the no-row check.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

End Class
