''' <summary>
''' IIBB withholdings suffered in the treasury entries being sent to the central server.
''' </summary>
Public Class oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB

    Public Const TABLE_NAME As String = "ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB", oASIENTOS_TESORERIA_RETENCION_IIBB.COLUMNAS)
    End Sub
End Class
