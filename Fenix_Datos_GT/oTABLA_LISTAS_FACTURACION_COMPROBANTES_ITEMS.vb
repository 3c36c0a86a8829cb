''' <summary>Lines of a voucher of a billing list (TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS): item, quantity, price and bonus.</summary>
Public Class oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' RENGLON numbers the lines within a voucher and is part of the key, so GRABAR renumbers
        ' from 1 on every save.
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS (REGISTRO_CUIT INT NOT NULL, REGISTRO_LISTA INT NOT NULL, REGISTRO_COMPROBANTE INT NOT NULL, RENGLON SMALLINT NOT NULL, " &
                        "CODIGO NVARCHAR(12), DESCRIPCION NVARCHAR(255), CANTIDAD DECIMAL(18, 4), PRECIO MONEY, PORCENTAJE_BONIFICACION REAL, TIPO_ITEM_STOCK NVARCHAR(50), " &
                        "CONSTRAINT PK_TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS PRIMARY KEY (REGISTRO_CUIT, REGISTRO_LISTA, REGISTRO_COMPROBANTE, RENGLON))")
    End Sub

    ''' <summary>Replaces the voucher's lines with the live rows of items, numbered 1, 2 ... in order.</summary>
    Friend Shared Sub GRABAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro_lista As Integer, ByVal registro_comprobante As Integer, ByVal items As DataSetTABLA_LISTAS_FACTURACION.ITEMSDataTable)
        ' Nothing means the lines stay as they are: the method returns before the DELETE, so
        ' INSERT and UPDATE keep any saved lines.
        If items Is Nothing Then Return
        ' Every saved line goes first and the live rows are written back. Lines removed in the
        ' table disappear and the rest are renumbered.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @LISTA AND REGISTRO_COMPROBANTE = @COMPROBANTE",
                        "@LISTA", registro_lista, "@COMPROBANTE", registro_comprobante)
        Dim renglon As Integer = 0
        For Each fila As DataSetTABLA_LISTAS_FACTURACION.ITEMSRow In items
            If fila.RowState = DataRowState.Deleted OrElse fila.RowState = DataRowState.Detached Then Continue For
            renglon += 1
            EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS (REGISTRO_CUIT, REGISTRO_LISTA, REGISTRO_COMPROBANTE, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, PORCENTAJE_BONIFICACION, TIPO_ITEM_STOCK) " &
                            "VALUES (@REGISTRO_CUIT, @LISTA, @COMPROBANTE, @RENGLON, @CODIGO, @DESCRIPCION, @CANTIDAD, @PRECIO, @BONIFICACION, @TIPO_ITEM_STOCK)",
                            "@LISTA", registro_lista, "@COMPROBANTE", registro_comprobante, "@RENGLON", renglon, "@CODIGO", fila.CODIGO, "@DESCRIPCION", fila.DESCRIPCION, "@CANTIDAD", fila.CANTIDAD,
                            "@PRECIO", fila.PRECIO, "@BONIFICACION", fila.PORCENTAJE_BONIFICACION, "@TIPO_ITEM_STOCK", fila.TIPO_ITEM_STOCK)
        Next
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Renames the item on every line of every list and voucher of the company; run it in the
        ' transaction that renames the item.
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
