''' <summary>Prices agreed with a customer for single items (TABLA_CLIENTES_ITEMS_PRECIOS); such a price replaces the list price when selling to that customer.</summary>
Public Class oTABLA_CLIENTES_ITEMS_PRECIOS

    Public Shared Sub CREATE_TABLA_CLIENTES_ITEMS_PRECIO(ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_CLIENTES_ITEMS_PRECIOS (REGISTRO_CUIT INT NOT NULL, NUMERO INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, PRECIO MONEY, FECHA DATETIME, " &
                        "CONSTRAINT PK_TABLA_CLIENTES_ITEMS_PRECIOS PRIMARY KEY (REGISTRO_CUIT, NUMERO, CODIGO))")
    End Sub

    Public Shared Function EXISTE(ByVal numero_cliente As Integer, ByVal codigo As String) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_CLIENTES_ITEMS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO", Nothing,
                                   "@NUMERO", numero_cliente, "@CODIGO", If(codigo, ""))) > 0
    End Function

    ''' <summary>The customer's price for the item; 0 when none was agreed.</summary>
    Public Shared Function SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO(ByVal numero_cliente As Integer, ByVal codigo As String) As Decimal
        Dim o As Object = ESCALAR_VENTAS("SELECT PRECIO FROM TABLA_CLIENTES_ITEMS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO", Nothing,
                                         "@NUMERO", numero_cliente, "@CODIGO", If(codigo, ""))
        Return If(o Is Nothing, 0D, CDec(o))
    End Function

    ''' <summary>Removes the customer's price for the item, in a transaction of its own.</summary>
    Public Shared Sub DELETE_TABLA_CLIENTES_ITEMS_PRECIOS(ByVal numero_cliente As Integer, ByVal codigo As String)
        EJECUTAR_VENTAS_SOLO("DELETE FROM TABLA_CLIENTES_ITEMS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO", "@NUMERO", numero_cliente, "@CODIGO", If(codigo, ""))
    End Sub
End Class
