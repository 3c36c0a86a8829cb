''' <summary>
''' Stock variants of an item (TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK): sizes, colours and the like,
''' each a TIPO text under the item's CODIGO. An item with variants asks for one when sold.
''' </summary>
Public Class oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The primary key makes each TIPO unique per company and item, so the same variant cannot
        ' be added twice to one item.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK (
         REGISTRO_CUIT INT NOT NULL,
         CODIGO NVARCHAR(12) NOT NULL,
         TIPO NVARCHAR(30) NOT NULL,
         CONSTRAINT PK_TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK PRIMARY KEY (REGISTRO_CUIT, CODIGO, TIPO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>True when the item has at least one variant.</summary>
    Public Shared Function EXISTE(ByVal codigo As String) As Boolean
        ' Opens a connection of its own rather than taking a transaction, and a null code is sent
        ' as "".
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", If(codigo, ""))
                Return CInt(cmd.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal tipo As String)
        EJECUTAR(trs, "INSERT INTO TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK (REGISTRO_CUIT, CODIGO, TIPO) VALUES (@REGISTRO_CUIT, @CODIGO, @TIPO)", codigo, tipo)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal tipo As String)
        EJECUTAR(trs, "DELETE FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND TIPO = @TIPO", codigo, tipo)
    End Sub

    ''' <summary>
    ''' Shared by INSERT and DELETE so both send the variant the same way. TIPO is trimmed and a
    ''' null becomes "", so " XL " is stored and later deleted as "XL". The code is sent as given,
    ''' untrimmed.
    ''' </summary>
    Private Shared Sub EJECUTAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal codigo As String, ByVal tipo As String)
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            cmd.Parameters.AddWithValue("@TIPO", If(tipo, "").Trim)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
