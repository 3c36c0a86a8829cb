' Renames RECIBOS.REGISTRO_CIERRES_CAJA to NUMERO_CIERRE_CAJA and stamps the table and the global
' version as 1056.
Imports Fenix_Datos_GT

Module VERSION1056

    Public Sub ActualizaVersionBase1056(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1056
        Dim fecha_version As Date = #8/3/2018#
        Dim comentarios As String = ""

        '--------------------------------   
        ' RECIBOS.NUMERO_CIERRE_CAJA
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < numero_version Then
            Try
                ' The 'COLUMN' argument makes sp_rename read the first name as table.column. If
                ' that column is absent, for example because it was already renamed, the error is
                ' swallowed and RECIBOS is stamped anyway.
                Using oCmd As New SqlClient.SqlCommand("EXEC SP_RENAME 'RECIBOS.REGISTRO_CIERRES_CAJA','NUMERO_CIERRE_CAJA', 'COLUMN'", trs.Connection, trs)
                    oCmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                'Nada 
            End Try
            oGT_TABLAS.UPDATE(trs, "RECIBOS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
