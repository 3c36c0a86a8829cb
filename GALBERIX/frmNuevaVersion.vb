''' <summary>
''' Update notice. Main fills txtVersion, txtFecha, txtDetalles and chkMostrarSiempre before
''' ShowDialog and reads chkMostrarSiempre afterwards, so the form hides rather than closes.
''' </summary>
Public Class frmNuevaVersion

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Me.Hide()
    End Sub

End Class
