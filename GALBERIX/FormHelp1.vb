''' <summary>
''' Lists the special key combinations of the main menu (Alt+F1 there).
''' </summary>
Public Class FormHelp1

    Private Sub cmdCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
