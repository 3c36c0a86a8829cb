''' <summary>
''' Lines of the treasury journal (DIARIO_TESORERIA_IMPUTACIONES): treasury account (CODIGO; the ledger
''' listings also filter on CODIGO_CUENTA), debit and credit, one row per RENGLON of the entry.
''' </summary>
Public Class oDIARIO_TESORERIA_IMPUTACIONES

    Public Const TABLE_NAME As String = "DIARIO_TESORERIA_IMPUTACIONES"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "DIARIO_TESORERIA_IMPUTACIONES", "RENGLON SMALLINT NOT NULL, CODIGO SMALLINT, CODIGO_CUENTA SMALLINT, DESCRIPCION NVARCHAR(100), " &
                             "ESTADO_CONCILIACION TINYINT, DETALLE NVARCHAR(100), IMPORTE_DEBE MONEY, IMPORTE_HABER MONEY, TIPO_CAMBIO MONEY", "RENGLON")
    End Sub

End Class
