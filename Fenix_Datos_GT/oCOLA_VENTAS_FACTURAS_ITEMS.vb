''' <summary>Lines of a queued voucher (waiting for its electronic authorisation) (COLA_VENTAS_FACTURAS_ITEMS), with the columns of VENTAS_FACTURAS_ITEMS.</summary>
Public Class oCOLA_VENTAS_FACTURAS_ITEMS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE COLA_VENTAS_FACTURAS_ITEMS (" & oVENTAS_FACTURAS_ITEMS.COLUMNAS & " CONSTRAINT PK_COLA_VENTAS_FACTURAS_ITEMS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>Follows an item's change of code in the queued lines.</summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        EJECUTAR_VENTAS(trs, "UPDATE COLA_VENTAS_FACTURAS_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
