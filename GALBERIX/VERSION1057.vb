' Adds a SMALLINT RENGLON_IMPUTACION column to ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS and
' stamps that table and the global version as 1057.
Imports Fenix_Datos_GT

Module VERSION1057

    Public Sub ActualizaVersionBase1057(trs As SqlClient.SqlTransaction)

        Dim numero_version As Integer = 1057
        Dim fecha_version As Date = #8/10/2018#
        Dim comentarios As String = ""

        '--------------------------------   
        ' ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.RENGLON_IMPUTACION   
        '--------------------------------
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS") < numero_version Then
            Try
                ' Any failure, such as the column already existing, is caught and ignored, so the
                ' table is stamped whether or not the ALTER took effect. Existing rows hold NULL
                ' in the new column.
                Using oCmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
                    oCmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                'Nada
            End Try
            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", numero_version, fecha_version)
        End If

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
