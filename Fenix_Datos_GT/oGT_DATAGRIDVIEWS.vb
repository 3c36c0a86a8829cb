''' <summary>Column widths of each grid saved per user (GT_DATAGRIDVIEWS).</summary>
Public Class oGT_DATAGRIDVIEWS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' No key is declared, so the same grid, user and column can be stored more than once;
        ' running DELETE before INSERT keeps one row per column.
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE GT_DATAGRIDVIEWS (NOMBRE NVARCHAR(128) NOT NULL, USUARIO NVARCHAR(50) NOT NULL, PROPIEDAD NVARCHAR(128) NOT NULL, ANCHO INT NOT NULL)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Saved columns (PROPIEDAD, ANCHO) of one grid for one user.</summary>
    Public Shared Function SELECT_DATAGRIDVIEW(ByVal nombre As String, ByVal usuario As String) As DataTable
        Dim tabla As New DataTable
        ' Reads on a connection of its own, outside any transaction; Fill opens and closes it. A
        ' grid never saved for the user gives an empty table.
        Using da As New SqlClient.SqlDataAdapter("SELECT PROPIEDAD, ANCHO FROM GT_DATAGRIDVIEWS WHERE NOMBRE = @NOMBRE AND USUARIO = @USUARIO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@NOMBRE", nombre)
            da.SelectCommand.Parameters.AddWithValue("@USUARIO", usuario)
            da.Fill(tabla)
        End Using
        Return tabla
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal nombre As String, ByVal usuario As String, ByVal propiedad As String, ByVal ancho As Integer)
        ' Adds one column width; a row already stored for the same column is not replaced.
        Using cmd As New SqlClient.SqlCommand("INSERT INTO GT_DATAGRIDVIEWS (NOMBRE, USUARIO, PROPIEDAD, ANCHO) VALUES (@NOMBRE, @USUARIO, @PROPIEDAD, @ANCHO)", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@NOMBRE", nombre)
            cmd.Parameters.AddWithValue("@USUARIO", usuario)
            cmd.Parameters.AddWithValue("@PROPIEDAD", propiedad)
            cmd.Parameters.AddWithValue("@ANCHO", ancho)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal nombre As String, ByVal usuario As String)
        ' Removes every saved column of that grid for that user, so the current widths can be
        ' written again in the same transaction.
        Using cmd As New SqlClient.SqlCommand("DELETE FROM GT_DATAGRIDVIEWS WHERE NOMBRE = @NOMBRE AND USUARIO = @USUARIO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@NOMBRE", nombre)
            cmd.Parameters.AddWithValue("@USUARIO", usuario)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
