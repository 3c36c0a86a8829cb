''' <summary>
''' Edits the five connection settings for the central SQL Server: server, instance, database name,
''' login and password. These are stored on ZenlaNix.oConfiguracionLocal. Load copies each stored
''' value into its text box. Aplicar trims all five, assigns them and calls Grabar. CANCELADO is
''' cleared and the form hidden only when that save does not throw.
''' </summary>
Public Class frmPV_Archivos_parametros_servidor

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmPV_Archivos_parametros_servidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtServidor_sqlserver_central.Text = ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER_CENTRAL
        txtInstancia_sqlserver_central.Text = ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER_CENTRAL
        txtNombre_base_datos_central.Text = ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS_CENTRAL
        txtLogin_name_sqlserver_central.Text = ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER_CENTRAL
        ' The stored password is placed in its text box as is, so Aplicar writes it back unchanged
        ' when the user leaves it alone.
        txtPassword_sqlserver_central.Text = ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER_CENTRAL
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' None of the five fields is validated, so a blank box is saved as an empty string. Trim
        ' also removes leading and trailing spaces from the password.
        ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER_CENTRAL = txtServidor_sqlserver_central.Text.Trim
        ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER_CENTRAL = txtInstancia_sqlserver_central.Text.Trim
        ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS_CENTRAL = txtNombre_base_datos_central.Text.Trim
        ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER_CENTRAL = txtLogin_name_sqlserver_central.Text.Trim
        ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER_CENTRAL = txtPassword_sqlserver_central.Text.Trim
        Try
            ZenlaNix.oConfiguracionLocal.Grabar()
        Catch ex As Exception
            ' On failure the dialog stays open and CANCELADO keeps its value, so the user can
            ' correct the entries and retry.
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "PUNTO DE VENTA > ARCHIVOS > PARAMETROS > Aplicar", "", Nothing)
            Exit Sub
        End Try
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Restores True in case an earlier save on this reused instance set it False.
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
