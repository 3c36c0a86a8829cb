''' <summary>
''' Renames the TABLA_CUITS column IVA_CONSUMIDOR_FINAL_ACTIVADO for database version 1118, then
''' records the version and history.
''' </summary>
Module VERSION01118

    Dim numero_version As Integer = 1118
    Dim fecha_version As Date = #8/19/2019#
    Dim comentarios As String = "Nuevo campo TIPO_PORCENTAJE_IVA_CF"

    '11117 version
    Public Sub ACTUALIZAR1118(ByVal trs As SqlClient.SqlTransaction)
        TABLA_CUITS(trs)
        'fin 11117 version

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    '11117 version
    Private Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        ' Relies on VERSION01117 having added the column. A table stamped 1117 passes this check,
        ' and sp_rename raises an error if the old name is absent.
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("EXECUTE sp_rename 'TABLA_CUITS.IVA_CONSUMIDOR_FINAL_ACTIVADO', 'IVA_DECRETO_567_2019', 'COLUMN'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If
    End Sub
    'Fin 11117 version


End Module
