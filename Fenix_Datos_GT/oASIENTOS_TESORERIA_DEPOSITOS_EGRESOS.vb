''' <summary>
''' Deposits paid out in a treasury entry; each gets an internal number of its local database.
''' </summary>
Public Class oASIENTOS_TESORERIA_DEPOSITOS_EGRESOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS", "CODIGO_BANCO NVARCHAR(10), CODIGO_SUCURSAL NVARCHAR(10), NOMBRE_BANCO NVARCHAR(50), NUMERO_CUENTA NVARCHAR(22), IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT, REGISTRO_INTERNO INT")
    End Sub
End Class
