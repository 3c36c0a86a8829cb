' Upgrades ASIENTOS_STOCK_ITEMS to version 1029 by adding a purchase price and its date, fills
' both from the item table, and then records version 1029 for the table, globally and in the
' history.
Imports Fenix_Datos_GT

Module VERSION1029
    Public Sub ActualizaVersionBase1029(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1029
        Dim FECHA_VERSION As DateTime = #6/4/2018#
        Dim DESCRIPCION__VERSION As String = "Campo número de unidad de negocion en recibos."

        ' The guard uses the literal 1029 while the recording uses VERSION, so the two must be
        ' kept equal.
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK_ITEMS") < 1029 Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS ADD PRECIO_COMPRA MONEY", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE ASIENTOS_STOCK_ITEMS SET PRECIO_COMPRA = (SELECT PRECIO_COSTO FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND CODIGO = ASIENTOS_STOCK_ITEMS.CODIGO)", trs.Connection, trs)
                ' Each stock entry takes PRECIO_COSTO from the TABLA_ITEMS_VENTA row with the same
                ' REGISTRO_CUIT and CODIGO. If no item matches, the value stays NULL; if the item
                ' row is duplicated, the subquery fails.
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS ADD FECHA_PRECIO_COMPRA DATETIME", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE ASIENTOS_STOCK_ITEMS SET FECHA_PRECIO_COMPRA = (SELECT FECHA_COSTO FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND CODIGO = ASIENTOS_STOCK_ITEMS.CODIGO)", trs.Connection, trs)
                ' Uses the same match as the price, so the date and the price come from the same
                ' item row.
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK_ITEMS", VERSION, FECHA_VERSION)
        End If



        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
