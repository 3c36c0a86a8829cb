''' <summary>
''' Edits the logo path, which is stored on ZenlaNix.oConfiguracionLocal rather than the company
''' configuration the other parameter forms use. Load shows the stored path. Aplicar trims it,
''' assigns it and calls that object's Grabar, and then clears CANCELADO and hides the form.
''' </summary>
Public Class frmPV_Archivos_parametros_logopv

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Archivos_parametros_logopv_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPath_logo_pv.Text = ZenlaNix.oConfiguracionLocal.PATH_LOGO_PV
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' The path gets no check beyond Trim, so a blank box stores an empty string.
        ZenlaNix.oConfiguracionLocal.PATH_LOGO_PV = txtPath_logo_pv.Text.Trim
        Try
            ZenlaNix.oConfiguracionLocal.Grabar()
        Catch ex As Exception
            ' The form stays open after a failed save.
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
            Exit Sub
        End Try
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
