''' <summary>
''' Version of each table (GT_TABLAS): a migration step changes a table only while the table's
''' recorded version is below the step's number, and then records the step.
''' </summary>
Public Class oGT_TABLAS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' TABLA is the key, so each table has at most one row; FECHA_VERSION may be NULL.
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE GT_TABLAS (TABLA NVARCHAR(128) NOT NULL, VERSION INT NOT NULL, FECHA_VERSION DATETIME, CONSTRAINT PK_GT_VERSIONES PRIMARY KEY CLUSTERED (TABLA))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Recorded version of the table, 0 when the table has no row.</summary>
    Public Shared Function SELECT_VERSION(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As Integer
        ' No row reads as version 0, so every step numbered 1 or more runs on a table that was
        ' never recorded. Example: with version 3 recorded, step 5 runs and step 2 is skipped.
        Using cmd As New SqlClient.SqlCommand("SELECT VERSION FROM GT_TABLAS WHERE TABLA = @TABLA", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TABLA", tabla)
            Dim resultado As Object = cmd.ExecuteScalar()
            If resultado Is Nothing OrElse resultado Is DBNull.Value Then Return 0
            Return CInt(resultado)
        End Using
    End Function

    Public Shared Function EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As Boolean
        ' Tells a table that has a row from one that has none, which SELECT_VERSION cannot do,
        ' since both may read 0.
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM GT_TABLAS WHERE TABLA = @TABLA", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TABLA", tabla)
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_version As Integer, ByVal fecha_version As Date)
        ' Fails with a key violation when the table already has a row; UPDATE covers both cases.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO GT_TABLAS (TABLA, VERSION, FECHA_VERSION) VALUES (@TABLA, @VERSION, @FECHA_VERSION)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TABLA", tabla)
            cmd.Parameters.AddWithValue("@VERSION", numero_version)
            cmd.Parameters.AddWithValue("@FECHA_VERSION", fecha_version)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Records the table's version; a table with no row yet gets one.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_version As Integer, ByVal fecha_version As Date)
        Dim filas As Integer
        ' The UPDATE goes first, and ExecuteNonQuery returns how many rows it changed.
        Using cmd As New SqlClient.SqlCommand("UPDATE GT_TABLAS SET VERSION = @VERSION, FECHA_VERSION = @FECHA_VERSION WHERE TABLA = @TABLA", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TABLA", tabla)
            cmd.Parameters.AddWithValue("@VERSION", numero_version)
            cmd.Parameters.AddWithValue("@FECHA_VERSION", fecha_version)
            filas = cmd.ExecuteNonQuery()
        End Using
        ' 0 rows means the table had no row, so one is inserted in the same transaction. Example:
        ' the first record of a table at step 4 inserts (tabla, 4), and the next call at step 5
        ' updates that row.
        If filas = 0 Then INSERT(trs, tabla, numero_version, fecha_version)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String)
        ' Without its row the table reads as version 0 again, so every step runs on it anew.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM GT_TABLAS WHERE TABLA = @TABLA", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TABLA", tabla)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
