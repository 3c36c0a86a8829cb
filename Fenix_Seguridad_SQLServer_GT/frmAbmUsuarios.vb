' User administration: users of SEGURIDAD_USUARIOS with their password and group.
Public Class frmAbmUsuarios
    Inherits Form

    ''' <summary>
    ''' The grid is read-only with one row selectable at a time; picking a row copies that user into
    ''' the edit boxes below through dg_SelectionChanged, and Grabar and Borrar act on whatever name
    ''' those boxes hold.
    ''' </summary>
    Friend WithEvents dg As New DataGridView With {.Left = 10, .Top = 10, .Width = 460, .Height = 200, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    ''' <summary>
    ''' Upper-case typing matches NormalizaUsuario, which trims and upper-cases every name before
    ''' lookups and writes, so " ana" and "ANA" name the same row.
    ''' </summary>
    Friend WithEvents txtUsuario As New TextBox With {.Left = 110, .Top = 222, .Width = 160, .CharacterCasing = CharacterCasing.Upper}
    Friend WithEvents txtNombre As New TextBox With {.Left = 110, .Top = 252, .Width = 250}
    ''' <summary>
    ''' Left empty, an existing user's stored hash is kept; for a new user an empty box stores an
    ''' empty PASSWORD, and Autentica then admits that user only with an empty password.
    ''' </summary>
    Friend WithEvents txtPassword As New TextBox With {.Left = 110, .Top = 282, .Width = 160, .UseSystemPasswordChar = True}
    ''' <summary>
    ''' DropDownList allows only groups read from SEGURIDAD_GRUPOS in Load; SelectedValue stays
    ''' Nothing until one is picked, which cmdGrabar checks before writing.
    ''' </summary>
    Friend WithEvents txtGrupo As New ComboBox With {.Left = 110, .Top = 312, .Width = 160, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmdGrabar As New Button With {.Text = "Grabar", .Left = 200, .Top = 350, .Width = 85}
    Friend WithEvents cmdBorrar As New Button With {.Text = "Borrar", .Left = 290, .Top = 350, .Width = 85}
    ''' <summary>
    ''' The Cancel DialogResult, with CancelButton set to this button, closes the modal dialog on
    ''' click or Escape without any handler.
    ''' </summary>
    Friend WithEvents cmdSalir As New Button With {.Text = "Salir", .Left = 385, .Top = 350, .Width = 85, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Administración de usuarios"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        ClientSize = New Size(480, 385)
        Controls.Add(New Label With {.Text = "Usuario", .Left = 10, .Top = 225, .Width = 95})
        Controls.Add(New Label With {.Text = "Nombre", .Left = 10, .Top = 255, .Width = 95})
        Controls.Add(New Label With {.Text = "Contraseña", .Left = 10, .Top = 285, .Width = 95})
        Controls.Add(New Label With {.Text = "Grupo", .Left = 10, .Top = 315, .Width = 95})
        Controls.Add(New Label With {.Text = "(vacía: no cambia)", .Left = 280, .Top = 285, .Width = 150})
        Controls.AddRange(New Control() {dg, txtUsuario, txtNombre, txtPassword, txtGrupo, cmdGrabar, cmdBorrar, cmdSalir})
        CancelButton = cmdSalir
    End Sub

    Private Sub frmAbmUsuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Bound before Cargar, so a group copied from a grid row can be matched against the list's
        ' values.
        txtGrupo.DataSource = oSeguridad.Consulta("SELECT GRUPO FROM SEGURIDAD_GRUPOS ORDER BY GRUPO")
        ' Display and value are both GRUPO, so SelectedValue is the group name written to
        ' SEGURIDAD_USUARIOS_GRUPOS.
        txtGrupo.DisplayMember = "GRUPO"
        txtGrupo.ValueMember = "GRUPO"
        Cargar()
    End Sub

    Private Sub Cargar()
        ' The LEFT JOIN keeps users with no group, whose GRUPO is DBNull; a user in several groups
        ' shows once per group.
        dg.DataSource = oSeguridad.Consulta("SELECT U.USUARIO, U.NOMBRE, G.GRUPO, U.PROTEGIDO FROM SEGURIDAD_USUARIOS U LEFT JOIN SEGURIDAD_USUARIOS_GRUPOS G ON G.USUARIO = U.USUARIO ORDER BY U.USUARIO")
    End Sub

    Private Sub dg_SelectionChanged(sender As Object, e As EventArgs) Handles dg.SelectionChanged
        ' CurrentRow is Nothing while the grid is empty or being rebound, and then there is
        ' nothing to copy.
        If dg.CurrentRow Is Nothing Then Exit Sub
        txtUsuario.Text = dg.CurrentRow.Cells("USUARIO").Value.ToString
        txtNombre.Text = dg.CurrentRow.Cells("NOMBRE").Value.ToString
        ' The password box is cleared on each selection, so saving without typing a new password
        ' keeps the stored hash.
        txtPassword.Text = ""
        ' For a user with no group, the combo keeps whatever it showed before.
        If Not IsDBNull(dg.CurrentRow.Cells("GRUPO").Value) Then txtGrupo.SelectedValue = dg.CurrentRow.Cells("GRUPO").Value
    End Sub

    ''' <summary>
    ''' Adds the user or changes its name; the password only when one is typed, and the group
    ''' replaces the user's former groups.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        ' Normalized so the existence check, the hash and every WHERE clause use one key: " ana "
        ' becomes "ANA".
        Dim usuario As String = oSeguridad.NormalizaUsuario(txtUsuario.Text)
        If usuario = "" Then
            oMessageBox.MostrarError("Indique el nombre de usuario.", "SEGURIDAD > Administración de usuarios", "", Me)
            Exit Sub
        End If
        If txtGrupo.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Indique el grupo del usuario.", "SEGURIDAD > Administración de usuarios", "", Me)
            Exit Sub
        End If
        ' This lookup decides between UPDATE and INSERT; it runs on its own connection, before the
        ' transaction below opens.
        Dim existe As Boolean = oSeguridad.SELECT_USUARIO(usuario) IsNot Nothing
        ' All the writes share one connection and transaction; if any Ejecuta throws, the
        ' uncommitted transaction is rolled back when disposed, and the exception leaves the
        ' handler before Cargar.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs As SqlTransaction = cn.BeginTransaction
                If existe Then
                    oSeguridad.Ejecuta(trs, "UPDATE SEGURIDAD_USUARIOS SET NOMBRE = @NOMBRE WHERE USUARIO = @USUARIO",
                                       New SqlParameter("@NOMBRE", txtNombre.Text.Trim), New SqlParameter("@USUARIO", usuario))
                    If txtPassword.Text <> "" Then
                        ' HashPassword mixes the normalized user name into the hash, so the same
                        ' password gives a different hash for each user.
                        oSeguridad.Ejecuta(trs, "UPDATE SEGURIDAD_USUARIOS SET PASSWORD = @PASSWORD WHERE USUARIO = @USUARIO",
                                           New SqlParameter("@PASSWORD", oSeguridad.HashPassword(usuario, txtPassword.Text)), New SqlParameter("@USUARIO", usuario))
                    End If
                Else
                    ' New users start with PROTEGIDO 0, so cmdBorrar can delete them; only rows
                    ' already marked protected are refused.
                    oSeguridad.Ejecuta(trs, "INSERT INTO SEGURIDAD_USUARIOS (USUARIO, NOMBRE, PASSWORD, PROTEGIDO) VALUES (@USUARIO, @NOMBRE, @PASSWORD, 0)",
                                       New SqlParameter("@USUARIO", usuario), New SqlParameter("@NOMBRE", txtNombre.Text.Trim),
                                       New SqlParameter("@PASSWORD", oSeguridad.HashPassword(usuario, txtPassword.Text)))
                End If
                ' Deleting every group row before inserting the chosen one leaves exactly one
                ' group per user, however many there were.
                oSeguridad.Ejecuta(trs, "DELETE FROM SEGURIDAD_USUARIOS_GRUPOS WHERE USUARIO = @USUARIO", New SqlParameter("@USUARIO", usuario))
                oSeguridad.Ejecuta(trs, "INSERT INTO SEGURIDAD_USUARIOS_GRUPOS (USUARIO, GRUPO) VALUES (@USUARIO, @GRUPO)",
                                   New SqlParameter("@USUARIO", usuario), New SqlParameter("@GRUPO", txtGrupo.SelectedValue.ToString))
                trs.Commit()
            End Using
        End Using
        ' Reloads the grid so new users and changed names show; rebinding moves the selection and
        ' refills the boxes.
        Cargar()
    End Sub

    ''' <summary>Protected users (SUPERVISOR) and the signed-in user cannot be deleted.</summary>
    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Dim usuario As String = oSeguridad.NormalizaUsuario(txtUsuario.Text)
        Dim fila As DataRow = oSeguridad.SELECT_USUARIO(usuario)
        ' A name that matches no user does nothing, without any message.
        If fila Is Nothing Then Exit Sub
        ' A NULL PROTEGIDO counts as not protected; comparing against the normalized mDB.USUARIO
        ' keeps the signed-in user from deleting himself.
        If (Not IsDBNull(fila("PROTEGIDO")) AndAlso CBool(fila("PROTEGIDO"))) OrElse usuario = oSeguridad.NormalizaUsuario(mDB.USUARIO) Then
            oMessageBox.MostrarError("El usuario " & usuario & " no puede borrarse.", "SEGURIDAD > Administración de usuarios", "", Me)
            Exit Sub
        End If
        ' MostrarPregunta defaults to No, so pressing Enter does not delete.
        If oMessageBox.MostrarPregunta("Está seguro que desea borrar el usuario " & usuario & "?", "SEGURIDAD > Administración de usuarios") <> DialogResult.Yes Then Exit Sub
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs As SqlTransaction = cn.BeginTransaction
                ' Group rows go first, in the same transaction, so a failure leaves neither the
                ' user nor its groups half-deleted.
                oSeguridad.Ejecuta(trs, "DELETE FROM SEGURIDAD_USUARIOS_GRUPOS WHERE USUARIO = @USUARIO", New SqlParameter("@USUARIO", usuario))
                oSeguridad.Ejecuta(trs, "DELETE FROM SEGURIDAD_USUARIOS WHERE USUARIO = @USUARIO", New SqlParameter("@USUARIO", usuario))
                trs.Commit()
            End Using
        End Using
        Cargar()
    End Sub

End Class
