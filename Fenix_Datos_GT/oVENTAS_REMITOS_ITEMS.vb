''' <summary>Lines of a delivery note (VENTAS_REMITOS_ITEMS): item, quantity, how much of it was invoiced or rejected, lot and cost.</summary>
Public Class oVENTAS_REMITOS_ITEMS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Keyed by note line, so each line holds exactly one item, and CANTIDAD_FACTURADO and
        ' CANTIDAD_RECHAZADO sit beside CANTIDAD on the same row.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_REMITOS_ITEMS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, CODIGO NVARCHAR(12), " &
                        "DESCRIPCION NVARCHAR(255), CANTIDAD FLOAT, CANTIDAD_FACTURADO FLOAT, CANTIDAD_RECHAZADO FLOAT, TIPO_UNIDAD_MEDIDA SMALLINT, UNIDAD_MEDIDA NVARCHAR(30), TIPO_ITEM_STOCK NVARCHAR(50), " &
                        "NUMERO_LOTE NVARCHAR(12), BULTO BIT, PRECIO_NETO_COMPRA MONEY, FECHA_PRECIO_COMPRA DATETIME, OBSERVACIONES NVARCHAR(255), CONSTRAINT PK_VENTAS_REMITOS_ITEMS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    Public Shared Function SELECT_CODIGO(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Dim o As Object = ESCALAR_VENTAS("SELECT CODIGO FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        ' A missing line comes back as an empty string, so callers cannot tell it apart from a
        ' line whose code is empty.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Renames the code on every line of every note under this REGISTRO_CUIT. When no line
        ' holds codigo_viejo, nothing changes.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
