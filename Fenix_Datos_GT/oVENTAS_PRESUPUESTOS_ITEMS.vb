''' <summary>Lines of a quote (VENTAS_PRESUPUESTOS_ITEMS), with the line columns of the vouchers plus PRECIO_FINAL.</summary>
Public Class oVENTAS_PRESUPUESTOS_ITEMS

    ''' <summary>
    ''' The table is created through the caller's transaction, so it is only kept if that
    ''' transaction commits.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The text of oVENTAS_FACTURAS_ITEMS.COLUMNAS is spliced in as it stands, so it must end
        ' with a comma for PRECIO_FINAL to follow, and any column added there appears here too.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_PRESUPUESTOS_ITEMS (" & oVENTAS_FACTURAS_ITEMS.COLUMNAS & " PRECIO_FINAL MONEY, CONSTRAINT PK_VENTAS_PRESUPUESTOS_ITEMS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Every quote line of this REGISTRO_CUIT that holds codigo_viejo gets codigo_nuevo,
        ' whatever quote it belongs to; the key columns are not touched, so no line changes place.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PRESUPUESTOS_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
