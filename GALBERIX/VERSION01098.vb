' Marks the database as version 1098 without changing any table: ACTUALIZAR1098 writes the version
' number and date, then appends a history row carrying Application.ProductVersion and the comment
' text.
Imports Fenix_Datos_GT

Module VERSION01098

    Private numero_version As Integer = 1098
    Private fecha_version As Date = #5/19/2019#
    Private comentarios As String = "Nueva tabla de motivos para la percepción RG 44/2018."

    Public Sub ACTUALIZAR1098(ByVal trs As SqlClient.SqlTransaction)

        ' ------------------------------------------------------
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
