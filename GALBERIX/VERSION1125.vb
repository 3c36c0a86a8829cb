' Removes the TIPOS_REGISTRO_IMPUESTOS_VENTAS table for version 1125. ACTUALIZAR1125 drops the
' table when oGT_TABLAS reports it exists and deletes its row from GT_TABLAS. It then records the
' version and a history row with an empty comment.
Imports Fenix_Datos_GT

Public Module VERSION1125

    Private numero_version As Integer = 1125
    Private fecha_version As Date = #1/4/2019#
    Private comentarios As String = ""

    Public Sub ACTUALIZAR1125(ByVal trs As SqlClient.SqlTransaction)

        TIPOS_REGISTRO_IMPUESTOS_VENTAS(trs)

        ' ------------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    Private Sub TIPOS_REGISTRO_IMPUESTOS_VENTAS(ByVal trs As SqlClient.SqlTransaction)

        ' Guarded by existence rather than by version: once the table and its GT_TABLAS row are
        ' both gone, a repeat run does nothing.
        If oGT_TABLAS.EXISTE(trs, "TIPOS_REGISTRO_IMPUESTOS_VENTAS") Then

            Using cmd As New SqlClient.SqlCommand("DROP TABLE TIPOS_REGISTRO_IMPUESTOS_VENTAS", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.DELETE(trs, "TIPOS_REGISTRO_IMPUESTOS_VENTAS")
        End If

    End Sub

    ''' <summary>
    ''' Drops FECHA_TABLA_ALICUOTAS_IIBB_MISIONES when the stored version of GT_META_DATOS is below
    ''' 1125, then stamps 1125.
    ''' </summary>
    Private Sub GT_META_DATOS(ByVal trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "GT_META_DATOS") < numero_version Then

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_META_DATOS DROP COLUMN FECHA_TABLA_ALICUOTAS_IIBB_MISIONES", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "GT_META_DATOS", numero_version, fecha_version)
        End If

    End Sub


End Module
