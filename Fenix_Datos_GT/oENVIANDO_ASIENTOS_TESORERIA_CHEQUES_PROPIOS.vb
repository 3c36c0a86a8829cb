''' <summary>
''' Own cheques of the treasury entries being sent to the central server.
''' </summary>
Public Class oENVIANDO_ASIENTOS_TESORERIA_CHEQUES_PROPIOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ENVIANDO_ASIENTOS_TESORERIA_CHEQUES_PROPIOS", oASIENTOS_TESORERIA_CHEQUES_PROPIOS.COLUMNAS, "BANCO, NUMERO_CHEQUE")
    End Sub
End Class
