' Users, sign-in and permissions of the program, read from the SEGURIDAD_* tables of the company database.
Imports System.Security.Cryptography
Imports System.Text

<Assembly: Runtime.CompilerServices.InternalsVisibleTo("GALBERIX.Tests")>

''' <summary>
''' Tables read (created by the data layer):
''' SEGURIDAD_USUARIOS (USUARIO, NOMBRE, PASSWORD, PROTEGIDO), SEGURIDAD_GRUPOS (GRUPO),
''' SEGURIDAD_USUARIOS_GRUPOS (USUARIO, GRUPO) and SEGURIDAD_PERMISOS (GRUPO, SISTEMA, MENU, MODULO,
''' INGRESO, AGREGAR, MODIFICAR, BORRAR, IMPRIMIR). A user may do an action in a module when any of
''' the user's groups has that action's flag set for the module; otherwise the check says so on
''' screen and returns False, so callers only leave.
''' </summary>
Public Class oSeguridad

    Public Const ACCION_INGRESO As String = "INGRESO"
    Public Const ACCION_AGREGAR As String = "AGREGAR"
    Public Const ACCION_MODIFICAR As String = "MODIFICAR"
    Public Const ACCION_BORRAR As String = "BORRAR"
    Public Const ACCION_IMPRIMIR As String = "IMPRIMIR"

    Private Shared ReadOnly ACCIONES As String() = {ACCION_INGRESO, ACCION_AGREGAR, ACCION_MODIFICAR, ACCION_BORRAR, ACCION_IMPRIMIR}

#Region "Login"

    ''' <summary>
    ''' Shows the login screen with the given user name filled in. On a user and password that
    ''' match SEGURIDAD_USUARIOS it sets mDB.USUARIO and returns True; cancelling returns False and
    ''' leaves mDB.USUARIO as it was.
    ''' </summary>
    Public Shared Function Login(ByVal usuario As String) As Boolean
        Using frm As New frmLogin
            frm.txtUsuario.Text = If(usuario, "")
            If frm.ShowDialog() = DialogResult.OK Then
                mDB.USUARIO = frm.USUARIO_VALIDADO
                Return True
            End If
        End Using
        Return False
    End Function

    ''' <summary>
    ''' True when the user exists and the password is its own. Names are compared without regard to
    ''' case or edge spaces.
    ''' </summary>
    Public Shared Function ValidarUsuario(ByVal usuario As String, ByVal password As String) As Boolean
        Return Autentica(SELECT_USUARIO(NormalizaUsuario(usuario)), password)
    End Function

    ''' <summary>
    ''' The sign-in rule on a SEGURIDAD_USUARIOS row (Nothing when no such user): a user with no
    ''' password stored (a new database's SUPERVISOR) enters with an empty password; any other user
    ''' enters only with the password whose hash is stored.
    ''' </summary>
    Friend Shared Function Autentica(ByVal fila As DataRow, ByVal password As String) As Boolean
        If fila Is Nothing Then Return False
        Dim guardada As String = If(IsDBNull(fila("PASSWORD")), "", CStr(fila("PASSWORD")))
        If guardada = "" Then Return String.IsNullOrEmpty(password)
        If String.IsNullOrEmpty(password) Then Return False
        Return String.Equals(guardada, HashPassword(CStr(fila("USUARIO")), password), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' What PASSWORD holds for a password: the SHA-256 of the user name and the password, in hex.
    ''' An empty password is stored as an empty string.
    ''' </summary>
    Public Shared Function HashPassword(ByVal usuario As String, ByVal password As String) As String
        If String.IsNullOrEmpty(password) Then Return ""
        Using sha As SHA256 = SHA256.Create()
            Dim bytes As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(NormalizaUsuario(usuario) & ":" & password))
            Dim sb As New StringBuilder
            For Each b As Byte In bytes
                sb.Append(b.ToString("x2"))
            Next
            Return sb.ToString
        End Using
    End Function

    Friend Shared Function NormalizaUsuario(ByVal usuario As String) As String
        Return If(usuario, "").Trim.ToUpperInvariant
    End Function

#End Region

#Region "Permisos"

    Public Shared Function INGRESO(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Return Verifica(usuario, sistema, menu, modulo, ACCION_INGRESO)
    End Function

    Public Shared Function AGREGAR(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Return Verifica(usuario, sistema, menu, modulo, ACCION_AGREGAR)
    End Function

    Public Shared Function MODIFICAR(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Return Verifica(usuario, sistema, menu, modulo, ACCION_MODIFICAR)
    End Function

    Public Shared Function BORRAR(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Return Verifica(usuario, sistema, menu, modulo, ACCION_BORRAR)
    End Function

    Public Shared Function IMPRIMIR(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Return Verifica(usuario, sistema, menu, modulo, ACCION_IMPRIMIR)
    End Function

    Private Shared Function Verifica(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal accion As String) As Boolean
        If Concede(SELECT_PERMISOS(NormalizaUsuario(usuario), sistema, menu, modulo), accion) Then
            Return True
        End If
        oMessageBox.MostrarError("El usuario " & NormalizaUsuario(usuario) & " no tiene permiso de " & accion & " en " & menu & " > " & modulo & ".",
                                 "SEGURIDAD > " & sistema,
                                 "Solicite el permiso al administrador del sistema.", Nothing)
        Return False
    End Function

    ''' <summary>
    ''' The permission rule on the SEGURIDAD_PERMISOS rows of the user's groups for one module: True
    ''' when at least one row has the action's flag set. No rows, or flags NULL or 0, refuse.
    ''' </summary>
    Friend Shared Function Concede(ByVal permisos As DataTable, ByVal accion As String) As Boolean
        If Array.IndexOf(ACCIONES, accion) < 0 Then Throw New ArgumentException("Acción desconocida: " & accion, NameOf(accion))
        For Each fila As DataRow In permisos.Rows
            If Not IsDBNull(fila(accion)) AndAlso CBool(fila(accion)) Then Return True
        Next
        Return False
    End Function

#End Region

#Region "Usuarios"

    ''' <summary>
    ''' Lets the signed-in user change his own password, after typing the current one.
    ''' </summary>
    Public Shared Sub CambiarPassword()
        Using frm As New frmCambiarPassword(mDB.USUARIO)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' User administration: add, change and delete users, their password and group.
    ''' </summary>
    Public Shared Sub AbmUsuarios()
        Using frm As New frmAbmUsuarios
            frm.ShowDialog()
        End Using
    End Sub

#End Region

#Region "Datos"

    Friend Shared Function SELECT_USUARIO(ByVal usuario As String) As DataRow
        Dim dt As DataTable = Consulta("SELECT USUARIO, NOMBRE, PASSWORD, PROTEGIDO FROM SEGURIDAD_USUARIOS WHERE USUARIO = @USUARIO",
                                       New SqlParameter("@USUARIO", usuario))
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0))
    End Function

    Friend Shared Function SELECT_PERMISOS(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As DataTable
        Return Consulta("SELECT P.GRUPO, P.INGRESO, P.AGREGAR, P.MODIFICAR, P.BORRAR, P.IMPRIMIR " &
                        "FROM SEGURIDAD_PERMISOS P INNER JOIN SEGURIDAD_USUARIOS_GRUPOS G ON G.GRUPO = P.GRUPO " &
                        "WHERE G.USUARIO = @USUARIO AND P.SISTEMA = @SISTEMA AND P.MENU = @MENU AND P.MODULO = @MODULO",
                        New SqlParameter("@USUARIO", usuario), New SqlParameter("@SISTEMA", sistema),
                        New SqlParameter("@MENU", menu), New SqlParameter("@MODULO", modulo))
    End Function

    Friend Shared Function Consulta(ByVal sql As String, ParamArray parametros As SqlParameter()) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddRange(parametros)
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function

    Friend Shared Sub Ejecuta(ByVal trs As SqlTransaction, ByVal sql As String, ParamArray parametros As SqlParameter())
        Using cmd As New SqlCommand(sql, trs.Connection, trs)
            cmd.Parameters.AddRange(parametros)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

#End Region

End Class
