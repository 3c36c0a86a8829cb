''' <summary>
''' Edits the proxy address, user and password held in oConfiguracionLocal rather than
''' oConfiguracionLocalEmpresa. Load shows the stored strings, and Aplicar trims and assigns all
''' three, saves with Grabar and hides with CANCELADO False when the save works.
''' </summary>
Public Class frmArchivos_parametros_local_servidor_proxy

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_servidor_proxy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtProxy_uri.Text = ZenlaNix.oConfiguracionLocal.PROXY_URI
        txtProxy_user.Text = ZenlaNix.oConfiguracionLocal.PROXY_USER
        txtProxy_password.Text = ZenlaNix.oConfiguracionLocal.PROXY_PASSWORD
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' Trim removes surrounding spaces, so '  proxy:8080 ' is stored as 'proxy:8080' and a box
        ' of only spaces becomes an empty string. No format check is made on the address.
        ZenlaNix.oConfiguracionLocal.PROXY_URI = txtProxy_uri.Text.Trim
        ZenlaNix.oConfiguracionLocal.PROXY_USER = txtProxy_user.Text.Trim
        ZenlaNix.oConfiguracionLocal.PROXY_PASSWORD = txtProxy_password.Text.Trim
        Try
            ' If saving throws, all three values are already assigned in memory.
            ZenlaNix.oConfiguracionLocal.Grabar()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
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
