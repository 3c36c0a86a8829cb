''' <summary>
''' Schema version of the database (table VERSION, one row) and the history of the steps that
''' brought it there (VERSION_HISTORIAL). The executable expects CONST_VERSION_NUMERO_CODIGO_FUENTE,
''' the highest VERSIONnnnn step it holds.
''' </summary>
Public Class oVERSION

    Public Const CONST_VERSION_NUMERO_CODIGO_FUENTE As Integer = 1474
    Public Shared ReadOnly CONST_VERSION_FECHA_CODIGO_FUENTE As Date = New Date(2025, 3, 3)

    Public Shared Sub CREATE_VERSION(ByVal trs As SqlClient.SqlTransaction)
        ' Each command takes both trs.Connection and trs, because SqlClient refuses to run a
        ' command on a connection with an open transaction unless the command is enlisted in it.
        ' No method shown here writes LLAVE.
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE VERSION (VERSION INT NOT NULL, FECHA DATETIME, LLAVE NVARCHAR(8))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub CREATE_VERSION_HISTORIAL(ByVal trs As SqlClient.SqlTransaction)
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE VERSION_HISTORIAL (VERSION INT NOT NULL, VERSION_EJECUTABLE NVARCHAR(50), FECHA_VERSION DATETIME, FECHA DATETIME, USUARIO NVARCHAR(50), COMENTARIOS NVARCHAR(MAX))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Sets the database's version; the single row is created when the table is empty.</summary>
    Public Shared Sub UPDATE_VERSION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_version As Integer, ByVal fecha_version As Date)
        Dim filas As Integer
        ' There is no WHERE clause, so every row gets the new version, which keeps the table at
        ' its single row once that row exists. filas tells whether a row was there.
        Using cmd As New SqlClient.SqlCommand("UPDATE VERSION SET VERSION = @VERSION, FECHA = @FECHA", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@VERSION", numero_version)
            cmd.Parameters.AddWithValue("@FECHA", fecha_version)
            filas = cmd.ExecuteNonQuery()
        End Using
        ' Only an empty table reaches the insert, so later calls update that row instead of adding
        ' a second one.
        If filas = 0 Then
            Using cmd As New SqlClient.SqlCommand("INSERT INTO VERSION (VERSION, FECHA) VALUES (@VERSION, @FECHA)", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@VERSION", numero_version)
                cmd.Parameters.AddWithValue("@FECHA", fecha_version)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

    ''' <summary>Records one applied step with the executable's version and the moment it ran.</summary>
    Public Shared Sub INSERT_HISTORIAL_VERSION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_version As Integer, ByVal version_ejecutable As String, ByVal fecha_version As Date, ByVal comentarios As String)
        Using cmd As New SqlClient.SqlCommand("INSERT INTO VERSION_HISTORIAL (VERSION, VERSION_EJECUTABLE, FECHA_VERSION, FECHA, USUARIO, COMENTARIOS) VALUES (@VERSION, @VERSION_EJECUTABLE, @FECHA_VERSION, @FECHA, @USUARIO, @COMENTARIOS)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@VERSION", numero_version)
            ' Nothing is replaced by an empty string because a parameter added with a null value
            ' is sent without a value, and SQL Server rejects the command.
            cmd.Parameters.AddWithValue("@VERSION_EJECUTABLE", If(version_ejecutable, ""))
            cmd.Parameters.AddWithValue("@FECHA_VERSION", fecha_version)
            ' FECHA is the local clock when the step is recorded, while FECHA_VERSION is the date
            ' passed in for the step.
            cmd.Parameters.AddWithValue("@FECHA", Now)
            cmd.Parameters.AddWithValue("@USUARIO", If(mDB.USUARIO, ""))
            cmd.Parameters.AddWithValue("@COMENTARIOS", If(comentarios, ""))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The database's version, 0 when none is recorded.</summary>
    Public Shared Function SELECT_VERSION() As Integer
        ' Opens and closes its own connection instead of taking a caller's transaction, so it can
        ' be called before any upgrade transaction exists.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' MAX yields the highest version even if more than one row is present, and NULL when
            ' the table is empty, which the next line turns into 0.
            Using cmd As New SqlClient.SqlCommand("SELECT MAX(VERSION) FROM VERSION", cn)
                Dim resultado As Object = cmd.ExecuteScalar()
                If resultado Is Nothing OrElse resultado Is DBNull.Value Then Return 0
                Return CInt(resultado)
            End Using
        End Using
    End Function

End Class
