''' <summary>
''' Shows the log that a save left in LOG_STRING_BUILDER_GT. The caller fills txtTitulo and txtLog
''' and shows it with ShowDialog.
''' </summary>
Public Class frmMostrarLog

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Me.Close()
    End Sub
End Class
