''' <summary>
''' Third-party cheques of the queued treasury entries, as ASIENTOS_TESORERIA_CHEQUES_TERCEROS.
''' </summary>
Public Class oCOLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "COLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS", oASIENTOS_TESORERIA_CHEQUES_TERCEROS.COLUMNAS)
    End Sub
End Class
