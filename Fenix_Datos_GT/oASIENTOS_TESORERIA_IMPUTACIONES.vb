''' <summary>
''' Lines of a treasury entry: means of payment, treasury account, debit/credit, currency and bank reconciliation state.
''' </summary>
Public Class oASIENTOS_TESORERIA_IMPUTACIONES

    ''' <summary>The columns after the entry's key; the queue and sending copies of the table have the same.</summary>
    Friend Const COLUMNAS As String = "RENGLON SMALLINT NOT NULL, TIPO_MEDIO_PAGO TINYINT, CODIGO_MEDIO_PAGO SMALLINT NOT NULL DEFAULT 0, DESCRIPCION_MEDIO_PAGO NVARCHAR(80) NOT NULL DEFAULT '', CODIGO_CUENTA SMALLINT, DETALLE NVARCHAR(100), IMPORTE_DEBE MONEY, IMPORTE_HABER MONEY, TIPO_MONEDA SMALLINT, TIPO_CAMBIO MONEY, ESTADO_CONCILIACION TINYINT"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ASIENTOS_TESORERIA_IMPUTACIONES", COLUMNAS, "RENGLON")
    End Sub

    ''' <summary>How many entry lines move the treasury account (an account in use cannot be deleted).</summary>
    Public Shared Function SELECT_IMPUTACIONES_COUNT_CODIGO_CUENTA(ByVal codigo_cuenta As Short) As Integer
        Return CInt(ESCALAR_TESORERIA(Nothing, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_CUENTA = @CODIGO_CUENTA", "@CODIGO_CUENTA", codigo_cuenta))
    End Function

    ''' <summary>Points the lines of a means of payment at its new code.</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        EJECUTAR_TESORERIA(trs, "UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET CODIGO_MEDIO_PAGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_MEDIO_PAGO = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub

    ''' <summary>Points the lines of a treasury account at its new code.</summary>
    Public Shared Sub UPDATE_CODIGO_CUENTA(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        EJECUTAR_TESORERIA(trs, "UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET CODIGO_CUENTA = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_CUENTA = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub
End Class
