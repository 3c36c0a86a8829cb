''' <summary>
''' Credit-card coupons taken in a treasury entry.
''' </summary>
Public Class oASIENTOS_TESORERIA_TARJETAS_CREDITO

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_TARJETAS_CREDITO", "NOMBRE NVARCHAR(50), NUMERO_CUPON NVARCHAR(20), IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT")
    End Sub
End Class
