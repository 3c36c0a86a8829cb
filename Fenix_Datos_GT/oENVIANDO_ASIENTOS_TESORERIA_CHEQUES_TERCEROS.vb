''' <summary>
''' Third-party cheques of the treasury entries being sent to the central server.
''' </summary>
Public Class oENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", oASIENTOS_TESORERIA_CHEQUES_TERCEROS.COLUMNAS)
    End Sub
End Class
