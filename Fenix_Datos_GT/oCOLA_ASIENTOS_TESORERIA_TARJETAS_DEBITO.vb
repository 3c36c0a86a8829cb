''' <summary>
''' Debit-card coupons of the queued treasury entries, as ASIENTOS_TESORERIA_TARJETAS_DEBITO.
''' </summary>
Public Class oCOLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "COLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO", oASIENTOS_TESORERIA_TARJETAS_DEBITO.COLUMNAS)
    End Sub
End Class
