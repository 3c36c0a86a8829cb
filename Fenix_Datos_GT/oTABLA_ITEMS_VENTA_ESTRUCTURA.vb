''' <summary>Bill of materials of a produced item (TABLA_ITEMS_VENTA_ESTRUCTURA): how much of each raw material (CODIGO_MATERIA_PRIMA) one unit takes.</summary>
Public Class oTABLA_ITEMS_VENTA_ESTRUCTURA

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_ITEMS_VENTA_ESTRUCTURA (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, CODIGO_MATERIA_PRIMA NVARCHAR(12) NOT NULL, CANTIDAD DECIMAL(18, 4), " &
                        "CONSTRAINT PK_TABLA_ITEMS_VENTA_ESTRUCTURA PRIMARY KEY (REGISTRO_CUIT, CODIGO, CODIGO_MATERIA_PRIMA))")
    End Sub

    Public Shared Function EXISTE(ByVal codigo As String, ByVal codigo_materia_prima As String) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_ESTRUCTURA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_MATERIA_PRIMA = @MP", Nothing,
                                   "@CODIGO", If(codigo, ""), "@MP", If(codigo_materia_prima, ""))) > 0
    End Function

    Public Shared Function SELECT_CANTIDAD(ByVal codigo As String, ByVal codigo_materia_prima As String) As Decimal
        Dim o As Object = ESCALAR_VENTAS("SELECT CANTIDAD FROM TABLA_ITEMS_VENTA_ESTRUCTURA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_MATERIA_PRIMA = @MP", Nothing,
                                         "@CODIGO", If(codigo, ""), "@MP", If(codigo_materia_prima, ""))
        Return If(o Is Nothing, 0D, CDec(o))
    End Function

    ''' <summary>Follows an item's change of code, as the produced item and as a material.</summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_ESTRUCTURA SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_ESTRUCTURA SET CODIGO_MATERIA_PRIMA = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_MATERIA_PRIMA = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub

    ''' <summary>Adds a raw material to the item's structure; a material already in it breaks the primary key and throws.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_materia_prima As String, ByVal cantidad As Decimal)
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_ITEMS_VENTA_ESTRUCTURA (REGISTRO_CUIT, CODIGO, CODIGO_MATERIA_PRIMA, CANTIDAD) VALUES (@REGISTRO_CUIT, @CODIGO, @MP, @CANTIDAD)",
                        "@CODIGO", codigo, "@MP", codigo_materia_prima, "@CANTIDAD", cantidad)
    End Sub

    ''' <summary>Sets how much of the raw material one unit of the item takes.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_materia_prima As String, ByVal cantidad As Decimal)
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_ESTRUCTURA SET CANTIDAD = @CANTIDAD WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_MATERIA_PRIMA = @MP",
                        "@CODIGO", codigo, "@MP", codigo_materia_prima, "@CANTIDAD", cantidad)
    End Sub

    ''' <summary>Takes the raw material out of the item's structure.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_materia_prima As String)
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_ITEMS_VENTA_ESTRUCTURA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_MATERIA_PRIMA = @MP",
                        "@CODIGO", codigo, "@MP", codigo_materia_prima)
    End Sub
End Class
