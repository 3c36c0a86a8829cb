''' <summary>
''' Groups of users (SEGURIDAD_GRUPOS). A new database has the SUPERVISORES group, which holds
''' every permission.
''' </summary>
Public Class oSEGURIDAD_GRUPOS

    ''' <summary>
    ''' The group that CREATE seeds and that oSEGURIDAD_USUARIOS_GRUPOS.CREATE links to the
    ''' supervisor user, so both rows name this exact value.
    ''' </summary>
    Public Const GRUPO_SUPERVISORES As String = "SUPERVISORES"

    ''' <summary>
    ''' Runs on the transaction's connection and first creates the table, then seeds the supervisor
    ''' group; if the table already exists, CREATE TABLE throws and the insert never runs.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE SEGURIDAD_GRUPOS (GRUPO NVARCHAR(50) NOT NULL, CONSTRAINT PK_SEGURIDAD_GRUPOS PRIMARY KEY CLUSTERED (GRUPO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("INSERT INTO SEGURIDAD_GRUPOS (GRUPO) VALUES (@GRUPO)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@GRUPO", GRUPO_SUPERVISORES)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class

''' <summary>
''' Actions that each group may do in each module (SEGURIDAD_PERMISOS). A user may do an action
''' when any of the user's groups has its flag set for the module.
''' </summary>
Public Class oSEGURIDAD_PERMISOS

    ''' <summary>
    ''' Each flag is NOT NULL DEFAULT 0, so a row inserted without a flag refuses that action; the
    ''' key allows one row per group and module path.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE SEGURIDAD_PERMISOS (GRUPO NVARCHAR(50) NOT NULL, SISTEMA NVARCHAR(50) NOT NULL, MENU NVARCHAR(50) NOT NULL, MODULO NVARCHAR(100) NOT NULL, INGRESO BIT NOT NULL DEFAULT 0, AGREGAR BIT NOT NULL DEFAULT 0, MODIFICAR BIT NOT NULL DEFAULT 0, BORRAR BIT NOT NULL DEFAULT 0, IMPRIMIR BIT NOT NULL DEFAULT 0, CONSTRAINT PK_SEGURIDAD_PERMISOS PRIMARY KEY CLUSTERED (GRUPO, SISTEMA, MENU, MODULO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs in the caller's transaction, so it sees rows that transaction wrote but has not
    ''' committed; it matches all four key columns, so the count is 0 or 1.
    ''' </summary>
    Friend Shared Function EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal grupo As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM SEGURIDAD_PERMISOS WHERE GRUPO = @GRUPO AND SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@GRUPO", grupo)
            cmd.Parameters.AddWithValue("@SISTEMA", sistema)
            cmd.Parameters.AddWithValue("@MENU", menu)
            cmd.Parameters.AddWithValue("@MODULO", modulo)
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>Sets a group's actions on a module; the row is added when the group has none.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal grupo As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal ingreso As Boolean, ByVal agregar As Boolean, ByVal modificar As Boolean, ByVal borrar As Boolean, ByVal imprimir As Boolean)
        ' Holds the row count of the UPDATE; because the WHERE matches the whole key, it is 0 or
        ' 1.
        Dim filas As Integer
        Using cmd As New SqlClient.SqlCommand("UPDATE SEGURIDAD_PERMISOS SET INGRESO = @INGRESO, AGREGAR = @AGREGAR, MODIFICAR = @MODIFICAR, BORRAR = @BORRAR, IMPRIMIR = @IMPRIMIR WHERE GRUPO = @GRUPO AND SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@GRUPO", grupo)
            ' The statement also needs @SISTEMA, @MENU, @MODULO and the five flags, which are
            ' expected from oSEGURIDAD_MODULOS.PARAMETROS; the insert below calls it again with
            ' the same values, so both statements write the same row.
            oSEGURIDAD_MODULOS.PARAMETROS(cmd, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
            filas = cmd.ExecuteNonQuery()
        End Using
        ' No row matched, so the group had no permissions on this module and one is inserted; a
        ' group granted only ingreso gets a row with INGRESO 1 and the other four flags 0.
        If filas = 0 Then
            Using cmd As New SqlClient.SqlCommand("INSERT INTO SEGURIDAD_PERMISOS (GRUPO, SISTEMA, MENU, MODULO, INGRESO, AGREGAR, MODIFICAR, BORRAR, IMPRIMIR) VALUES (@GRUPO, @SISTEMA, @MENU, @MODULO, @INGRESO, @AGREGAR, @MODIFICAR, @BORRAR, @IMPRIMIR)", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@GRUPO", grupo)
                oSEGURIDAD_MODULOS.PARAMETROS(cmd, sistema, menu, modulo, ingreso, agregar, modificar, borrar, imprimir)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

    ''' <summary>Removes every group's permissions on a module.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal sistema As String, ByVal menu As String, ByVal modulo As String)
        ' Filters only by module and not by group, so every group loses its row for the module,
        ' and PERMITIDO then refuses every action on it for every user.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM SEGURIDAD_PERMISOS WHERE SISTEMA = @SISTEMA AND MENU = @MENU AND MODULO = @MODULO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@SISTEMA", sistema)
            cmd.Parameters.AddWithValue("@MENU", menu)
            cmd.Parameters.AddWithValue("@MODULO", modulo)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>True when any of the user's groups may print in the module.</summary>
    Public Shared Function IMPRIMIR(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String) As Boolean
        ' Passes a fixed action name, which PERMITIDO checks against its list before it goes into
        ' the SQL.
        Return PERMITIDO(usuario, sistema, menu, modulo, "IMPRIMIR")
    End Function

    ''' <summary>
    ''' True when at least one of the user's groups has the action's flag set on the module; no
    ''' rows, or flags 0 or NULL, refuse. The action is one of INGRESO, AGREGAR, MODIFICAR, BORRAR
    ''' and IMPRIMIR.
    ''' </summary>
    Private Shared Function PERMITIDO(ByVal usuario As String, ByVal sistema As String, ByVal menu As String, ByVal modulo As String, ByVal accion As String) As Boolean
        ' Null becomes empty and case is folded, so "imprimir" and "IMPRIMIR" select the same
        ' column; an empty or unknown name fails the list check on the next line.
        Dim columna As String = If(accion, "").ToUpperInvariant
        ' A column name cannot be a SQL parameter, so it is concatenated into the query; this list
        ' limits it to the five flag columns, and any other name throws before a connection is
        ' opened.
        If Array.IndexOf({"INGRESO", "AGREGAR", "MODIFICAR", "BORRAR", "IMPRIMIR"}, columna) < 0 Then Throw New ArgumentException("Acción desconocida: " & accion, NameOf(accion))
        ' Opens and disposes its own connection for this single query and takes no transaction;
        ' the Integer.MinValue argument is passed as is.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Counts joined rows, so a user in two groups that both allow the action gives 2, and
            ' any count above 0 allows; a flag of 0 or NULL fails the "= 1" test.
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM SEGURIDAD_PERMISOS P INNER JOIN SEGURIDAD_USUARIOS_GRUPOS G ON G.GRUPO = P.GRUPO WHERE G.USUARIO = @USUARIO AND P.SISTEMA = @SISTEMA AND P.MENU = @MENU AND P.MODULO = @MODULO AND P." & columna & " = 1", cn)
                ' The user name is trimmed and upper-cased, so " supervisor " matches SUPERVISOR;
                ' the system, menu and module are passed without that normalization.
                cmd.Parameters.AddWithValue("@USUARIO", If(usuario, "").Trim.ToUpperInvariant)
                cmd.Parameters.AddWithValue("@SISTEMA", sistema)
                cmd.Parameters.AddWithValue("@MENU", menu)
                cmd.Parameters.AddWithValue("@MODULO", modulo)
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

End Class

''' <summary>
''' Users (SEGURIDAD_USUARIOS). A new database has the user SUPERVISOR with no password, protected
''' from deletion, in the SUPERVISORES group. PASSWORD holds what the security library stores.
''' </summary>
Public Class oSEGURIDAD_USUARIOS

    ''' <summary>
    ''' The seeded user name, stored upper-case to match how the lookups below normalize the user
    ''' name.
    ''' </summary>
    Public Const USUARIO_SUPERVISOR As String = "SUPERVISOR"

    ''' <summary>
    ''' Creates the table and seeds the SUPERVISOR row; that user's membership in SUPERVISORES is
    ''' added separately by oSEGURIDAD_USUARIOS_GRUPOS.CREATE.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE SEGURIDAD_USUARIOS (USUARIO NVARCHAR(50) NOT NULL, NOMBRE NVARCHAR(100), PASSWORD NVARCHAR(128), PROTEGIDO BIT NOT NULL DEFAULT 0, CONSTRAINT PK_SEGURIDAD_USUARIOS PRIMARY KEY CLUSTERED (USUARIO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' PASSWORD is the literal empty string, not NULL, PROTEGIDO is 1, and NOMBRE is set to the
        ' user name.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO SEGURIDAD_USUARIOS (USUARIO, NOMBRE, PASSWORD, PROTEGIDO) VALUES (@USUARIO, @NOMBRE, '', 1)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@USUARIO", USUARIO_SUPERVISOR)
            cmd.Parameters.AddWithValue("@NOMBRE", USUARIO_SUPERVISOR)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Returns true when a row exists for the trimmed, upper-cased name; a null argument is looked
    ''' up as the empty string.
    ''' </summary>
    Public Shared Function EXISTE_SEGURIDAD_USUARIOS(ByVal usuario As String) As Boolean
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM SEGURIDAD_USUARIOS WHERE USUARIO = @USUARIO", cn)
                cmd.Parameters.AddWithValue("@USUARIO", If(usuario, "").Trim.ToUpperInvariant)
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>The user's full name; the user name itself when no name is stored.</summary>
    Public Shared Function SELECT_SEGURIDAD_USUARIOS_NOMBRE(ByVal usuario As String) As String
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT NOMBRE FROM SEGURIDAD_USUARIOS WHERE USUARIO = @USUARIO", cn)
                cmd.Parameters.AddWithValue("@USUARIO", If(usuario, "").Trim.ToUpperInvariant)
                Dim v As Object = cmd.ExecuteScalar()
                ' A missing row gives Nothing and falls back like a NULL or blank NOMBRE; the
                ' fallback returns the argument as given, not its normalized form, so " abc " with
                ' no stored name returns " abc ", and null returns "".
                If v Is Nothing OrElse v Is DBNull.Value OrElse CStr(v).Trim = "" Then Return If(usuario, "")
                Return CStr(v)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' When no row has that user, nothing is updated and no error is raised, because the affected
    ''' count is not checked.
    ''' </summary>
    Public Shared Sub UPDATE_SEGURIDAD_USUARIOS_PROTEGIDO(ByVal trs As SqlClient.SqlTransaction, ByVal usuario As String, ByVal protegido As Boolean)
        Using cmd As New SqlClient.SqlCommand("UPDATE SEGURIDAD_USUARIOS SET PROTEGIDO = @PROTEGIDO WHERE USUARIO = @USUARIO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@PROTEGIDO", protegido)
            cmd.Parameters.AddWithValue("@USUARIO", If(usuario, "").Trim.ToUpperInvariant)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class

''' <summary>Membership of users in groups (SEGURIDAD_USUARIOS_GRUPOS).</summary>
Public Class oSEGURIDAD_USUARIOS_GRUPOS

    ''' <summary>
    ''' Creates the membership table and then adds one row that links the constants of the other two
    ''' classes, so renaming either constant changes what this seed row names.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE SEGURIDAD_USUARIOS_GRUPOS (USUARIO NVARCHAR(50) NOT NULL, GRUPO NVARCHAR(50) NOT NULL, CONSTRAINT PK_SEGURIDAD_USUARIOS_GRUPOS PRIMARY KEY CLUSTERED (USUARIO, GRUPO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("INSERT INTO SEGURIDAD_USUARIOS_GRUPOS (USUARIO, GRUPO) VALUES (@USUARIO, @GRUPO)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@USUARIO", oSEGURIDAD_USUARIOS.USUARIO_SUPERVISOR)
            cmd.Parameters.AddWithValue("@GRUPO", oSEGURIDAD_GRUPOS.GRUPO_SUPERVISORES)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>True when the user belongs to the group.</summary>
    Public Shared Function EXISTE(ByVal usuario As String, ByVal grupo As String) As Boolean
        ' Only the user is trimmed and upper-cased; the group is compared as passed.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM SEGURIDAD_USUARIOS_GRUPOS WHERE USUARIO = @USUARIO AND GRUPO = @GRUPO", cn)
                cmd.Parameters.AddWithValue("@USUARIO", If(usuario, "").Trim.ToUpperInvariant)
                cmd.Parameters.AddWithValue("@GRUPO", grupo)
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Gives the same result as EXISTE, since it only forwards the call.
    ''' </summary>
    Public Shared Function EXISTE_USUARIO_GRUPO(ByVal usuario As String, ByVal grupo As String) As Boolean
        Return EXISTE(usuario, grupo)
    End Function

End Class
