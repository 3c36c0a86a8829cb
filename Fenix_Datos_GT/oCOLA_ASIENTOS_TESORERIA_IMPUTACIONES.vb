''' <summary>
''' Lines of the queued treasury entries, as ASIENTOS_TESORERIA_IMPUTACIONES.
''' </summary>
Public Class oCOLA_ASIENTOS_TESORERIA_IMPUTACIONES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "COLA_ASIENTOS_TESORERIA_IMPUTACIONES", oASIENTOS_TESORERIA_IMPUTACIONES.COLUMNAS, "RENGLON")
    End Sub
End Class
