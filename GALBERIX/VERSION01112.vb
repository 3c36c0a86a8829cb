''' <summary>
''' Brings the database to version 1112 within the caller's transaction trs. It adds
''' TIPO_DETERMINACION and CODIGO_PERCEPCION_IIBB_MISIONES to ENVIANDO_FE_IMPUESTOS, then writes
''' 1112 to the version table and history.
''' </summary>
Module VERSION01112

    Dim numero_version As Int32 = 1112
    Dim fecha_version As Date = #07/17/2019#
    Dim comentarios As String = "Corrige error en FE."

    Public Sub ACTUALIZAR1112(ByVal trs As SqlClient.SqlTransaction)

        '/// ACTUALIZO ENVIANDO_FE_IMPUESTOS
        ENVIANDO_FE_IMPUESTOS(trs)

        'ACTUALIZAR TABLA VERSION 
        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub ENVIANDO_FE_IMPUESTOS(ByVal trs As SqlClient.SqlTransaction)
        ' The Dim has no type, so NRegistros takes whatever type SELECT_VERSION returns; the
        ' comparison below gates the whole step on it being under 1112.
        Dim NRegistros = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_IMPUESTOS")

        If NRegistros < numero_version Then

            'Se agrega Columna
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_IMPUESTOS ADD TIPO_DETERMINACION TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualizan Datos
            Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_IMPUESTOS SET TIPO_DETERMINACION = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se agrega Columna
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_IMPUESTOS ADD CODIGO_PERCEPCION_IIBB_MISIONES SMALLINT", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using


            'Actualizamos registros en las tablas
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_IMPUESTOS", numero_version, fecha_version)

        End If
    End Sub

End Module
