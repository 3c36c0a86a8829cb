' Adds MAIL NVARCHAR(255) and FECHA_MAIL DATETIME to RECIBOS and sets
' TABLA_IMPUESTOS_VENTAS.DESCRIPCION to NVARCHAR(30), in one transaction that records version 1187
' before committing. Each table is altered only while its recorded version is below 1187.
Imports Fenix_Datos_GT

Public Class oVERSION1187

    Private Shared trs As SqlClient.SqlTransaction

    ''' <summary>
    ''' This value is used both as the gate in each table step and as the version recorded for each
    ''' table and for the database.
    ''' </summary>
    Private Shared numero_version As Integer = 1187
    Private Shared fecha_version As Date = #5/13/2021#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction

        RECIBOS(trs)
        TABLA_IMPUESTOS_VENTAS(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub RECIBOS(ByVal trs As SqlClient.SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD MAIL NVARCHAR(255)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Both columns are added in one version-gated step, so RECIBOS is marked 1187 only
            ' after both ADD commands succeed.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD FECHA_MAIL DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "RECIBOS", numero_version, fecha_version)

        End If
    End Sub

    Private Shared Sub TABLA_IMPUESTOS_VENTAS(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUESTOS_VENTAS") < numero_version Then

            ' For a table last recorded at 1186, this sets the column to 30 characters;
            ' oVERSION1188 later changes the same column to NVARCHAR(50).
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_IMPUESTOS_VENTAS ALTER COLUMN  DESCRIPCION NVARCHAR(30)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_IMPUESTOS_VENTAS", numero_version, fecha_version)

        End If
    End Sub


End Class
