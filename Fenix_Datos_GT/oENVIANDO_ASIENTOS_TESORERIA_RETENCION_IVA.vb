''' <summary>
''' IVA withholdings suffered in the treasury entries being sent to the central server.
''' </summary>
Public Class oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IVA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ENVIANDO_ASIENTOS_TESORERIA_RETENCION_IVA", oASIENTOS_TESORERIA_RETENCION_IVA.COLUMNAS)
    End Sub
End Class
