' Stamps TIPOS_COMPROBANTE at 1126 when it is older, then records 1126 globally with a history
' entry.
Imports Fenix_Datos_GT

Public Module VERSION1126

    ''' <summary>
    ''' These module-level values are shared by ACTUALIZAR1126 and TIPOS_COMPROBANTE, so both stamp
    ''' the same version and date.
    ''' </summary>
    Private numero_version As Integer = 1126
    Private fecha_version As Date = #2/22/2019#
    Private comentarios As String = ""

    Public Sub ACTUALIZAR1126(trs As SqlClient.SqlTransaction)

        'Llamadas a funciones 
        TIPOS_COMPROBANTE(trs)

        'ACTUALIZO EL GT METADATOS CON LA VERSION ACTUALIZADA
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

    ''' <summary>
    ''' Moves only the version stamp; no schema change is made.
    ''' </summary>
    Private Sub TIPOS_COMPROBANTE(trs As SqlClient.SqlTransaction)

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_COMPROBANTE") < numero_version Then
            oGT_TABLAS.UPDATE(trs, "TIPOS_COMPROBANTE", numero_version, fecha_version)
        End If

    End Sub

End Module
