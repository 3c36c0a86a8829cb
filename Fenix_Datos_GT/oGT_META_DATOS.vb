''' <summary>One-row table with the local number of this database (0 = central server).</summary>
Public Class oGT_META_DATOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte)
        ' The table has no key. CREATE writes its single row in the same transaction as the table,
        ' with the password flag at 0.
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE GT_META_DATOS (NUMERO_LOCAL TINYINT NOT NULL, SEGURIDAD_PASSWORD_OBLIGATORIO BIT NOT NULL DEFAULT 0)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("INSERT INTO GT_META_DATOS (NUMERO_LOCAL, SEGURIDAD_PASSWORD_OBLIGATORIO) VALUES (@NUMERO_LOCAL, 0)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Function SELECT_NUMERO_LOCAL() As Byte
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Reads outside any transaction, and TOP 1 takes the first row. An empty table or a
            ' NULL reads as 0, the same value as the central server.
            Using cmd As New SqlClient.SqlCommand("SELECT TOP 1 NUMERO_LOCAL FROM GT_META_DATOS", cn)
                Dim resultado As Object = cmd.ExecuteScalar()
                If resultado Is Nothing OrElse resultado Is DBNull.Value Then Return 0
                Return CByte(resultado)
            End Using
        End Using
    End Function

End Class
