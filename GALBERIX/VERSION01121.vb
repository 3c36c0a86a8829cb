''' <summary>
''' Records database version 1121. Its single step changes no data and only raises
''' TIPOS_COMPROBANTE's stored version to 1121 when it is lower, before the version and history are
''' written.
''' </summary>
Module VERSION01121

    Private numero_version As Integer = 1121
    Private fecha_version As Date = #10/23/2019#
    Private comentarios As String = ""

    '11094 version
    Public Sub ACTUALIZAR1121(ByVal trs As SqlClient.SqlTransaction)
        TIPOS_COMPROBANTE(trs)
        'Fin 11094 version

        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    '11094 version
    Private Sub TIPOS_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction)
        If Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
            ' A table already at 1121 or above keeps its stored version.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If
    End Sub
    'Fin 11094 version

End Module
