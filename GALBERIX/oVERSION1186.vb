' Adds COPIAS_TIQUES_BASCULA to TABLA_CUITS and sets it to 3 in all existing rows, within one
' transaction that also records version 1186 before committing.
Imports Fenix_Datos_GT

Public Class oVERSION1186

    Private Shared trs As SqlClient.SqlTransaction

    Private Shared numero_version As Integer = 1186
    Private Shared fecha_version As Date = #5/6/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction

        TABLA_CUITS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD COPIAS_TIQUES_BASCULA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The ADD leaves existing rows NULL, so this separate UPDATE sets every row to 3. It
            ' must be its own command because SQL Server compiles a batch before the new column
            ' exists.
            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET COPIAS_TIQUES_BASCULA = 3", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If
    End Sub

End Class
