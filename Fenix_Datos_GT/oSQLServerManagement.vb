''' <summary>
''' Questions about the database's own structure (tables, columns, indexes, keys) that the
''' migrations ask before they change it, and the creation of an empty database.
''' </summary>
Public Class oSQLServerManagement

    Private Shared Function ESCALAR(ByVal trs As SqlClient.SqlTransaction, ByVal consulta As String, ByVal ParamArray parametros() As SqlClient.SqlParameter) As Object
        Using cmd As New SqlClient.SqlCommand(consulta, trs.Connection, trs)
            cmd.Parameters.AddRange(parametros)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>OBJECT_ID of a table, constraint or index name; DBNull.Value when there is none.</summary>
    Public Shared Function OBJECT_ID(ByVal trs As SqlClient.SqlTransaction, ByVal nombre As String) As Object
        Dim resultado As Object = ESCALAR(trs, "SELECT OBJECT_ID(@NOMBRE)", New SqlClient.SqlParameter("@NOMBRE", nombre))
        If resultado Is Nothing Then Return DBNull.Value
        Return resultado
    End Function

    Public Shared Function EXISTE_TABLA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As Boolean
        Return CInt(ESCALAR(trs, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @TABLA", New SqlClient.SqlParameter("@TABLA", tabla))) > 0
    End Function

    Public Shared Function COLUMNA_EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal columna As String) As Boolean
        Return CInt(ESCALAR(trs, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = @TABLA AND COLUMN_NAME = @COLUMNA", New SqlClient.SqlParameter("@TABLA", tabla), New SqlClient.SqlParameter("@COLUMNA", columna))) > 0
    End Function

    Public Shared Function INDICES_EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal indice As String) As Boolean
        Return CInt(ESCALAR(trs, "SELECT COUNT(*) FROM sys.indexes WHERE object_id = OBJECT_ID(@TABLA) AND name = @INDICE", New SqlClient.SqlParameter("@TABLA", tabla), New SqlClient.SqlParameter("@INDICE", indice))) > 0
    End Function

    ''' <summary>Name of the table's primary key constraint, or "" when it has none.</summary>
    Public Shared Function CLAVE_PRIMARIA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As String
        Dim resultado As Object = ESCALAR(trs, "SELECT TOP 1 CONSTRAINT_NAME FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = @TABLA AND CONSTRAINT_TYPE = 'PRIMARY KEY'", New SqlClient.SqlParameter("@TABLA", tabla))
        If resultado Is Nothing OrElse resultado Is DBNull.Value Then Return ""
        Return CStr(resultado)
    End Function

    Private Shared Function CADENA_CONEXION_MASTER(ByVal servidor As String, ByVal login_name As String, ByVal password As String) As String
        Return mDB.CADENA_CONEXION(servidor, "master", login_name, password)
    End Function

    ''' <summary>Asks the server (through master) whether a database of that name exists.</summary>
    Public Shared Function EXISTE_DATABASE(ByVal servidor As String, ByVal instancia As String, ByVal nombre_base_datos As String, ByVal login_name As String, ByVal password As String) As Boolean
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_MASTER(servidor, login_name, password))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @NOMBRE", cn)
                cmd.Parameters.AddWithValue("@NOMBRE", nombre_base_datos)
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Creates an empty database. When a folder is given its data and log files go there;
    ''' otherwise the server's default location is used.
    ''' </summary>
    Public Shared Sub CREATE_DATABASE(ByVal servidor As String, ByVal instancia As String, ByVal nombre_base_datos As String, ByVal carpeta As String, ByVal login_name As String, ByVal password As String)
        Dim nombre As String = nombre_base_datos.Replace("]", "]]")
        Dim consulta As String = "CREATE DATABASE [" & nombre & "]"
        If Not String.IsNullOrWhiteSpace(carpeta) Then
            Dim datos As String = IO.Path.Combine(carpeta, nombre_base_datos & ".mdf").Replace("'", "''")
            Dim log As String = IO.Path.Combine(carpeta, nombre_base_datos & "_log.ldf").Replace("'", "''")
            consulta &= " ON PRIMARY (NAME = N'" & nombre.Replace("'", "''") & "', FILENAME = N'" & datos & "') LOG ON (NAME = N'" & nombre.Replace("'", "''") & "_log', FILENAME = N'" & log & "')"
        End If
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_MASTER(servidor, login_name, password))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(consulta, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Rebuilds every index of every user table of the program's database.</summary>
    Public Shared Sub ALTER_INDEX_ALL_REBUILD()
        Dim tablas As New List(Of String)
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE'", cn)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        tablas.Add(rd.GetString(0))
                    End While
                End Using
            End Using
            For Each tabla As String In tablas
                Using cmd As New SqlClient.SqlCommand("ALTER INDEX ALL ON [" & tabla.Replace("]", "]]") & "] REBUILD", cn)
                    cmd.CommandTimeout = 0
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub


    ''' <summary>
    ''' Sets the SQL Server compatibility level of a database (100 = SQL Server 2008). The name goes
    ''' in brackets and the level is a number: neither can be a parameter of ALTER DATABASE.
    ''' </summary>
    Public Shared Sub COMPATIBILITY_LEVEL(ByVal nombre_base_datos As String, ByVal nivel As Integer)
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("ALTER DATABASE [" & nombre_base_datos.Replace("]", "]]") & "] SET COMPATIBILITY_LEVEL = " & nivel.ToString(Globalization.CultureInfo.InvariantCulture), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
