' Sets the cash register supervisor password of the current REGISTRO_CUIT, loaded and saved
' through oTABLA_CUITS.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_globales_contrasena_supervisor_cajas

    ' Stays True unless the password is saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_globales_contrasena_supervisor_cajas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtContrasena.Text = oTABLA_CUITS.SELECT_CONTRASENA_CAJAS(mDB.REGISTRO_CUIT)
        ' Filling the confirmation box too means an untouched dialog passes the comparison and
        ' saves the same value.
        txtContrasena_confirmar.Text = txtContrasena.Text
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' An empty password is allowed: the point of sale then asks for none.
        If txtContrasena.Text <> txtContrasena_confirmar.Text Then
            ' The only requirement is that the two boxes are equal; no rule on length or content
            ' is checked.
            oMessageBox.MostrarError("Las contraseñas no coinciden.", "ARCHIVOS > PARAMETROS > CONTRASEÑA SUPERVISOR CAJAS > Grabar", "", Nothing)
            txtContrasena_confirmar.Focus()
            Exit Sub
        End If
        oTABLA_CUITS.UPDATE_CONTRASENA_CAJAS(mDB.REGISTRO_CUIT, txtContrasena.Text)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
