Option Explicit On
''' <summary>
''' HERRAMIENTAS > POR EMPRESAS > Welrazo: the company's own tools page, opened as a dialog from frmMenu;
''' it holds no task of its own yet and closes with Cerrar.
''' </summary>
Public Class frmHerramientasWelrazo

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
