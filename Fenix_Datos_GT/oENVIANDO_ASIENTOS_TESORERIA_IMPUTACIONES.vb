''' <summary>
''' Lines of the treasury entries being sent to the central server, as ASIENTOS_TESORERIA_IMPUTACIONES.
''' </summary>
Public Class oENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        CREATE_TABLA_ASIENTO(trs, "ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES", oASIENTOS_TESORERIA_IMPUTACIONES.COLUMNAS, "RENGLON")
    End Sub

    ''' <summary>Points the lines of a means of payment at its new code.</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        EJECUTAR_TESORERIA(trs, "UPDATE ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES SET CODIGO_MEDIO_PAGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_MEDIO_PAGO = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub

    ''' <summary>Points the lines of a treasury account at its new code.</summary>
    Public Shared Sub UPDATE_CODIGO_CUENTA(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_actual As Short, ByVal codigo_nuevo As Short)
        EJECUTAR_TESORERIA(trs, "UPDATE ENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES SET CODIGO_CUENTA = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_CUENTA = @ACTUAL", "@NUEVO", codigo_nuevo, "@ACTUAL", codigo_actual)
    End Sub
End Class
