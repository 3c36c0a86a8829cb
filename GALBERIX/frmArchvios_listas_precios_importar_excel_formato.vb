Public Class frmArchvios_listas_precios_importar_excel_formato

    ' Shows the columns the Excel price importers read.
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Me.Hide()
    End Sub

End Class
