''' <summary>
''' Version 1090 step: makes no schema change and only records version 1090 with its date and
''' comment, which here are module-level fields rather than locals.
''' </summary>
Module VERSION1090

    Private numero_version As Integer = 1090
    Private fecha_version As New Date(2019, 3, 21)
    Private comentarios As String = "Nueva tabla de alícuotas para cálculo de percepcones y retenciones de IIBB Misiones."

    Public Sub ActualizaVersionBase1090(ByVal trs As SqlClient.SqlTransaction)

        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

    End Sub

End Module
