' Login screen: user name and password checked against SEGURIDAD_USUARIOS.
Public Class frmLogin
    Inherits Form

    ''' <summary>
    ''' Upper-case typing matches the stored names; NormalizaUsuario also trims the name before the
    ''' lookup.
    ''' </summary>
    Friend WithEvents txtUsuario As New TextBox With {.Left = 100, .Top = 15, .Width = 180, .CharacterCasing = CharacterCasing.Upper}
    Friend WithEvents txtPassword As New TextBox With {.Left = 100, .Top = 45, .Width = 180, .UseSystemPasswordChar = True}
    Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Left = 100, .Top = 80, .Width = 85}
    Friend WithEvents cmdCancelar As New Button With {.Text = "Cancelar", .Left = 195, .Top = 80, .Width = 85, .DialogResult = DialogResult.Cancel}

    ''' <summary>The user name as stored, set when Aceptar validated it.</summary>
    Public USUARIO_VALIDADO As String = ""

    Public Sub New()
        Text = "Ingreso al sistema"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(300, 120)
        Controls.Add(New Label With {.Text = "Usuario", .Left = 15, .Top = 18, .Width = 80})
        Controls.Add(New Label With {.Text = "Contraseña", .Left = 15, .Top = 48, .Width = 80})
        Controls.AddRange(New Control() {txtUsuario, txtPassword, cmdAceptar, cmdCancelar})
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
    End Sub

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Login fills txtUsuario before showing the form, so when a name is already there the
        ' caret goes straight to the password.
        If txtUsuario.Text = "" Then txtUsuario.Focus() Else txtPassword.Focus()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim fila As DataRow = oSeguridad.SELECT_USUARIO(oSeguridad.NormalizaUsuario(txtUsuario.Text))
        If oSeguridad.Autentica(fila, txtPassword.Text) Then
            ' Read from the row, not the box, so mDB.USUARIO gets the name as stored, without the
            ' spaces or case of what was typed.
            USUARIO_VALIDADO = CStr(fila("USUARIO"))
            ' Closing with OK makes ShowDialog in Login return OK, and Login then copies
            ' USUARIO_VALIDADO.
            DialogResult = DialogResult.OK
        Else
            oMessageBox.MostrarError("Usuario o contraseña incorrectos.", "SEGURIDAD > Login", "Verifique el nombre de usuario y la contraseña.", Me)
            ' Only the password is cleared; the name stays for another try, and the form stays
            ' open until it validates or is cancelled.
            txtPassword.Text = ""
            txtPassword.Focus()
        End If
    End Sub

End Class
