''' <summary>
''' Pide las tres líneas de observaciones del remito antes de grabarlo. El que llama lee
''' txtObservaciones1/2/3.Text cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_ventas_remitos_grabar_observaciones

    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_ventas_remitos_grabar_observaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        txtObservaciones1.MaxLength = 80
        txtObservaciones2.MaxLength = 80
        txtObservaciones3.MaxLength = 80
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_grabar_observaciones_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
