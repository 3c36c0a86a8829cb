''' <summary>Lines of a sales order (VENTAS_PEDIDOS_ITEMS): the line columns of the vouchers plus CANTIDAD_IMPUTADO (already invoiced) and DETALLES.</summary>
Public Class oVENTAS_PEDIDOS_ITEMS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The shared voucher line columns come first and must end with a separator, since
        ' CANTIDAD_IMPUTADO follows straight after them. The key columns, and the CANTIDAD_ANULADO
        ' and OBSERVACIONES written below, are not declared here, so that shared list must supply
        ' them.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_PEDIDOS_ITEMS (" & oVENTAS_FACTURAS_ITEMS.COLUMNAS & " CANTIDAD_IMPUTADO FLOAT, DETALLES NVARCHAR(MAX), PRECIO_FINAL MONEY, " &
                        "CONSTRAINT PK_VENTAS_PEDIDOS_ITEMS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    Private Shared Function VALOR_RENGLON(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Object
        ' The column name is concatenated into the SQL text, so callers pass only fixed column
        ' names. The row is found by company, local, order and line, and Nothing is passed as the
        ' transaction.
        Return ESCALAR_VENTAS("SELECT " & columna & " FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                              "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
    End Function

    Public Shared Function SELECT_ITEMS_CODIGO(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Dim o As Object = VALOR_RENGLON("CODIGO", numero_local, registro, renglon)
        ' A Nothing result from the lookup comes back as an empty string.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_ITEMS_DESCRIPCION(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Dim o As Object = VALOR_RENGLON("DESCRIPCION", numero_local, registro, renglon)
        ' Same lookup for DESCRIPCION, with Nothing turned into an empty string.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_ITEMS_TIPO_UNIDAD_MEDIDA(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Short
        Dim o As Object = VALOR_RENGLON("TIPO_UNIDAD_MEDIDA", numero_local, registro, renglon)
        ' Nothing from the lookup becomes 0 instead of being cast.
        Return If(o Is Nothing, 0S, CShort(o))
    End Function

    ''' <summary>Quantity of a line cancelled, with the reason, in a transaction of its own.</summary>
    Public Shared Sub UPDATE_CANTIDAD_ANULADO(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal cantidad As Decimal, ByVal observaciones As String)
        ' Sets the cancelled quantity rather than adding to it, and replaces the notes. A line
        ' with 2 cancelled that gets cantidad 3 ends with 3, not 5. Null notes are stored as
        ' empty.
        EJECUTAR_VENTAS_SOLO("UPDATE VENTAS_PEDIDOS_ITEMS SET CANTIDAD_ANULADO = @CANTIDAD, OBSERVACIONES = @OBSERVACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                             "@CANTIDAD", cantidad, "@OBSERVACIONES", If(observaciones, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Renames the item code on every line of every order and local of the current company.
        ' Lines with other codes are untouched, and an old code with no match changes nothing.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PEDIDOS_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
