''' <summary>
''' Salespeople of the company (TABLA_VENDEDORES, key REGISTRO_CUIT + NUMERO). NOMBRE_USUARIO ties
''' a salesperson to a program user; REGISTRO_PERFIL_VENTAS to a sales profile (NULL = none).
''' </summary>
Public Class oTABLA_VENDEDORES

    Public Const TABLE_NAME As String = "TABLA_VENDEDORES"

    Public Shared ReadOnly Property SQL As String
        Get
            ' The LEFT JOIN keeps salespeople whose REGISTRO_PERFIL_VENTAS is NULL, and their
            ' DESCRIPCION_PERFIL_VENTA comes back NULL. The profile is matched on REGISTRO_CUIT
            ' too. There is no WHERE clause, so callers add their own filter.
            Return "SELECT TABLA_VENDEDORES.*, TABLA_PERFILES_VENTAS.DESCRIPCION AS DESCRIPCION_PERFIL_VENTA FROM TABLA_VENDEDORES LEFT JOIN TABLA_PERFILES_VENTAS ON TABLA_PERFILES_VENTAS.REGISTRO_CUIT = TABLA_VENDEDORES.REGISTRO_CUIT AND TABLA_PERFILES_VENTAS.REGISTRO = TABLA_VENDEDORES.REGISTRO_PERFIL_VENTAS"
        End Get
    End Property

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The command runs on trs.Connection inside trs, so trs must not be Nothing. ADO.NET
        ' rejects a command on a connection with an open transaction unless that transaction is
        ' set on it.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_VENDEDORES (
         REGISTRO_CUIT INT NOT NULL,
         NUMERO INT NOT NULL,
         NOMBRE NVARCHAR(50),
         NOMBRE_USUARIO NVARCHAR(30),
         REGISTRO_PERFIL_VENTAS INT,
         ACTIVO BIT,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_TABLA_VENDEDORES PRIMARY KEY (REGISTRO_CUIT, NUMERO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function ESCALAR(ByVal cSql As String, ByVal nombre As String, ByVal valor As Object) As Object
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(cSql, cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                If nombre IsNot Nothing Then cmd.Parameters.AddWithValue(nombre, valor)
                Dim r As Object = cmd.ExecuteScalar
                If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
                Return r
            End Using
        End Using
    End Function

    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        ' COUNT always returns a value, so CInt never sees Nothing. The result is 0 or 1 because
        ' NUMERO is part of the key.
        Return CInt(ESCALAR("SELECT COUNT(*) FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)) > 0
    End Function

    Public Shared Function EXISTE_USUARIO(ByVal nombre_usuario As String) As Boolean
        ' A null user is searched as "", the value GRABAR stores when a salesperson is saved with
        ' no user, so such salespeople are counted.
        Return CInt(ESCALAR("SELECT COUNT(*) FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NOMBRE_USUARIO = @USUARIO", "@USUARIO", If(nombre_usuario, ""))) > 0
    End Function

    Public Shared Function SELECT_COUNT() As Integer
        Return CInt(ESCALAR("SELECT COUNT(*) FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", Nothing, Nothing))
    End Function

    Public Shared Function SELECT_ULTIMO_NUMERO() As Integer
        Dim v As Object = ESCALAR("SELECT MAX(NUMERO) FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", Nothing, Nothing)
        ' With no salespeople, MAX is NULL and ESCALAR returns Nothing, which gives 0. With
        ' numbers 1, 4 and 7 the result is 7.
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero As Integer) As String
        Dim v As Object = ESCALAR("SELECT NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
        ' A missing salesperson and a NULL NOMBRE both give "".
        Return If(v Is Nothing, "", v.ToString)
    End Function

    ''' <summary>The salesperson of a program user; 0 when the user is none.</summary>
    Public Shared Function SELECT_NUMERO(ByVal nombre_usuario As String) As Integer
        ' MIN picks the lowest number when several salespeople share one user. For example, 3 and
        ' 8 give 3. A null user is searched as "", so it matches salespeople saved without a user.
        Dim v As Object = ESCALAR("SELECT MIN(NUMERO) FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NOMBRE_USUARIO = @USUARIO", "@USUARIO", If(nombre_usuario, ""))
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>Integer.MinValue when the salesperson has no sales profile.</summary>
    Public Shared Function SELECT_REGISTRO_PERFIL_VENTAS(ByVal numero As Integer) As Integer
        Dim v As Object = ESCALAR("SELECT REGISTRO_PERFIL_VENTAS FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", "@NUMERO", numero)
        ' A missing salesperson and a NULL profile both give Integer.MinValue. GRABAR turns that
        ' same value back into NULL, so a value read here can be written back unchanged.
        Return If(v Is Nothing, Integer.MinValue, CInt(v))
    End Function

    ''' <summary>registro_perfil_ventas Integer.MinValue stores no profile.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal nombre_usuario As String, ByVal registro_perfil_ventas As Integer, ByVal activo As Boolean)
        ' Uses GRABAR with the same parameter set as UPDATE. F_ALTA and F_MODI both take @AHORA,
        ' so they are equal on a new row. A duplicate numero breaks the primary key.
        GRABAR(trs, "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO, @NOMBRE, @NOMBRE_USUARIO, @PERFIL, @ACTIVO, @AHORA, @AHORA, @USUARIO)",
               numero, nombre, nombre_usuario, registro_perfil_ventas, activo)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal nombre As String, ByVal nombre_usuario As String, ByVal registro_perfil_ventas As Integer, ByVal activo As Boolean)
        ' F_ALTA is not in the SET list, so it keeps its creation time. An unknown numero affects
        ' zero rows without error.
        GRABAR(trs, "UPDATE TABLA_VENDEDORES SET NOMBRE = @NOMBRE, NOMBRE_USUARIO = @NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS = @PERFIL, ACTIVO = @ACTIVO, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO",
               numero, nombre, nombre_usuario, registro_perfil_ventas, activo)
    End Sub

    ''' <summary>
    ''' Both the INSERT and UPDATE statements use every parameter bound here, so a parameter added
    ''' to one statement must also be bound here.
    ''' </summary>
    Private Shared Sub GRABAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal numero As Integer, ByVal nombre As String, ByVal nombre_usuario As String, ByVal registro_perfil_ventas As Integer, ByVal activo As Boolean)
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            ' Null texts are stored as empty strings, not NULL. EXISTE_USUARIO and SELECT_NUMERO
            ' search a null user as "" to match them.
            cmd.Parameters.AddWithValue("@NOMBRE", If(nombre, ""))
            cmd.Parameters.AddWithValue("@NOMBRE_USUARIO", If(nombre_usuario, ""))
            ' CObj gives both branches of If the type Object, so DBNull.Value and the Integer can
            ' share one expression.
            cmd.Parameters.AddWithValue("@PERFIL", If(registro_perfil_ventas = Integer.MinValue, DBNull.Value, CObj(registro_perfil_ventas)))
            cmd.Parameters.AddWithValue("@ACTIVO", activo)
            ' The timestamp comes from the client clock, not the database server.
            cmd.Parameters.AddWithValue("@AHORA", Date.Now)
            cmd.Parameters.AddWithValue("@USUARIO", mDB.USUARIO)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub DELETE(ByVal numero As Integer)
        ' Runs on its own connection, independent of any transaction the caller holds. A missing
        ' numero deletes nothing and raises no error.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("DELETE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
