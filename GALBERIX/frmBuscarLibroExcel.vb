''' <summary>
''' Lets a caller read the chosen lb entry from Libro once the form hides; Libro is empty after a
''' cancel.
''' </summary>
Public Class frmBuscarLibroExcel
    Public Libro As String = ""

    Private Sub cmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar.Click
        ' With nothing selected, the form stays open.
        If Me.lb.SelectedIndex >= 0 Then
            Me.Libro = Me.lb.SelectedItem.ToString
            Me.Hide()
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Libro = ""
        Me.Hide()
    End Sub
End Class
