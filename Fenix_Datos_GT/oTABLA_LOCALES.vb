''' <summary>
''' The branches (TABLA_LOCALES): number, name, whether active, where each branch's database is
''' (server, instance, database, login and its encrypted password) and when the branch last
''' received the tables and last transmitted its movements.
''' </summary>
Public Class oTABLA_LOCALES

    ''' <summary>
    ''' Lists every column by name with no WHERE. TABLA_LOCALES has no REGISTRO_CUIT column, so
    ''' every branch is returned.
    ''' </summary>
    Public Const SQL As String = "SELECT TABLA_LOCALES.NUMERO, TABLA_LOCALES.DESCRIPCION, TABLA_LOCALES.ACTIVO, TABLA_LOCALES.SERVIDOR_SQLSERVER, TABLA_LOCALES.INSTANCIA_SQLSERVER, TABLA_LOCALES.NOMBRE_BASE_DATOS_SQLSERVER, TABLA_LOCALES.LOGIN_NAME_SQLSERVER, TABLA_LOCALES.PASSWORD_SQLSERVER, TABLA_LOCALES.FECHA_ACTUALIZACION_TABLAS, TABLA_LOCALES.FECHA_TRANSMITIO_MOVIMIENTOS FROM TABLA_LOCALES"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' NUMERO is a TINYINT, so branch numbers run from 0 to 255 and INSERT fails for any other.
        ' ACTIVO defaults to 1, and the server fields and both dates start NULL.
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE TABLA_LOCALES (NUMERO TINYINT NOT NULL, DESCRIPCION NVARCHAR(50), ACTIVO BIT NOT NULL DEFAULT 1, SERVIDOR_SQLSERVER NVARCHAR(100), INSTANCIA_SQLSERVER NVARCHAR(50), NOMBRE_BASE_DATOS_SQLSERVER NVARCHAR(100), LOGIN_NAME_SQLSERVER NVARCHAR(50), PASSWORD_SQLSERVER NVARCHAR(255), FECHA_ACTUALIZACION_TABLAS DATETIME, FECHA_TRANSMITIO_MOVIMIENTOS DATETIME, CONSTRAINT PK_TABLA_LOCALES PRIMARY KEY CLUSTERED (NUMERO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function CAMPO(ByVal numero As Integer, ByVal columna As String) As Object
        ' The reads and UPDATE_FECHA_ACTUALIZACION_TABLAS connect with
        ' mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue), not the call with no argument used by
        ' the other tables. Each opens its own connection.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT " & columna & " FROM TABLA_LOCALES WHERE NUMERO = @NUMERO", cn)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                Dim v As Object = cmd.ExecuteScalar()
                ' ExecuteScalar gives Nothing when no branch has that number. Turning that into
                ' DBNull.Value makes a missing branch and a NULL column look the same to TEXTO and
                ' SELECT_FECHA_ACTUALIZACION_TABLAS.
                If v Is Nothing Then Return DBNull.Value
                Return v
            End Using
        End Using
    End Function

    Private Shared Function TEXTO(ByVal numero As Integer, ByVal columna As String) As String
        Dim v As Object = CAMPO(numero, columna)
        ' "" for a missing branch or a NULL column; any other value goes through CStr.
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_LOCALES WHERE NUMERO = @NUMERO", cn)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                ' COUNT(*) always returns one row, so CInt never sees Nothing.
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal numero As Integer) As String
        Return TEXTO(numero, "DESCRIPCION")
    End Function

    Public Shared Function SELECT_SERVIDOR_SQLSERVER(ByVal numero As Integer) As String
        Return TEXTO(numero, "SERVIDOR_SQLSERVER")
    End Function

    Public Shared Function SELECT_INSTANCIA_SQLSERVER(ByVal numero As Integer) As String
        Return TEXTO(numero, "INSTANCIA_SQLSERVER")
    End Function

    Public Shared Function SELECT_NOMBRE_BASE_DATOS_SQLSERVER(ByVal numero As Integer) As String
        Return TEXTO(numero, "NOMBRE_BASE_DATOS_SQLSERVER")
    End Function

    Public Shared Function SELECT_LOGIN_NAME_SQLSERVER(ByVal numero As Integer) As String
        Return TEXTO(numero, "LOGIN_NAME_SQLSERVER")
    End Function

    ''' <summary>When the branch last received the tables; Nothing (Date.MinValue) when never.</summary>
    Public Shared Function SELECT_FECHA_ACTUALIZACION_TABLAS(ByVal numero As Integer) As Date
        Dim v As Object = CAMPO(numero, "FECHA_ACTUALIZACION_TABLAS")
        ' Nothing for a Date is Date.MinValue (01/01/0001), so that value stands for "never", and
        ' a missing branch gives it too.
        If v Is DBNull.Value Then Return Nothing
        Return CDate(v)
    End Function

    Public Shared Sub UPDATE_FECHA_ACTUALIZACION_TABLAS(ByVal numero As Integer, ByVal fecha As Date)
        ' Runs on its own connection without a transaction, so the new date is saved as soon as
        ' the command ends, apart from any transaction the caller has open.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LOCALES SET FECHA_ACTUALIZACION_TABLAS = @FECHA WHERE NUMERO = @NUMERO", cn)
                cmd.Parameters.AddWithValue("@FECHA", fecha)
                cmd.Parameters.AddWithValue("@NUMERO", numero)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal descripcion As String)
        ' Only the number and description are written, with ACTIVO set to 1. The database fields
        ' stay NULL until UPDATE_DATOS_SQLSERVER is called, and the dates stay NULL until they are
        ' set.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO TABLA_LOCALES (NUMERO, DESCRIPCION, ACTIVO) VALUES (@NUMERO, @DESCRIPCION, 1)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.Parameters.AddWithValue("@DESCRIPCION", descripcion)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal descripcion As String, ByVal activo As Boolean)
        ' Changes only the name and the active flag; the database fields and the dates are left as
        ' they are.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LOCALES SET DESCRIPCION = @DESCRIPCION, ACTIVO = @ACTIVO WHERE NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@DESCRIPCION", descripcion)
            cmd.Parameters.AddWithValue("@ACTIVO", activo)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Stores where the branch's database is; the password comes already encrypted.</summary>
    Public Shared Sub UPDATE_DATOS_SQLSERVER(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer, ByVal servidor As String, ByVal instancia As String, ByVal nombre_base_datos As String, ByVal login_name As String, ByVal password As String)
        ' The password is stored exactly as received; nothing here encrypts or decrypts it.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LOCALES SET SERVIDOR_SQLSERVER = @SERVIDOR, INSTANCIA_SQLSERVER = @INSTANCIA, NOMBRE_BASE_DATOS_SQLSERVER = @BASE, LOGIN_NAME_SQLSERVER = @LOGIN, PASSWORD_SQLSERVER = @PASSWORD WHERE NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@SERVIDOR", servidor)
            cmd.Parameters.AddWithValue("@INSTANCIA", instancia)
            cmd.Parameters.AddWithValue("@BASE", nombre_base_datos)
            cmd.Parameters.AddWithValue("@LOGIN", login_name)
            cmd.Parameters.AddWithValue("@PASSWORD", password)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero As Integer)
        ' Deletes only the branch row; no other table is touched here.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM TABLA_LOCALES WHERE NUMERO = @NUMERO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@NUMERO", numero)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
