' Adds a transmission date and an active flag to locals for version 1220. ACTUALIZAR runs the
' gated table step, stamps the global version and history, and commits in one transaction.
Imports Fenix_Datos_GT

Public Class oVERSION1220

    Private Shared trs As SqlClient.SqlTransaction
    Private Shared numero_version As Integer = 1220
    Private Shared fecha_version As Date = #1/14/2022#
    Private Shared comentarios As String = ""

    Public Shared Sub ACTUALIZAR(cnn As SqlClient.SqlConnection)

        trs = cnn.BeginTransaction()

        TABLA_LOCALES(trs)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()

    End Sub

    Private Shared Sub TABLA_LOCALES(trs As SqlClient.SqlTransaction)

        ' Gated by the TABLA_LOCALES stamp. This step runs after the version 1218 stamp on the
        ' same table, which has its own gated step.
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_LOCALES") < numero_version Then
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD FECHA_TRANSMITIO_MOVIMIENTOS DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The flag is nullable BIT, so rows inserted later are NULL unless their insert sets
            ' it.
            Using cmd = New SqlClient.SqlCommand("ALTER TABLE TABLA_LOCALES ADD ACTIVO BIT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Every local existing at upgrade time is marked active (1).
            Using cmd = New SqlClient.SqlCommand("UPDATE TABLA_LOCALES SET ACTIVO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_LOCALES", numero_version, fecha_version)
        End If

    End Sub

End Class
