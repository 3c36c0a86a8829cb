''' <summary>
''' Lists the documents that could not be e-mailed (date, type, number, error). The caller writes
''' the heading in txtTitulo and fills ListView1 (first column empty, then the four subitems).
''' </summary>
Public Class frmMovimientos_ventas_facturas_electronicas_errores_mails

    Private Sub cmdCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub
End Class
