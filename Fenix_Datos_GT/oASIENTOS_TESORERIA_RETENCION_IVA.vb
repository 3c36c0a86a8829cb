''' <summary>
''' IVA withholdings suffered on a collection (certificate, regime, amount), under the entry's key.
''' </summary>
Public Class oASIENTOS_TESORERIA_RETENCION_IVA

    ''' <summary>The columns after the entry's key; the queue and sending copies of the table have the same.</summary>
    Friend Const COLUMNAS As String = "FECHA DATETIME, CODIGO_REGIMEN SMALLINT, NUMERO_CERTIFICADO NVARCHAR(20), IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_RETENCION_IVA", COLUMNAS)
    End Sub
End Class
