''' <summary>Price lists that hold final-consumer prices (TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL): one row per such list of the company.</summary>
Public Class oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The key on REGISTRO_CUIT and CODIGO lets a price list be marked only once per company.
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL (REGISTRO_CUIT INT NOT NULL, CODIGO INT NOT NULL, CONSTRAINT PK_TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL PRIMARY KEY (REGISTRO_CUIT, CODIGO))")
    End Sub

    Public Shared Function EXISTE(ByVal codigo As Integer) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", Nothing, "@CODIGO", codigo)) > 0
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As Integer)
        ' Inserting a list that is already marked breaks the primary key; EXISTE tells whether it
        ' is.
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL (REGISTRO_CUIT, CODIGO) VALUES (@REGISTRO_CUIT, @CODIGO)", "@CODIGO", codigo)
    End Sub
End Class
