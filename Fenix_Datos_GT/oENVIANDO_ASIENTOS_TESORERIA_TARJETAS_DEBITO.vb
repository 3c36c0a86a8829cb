''' <summary>
''' Debit-card coupons of the treasury entries being sent to the central server.
''' </summary>
Public Class oENVIANDO_ASIENTOS_TESORERIA_TARJETAS_DEBITO

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ENVIANDO_ASIENTOS_TESORERIA_TARJETAS_DEBITO", oASIENTOS_TESORERIA_TARJETAS_DEBITO.COLUMNAS)
    End Sub
End Class
