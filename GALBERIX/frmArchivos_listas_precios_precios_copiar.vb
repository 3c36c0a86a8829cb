''' <summary>
''' Modal picker over a grid of price lists: the caller shows it, then reads Cancelado and codigo
''' once it hides. Accepting by button, F12 or Enter in the grid stores the current row's code as an
''' Integer. Cancelado starts True, so only an accepted choice clears it.
''' </summary>
Public Class frmArchivos_listas_precios_precios_copiar

    Public Cancelado As Boolean = True
    Public codigo As Integer

    Private Sub frmArchivos_listas_precios_precios_copiar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub frmBuscarListasPrecios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If dg.SelectedRows.Count = 0 Then Exit Sub
        Me.Cancelado = False
        ' CInt raises an exception if the code cell holds no number.
        Me.codigo = CInt(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        Me.Cancelado = True
        Me.Hide()

    End Sub

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown

        If e.KeyCode = Keys.Return Then
            ' Stops the grid from also moving to the next row, so the row accepted is the one the
            ' user pressed Enter on.
            e.SuppressKeyPress = True
            cmdAceptar_Click(sender, e)
        End If

    End Sub

End Class
