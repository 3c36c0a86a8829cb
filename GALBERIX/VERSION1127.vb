' Adds a MONEY column, IMPORTE_OTROS_CREDITOS, to ENVIANDO_FE when that table's stored version is
' below 1127, then records the version and a history row.
Imports Fenix_Datos_GT

Public Module VERSION1127

    Private numero_version As Integer = 1127
    Private fecha_version As Date = #2/24/2019#
    Private comentarios As String = ""

    Public Sub ACTUALIZAR1127(ByVal trs As SqlClient.SqlTransaction)

        ENVIANDO_FE(trs)

        ' ------------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub ENVIANDO_FE(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < numero_version Then

            ' The column has no default, so existing rows are set to 0 by a second command rather
            ' than left NULL; stamping 1127 afterwards keeps a rerun from adding the column again.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_OTROS_CREDITOS MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE SET IMPORTE_OTROS_CREDITOS = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", numero_version, fecha_version)
        End If

    End Sub


End Module
