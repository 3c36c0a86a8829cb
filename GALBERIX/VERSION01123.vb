''' <summary>
''' Adds TIPO_FORMATO_LIBRO_IVA to TABLA_CUITS for database version 1123, sets it to 1 on every
''' existing row, then records the version and history.
''' </summary>
Module VERSION01123

    Private numero_version As Integer = 1123
    Private fecha_version As Date = #11/13/2019#
    Private comentarios As String = ""

    '11029 version
    Public Sub ACTUALIZAR1123(ByVal trs As SqlClient.SqlTransaction)

        TABLA_CUITS(trs)

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    ''11029 version
    Private Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        ' TABLA_CUITS is also versioned by VERSION01117 and VERSION01118. A table at 1118 passes
        ' this check, while one already at 1123 or higher is left unchanged.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD TIPO_FORMATO_LIBRO_IVA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET TIPO_FORMATO_LIBRO_IVA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)
        End If
    End Sub
    'Fin 11029 version

End Module
