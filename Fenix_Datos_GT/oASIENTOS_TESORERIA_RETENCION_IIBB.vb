''' <summary>
''' Gross-income (IIBB) withholdings suffered on a collection, by jurisdiction.
''' </summary>
Public Class oASIENTOS_TESORERIA_RETENCION_IIBB

    Public Const TABLE_NAME As String = "ASIENTOS_TESORERIA_RETENCION_IIBB"

    ''' <summary>The columns after the entry's key; the queue and sending copies of the table have the same.</summary>
    Friend Const COLUMNAS As String = "CODIGO_JURISDICCION SMALLINT, FECHA DATETIME, NUMERO_SUCURSAL NVARCHAR(5), NUMERO_CONSTANCIA INT, IMPORTE MONEY, RENGLON_IMPUTACION SMALLINT"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_RETENCION_IIBB", COLUMNAS)
    End Sub
End Class
