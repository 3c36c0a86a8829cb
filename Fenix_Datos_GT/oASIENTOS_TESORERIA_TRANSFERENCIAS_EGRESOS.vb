''' <summary>
''' Bank transfers paid out in a treasury entry (one row per transfer, under the entry's key).
''' </summary>
Public Class oASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS", "CODIGO_BANCO NVARCHAR(10), CODIGO_SUCURSAL NVARCHAR(10), NOMBRE_BANCO NVARCHAR(50), NUMERO_CUENTA NVARCHAR(22), IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT")
    End Sub
End Class
