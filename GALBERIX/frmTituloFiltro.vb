''' <summary>
''' Asks for the title that a filtered listing shows beside its filter. The caller shows it with
''' ShowDialog and reads txtTituloFiltro and cancelado afterwards.
''' </summary>
Public Class frmTituloFiltro

    ''' <summary>
    ''' Stays True unless the title was accepted.
    ''' </summary>
    Public cancelado As Boolean = True

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        cancelado = False
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Close()
    End Sub

    Private Sub frmTituloFiltro_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then cmdCancelar_Click(sender, e)
    End Sub
End Class
