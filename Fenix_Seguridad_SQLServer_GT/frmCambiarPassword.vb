' Password change of the signed-in user.
Public Class frmCambiarPassword
    Inherits Form

    Friend WithEvents txtActual As New TextBox With {.Left = 150, .Top = 15, .Width = 160, .UseSystemPasswordChar = True}
    Friend WithEvents txtNueva As New TextBox With {.Left = 150, .Top = 45, .Width = 160, .UseSystemPasswordChar = True}
    Friend WithEvents txtConfirmacion As New TextBox With {.Left = 150, .Top = 75, .Width = 160, .UseSystemPasswordChar = True}
    Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Left = 130, .Top = 110, .Width = 85}
    Friend WithEvents cmdCancelar As New Button With {.Text = "Cancelar", .Left = 225, .Top = 110, .Width = 85, .DialogResult = DialogResult.Cancel}

    ''' <summary>
    ''' Normalized once here; the current-password check and the new hash both use this form, and
    ''' HashPassword normalizes the same way.
    ''' </summary>
    Private ReadOnly usuario As String

    Public Sub New(ByVal usuario As String)
        Me.usuario = oSeguridad.NormalizaUsuario(usuario)
        Text = "Cambiar contraseña de " & Me.usuario
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(330, 150)
        Controls.Add(New Label With {.Text = "Contraseña actual", .Left = 15, .Top = 18, .Width = 130})
        Controls.Add(New Label With {.Text = "Contraseña nueva", .Left = 15, .Top = 48, .Width = 130})
        Controls.Add(New Label With {.Text = "Confirmación", .Left = 15, .Top = 78, .Width = 130})
        Controls.AddRange(New Control() {txtActual, txtNueva, txtConfirmacion, cmdAceptar, cmdCancelar})
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' SELECT_USUARIO returns Nothing for an unknown name and Autentica refuses Nothing, so a
        ' user no longer in the table gets this same message; a user with no stored password
        ' passes only with an empty current password.
        If Not oSeguridad.Autentica(oSeguridad.SELECT_USUARIO(usuario), txtActual.Text) Then
            oMessageBox.MostrarError("La contraseña actual no es correcta.", "SEGURIDAD > Cambiar contraseña", "", Me)
            Exit Sub
        End If
        ' The new password may be empty; HashPassword then stores an empty string, and from then
        ' on the user signs in with an empty password.
        If txtNueva.Text <> txtConfirmacion.Text Then
            oMessageBox.MostrarError("La contraseña nueva y su confirmación no coinciden.", "SEGURIDAD > Cambiar contraseña", "Escríbala de nuevo en ambas casillas.", Me)
            Exit Sub
        End If
        ' A failing UPDATE throws out of the handler before the confirmation, so the dialog stays
        ' open and nothing changes.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs As SqlTransaction = cn.BeginTransaction
                oSeguridad.Ejecuta(trs, "UPDATE SEGURIDAD_USUARIOS SET PASSWORD = @PASSWORD WHERE USUARIO = @USUARIO",
                                   New SqlParameter("@PASSWORD", oSeguridad.HashPassword(usuario, txtNueva.Text)),
                                   New SqlParameter("@USUARIO", usuario))
                trs.Commit()
            End Using
        End Using
        oMessageBox.MostrarInformacion("La contraseña ha sido cambiada.", "SEGURIDAD > Cambiar contraseña")
        ' Setting DialogResult closes the modal form; every refusal above exits without it, so the
        ' user can try again.
        DialogResult = DialogResult.OK
    End Sub

End Class
