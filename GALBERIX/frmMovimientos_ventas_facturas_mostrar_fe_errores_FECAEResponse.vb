''' <summary>
''' Shows the rejection of an electronic voucher: the errors, events and observations the web service answered. The caller adds the messages to ds.ERRORES (TIPO, CODIGO, DESCRIPCION) and shows
''' the dialog; the grid is bound to that table.
''' </summary>
Public Class frmMovimientos_ventas_facturas_mostrar_fe_errores_FECAEResponse

    Private Sub cmdCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub
End Class
