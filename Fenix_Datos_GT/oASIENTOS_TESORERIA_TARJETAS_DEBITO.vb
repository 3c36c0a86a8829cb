''' <summary>
''' Debit-card coupons taken in a treasury entry.
''' </summary>
Public Class oASIENTOS_TESORERIA_TARJETAS_DEBITO

    ''' <summary>The columns after the entry's key; the queue and sending copies of the table have the same.</summary>
    Friend Const COLUMNAS As String = "NOMBRE NVARCHAR(50), NUMERO_CUPON NVARCHAR(20), IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_TARJETAS_DEBITO", COLUMNAS)
    End Sub
End Class
