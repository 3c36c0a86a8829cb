''' <summary>
''' Other withholdings made on a payment (TIPO is the means-of-payment kind), one row per line.
''' </summary>
Public Class oASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS", "TIPO TINYINT, NUMERO_CERTIFICADO INT, IMPORTE_RETENIDO MONEY, RENGLON_IMPUTACION SMALLINT")
    End Sub
End Class
