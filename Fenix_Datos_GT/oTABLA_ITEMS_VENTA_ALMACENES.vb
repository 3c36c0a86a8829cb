''' <summary>Stock settings of an item in each store (TABLA_ITEMS_VENTA_ALMACENES): minimum and maximum stock, when counting started and the last inventory.</summary>
Public Class oTABLA_ITEMS_VENTA_ALMACENES

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_ITEMS_VENTA_ALMACENES (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, NUMERO_ALMACEN INT NOT NULL, STOCK_MINIMO DECIMAL(18, 4), STOCK_MAXIMO DECIMAL(18, 4), " &
                        "FECHA_INICIO DATETIME, FECHA_INVENTARIO DATETIME, CONSTRAINT PK_TABLA_ITEMS_VENTA_ALMACENES PRIMARY KEY (REGISTRO_CUIT, CODIGO, NUMERO_ALMACEN))")
    End Sub

    ''' <summary>
    ''' Runs a single-value query for one item in one store. columna is pasted straight into the SQL
    ''' text, so it must be a column name or expression written in this class. A Nothing code is
    ''' sent as an empty string.
    ''' </summary>
    Private Shared Function V(ByVal columna As String, ByVal codigo As String, ByVal numero_almacen As Integer) As Object
        Return ESCALAR_VENTAS("SELECT " & columna & " FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_ALMACEN = @ALMACEN", Nothing,
                              "@CODIGO", If(codigo, ""), "@ALMACEN", numero_almacen)
    End Function

    Public Shared Function EXISTE(ByVal codigo As String, ByVal numero_almacen As Integer) As Boolean
        ' COUNT(*) always yields one value, and the primary key caps it at 1, so the result is
        ' true exactly when the row exists.
        Return CInt(V("COUNT(*)", codigo, numero_almacen)) > 0
    End Function

    Public Shared Function SELECT_STOCK_MINIMO(ByVal codigo As String, ByVal numero_almacen As Integer) As Decimal
        Dim o As Object = V("STOCK_MINIMO", codigo, numero_almacen)
        ' When V returns Nothing the minimum reads as 0, so callers cannot tell a missing row from
        ' a zero minimum.
        Return If(o Is Nothing, 0D, CDec(o))
    End Function

    Public Shared Function SELECT_STOCK_MAXIMO(ByVal codigo As String, ByVal numero_almacen As Integer) As Decimal
        Dim o As Object = V("STOCK_MAXIMO", codigo, numero_almacen)
        Return If(o Is Nothing, 0D, CDec(o))
    End Function

    ''' <summary>Nothing when not set.</summary>
    Public Shared Function SELECT_FECHA_INICIO(ByVal codigo As String, ByVal numero_almacen As Integer) As Date
        Dim o As Object = V("FECHA_INICIO", codigo, numero_almacen)
        ' Nothing for a Date is Date.MinValue, which INSERT turns back into NULL, so a date read
        ' here and written again stays unset.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    ''' <summary>Nothing when the item was never counted in the store.</summary>
    Public Shared Function SELECT_FECHA_INVENTARIO(ByVal codigo As String, ByVal numero_almacen As Integer) As Date
        Dim o As Object = V("FECHA_INVENTARIO", codigo, numero_almacen)
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    ''' <summary>An unset date (Nothing or MinValue) is stored as NULL.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_almacen As Integer, ByVal stock_minimo As Decimal, ByVal stock_maximo As Decimal, ByVal fecha_inicio As Date,
                             ByVal fecha_inventario As Date)
        ' No existence check is made. A second insert for the same code and store breaks the
        ' primary key, so replacing settings needs a DELETE first in the same transaction.
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_ITEMS_VENTA_ALMACENES (REGISTRO_CUIT, CODIGO, NUMERO_ALMACEN, STOCK_MINIMO, STOCK_MAXIMO, FECHA_INICIO, FECHA_INVENTARIO) VALUES (@REGISTRO_CUIT, @CODIGO, @ALMACEN, @MINIMO, @MAXIMO, @INICIO, @INVENTARIO)",
                        "@CODIGO", codigo, "@ALMACEN", numero_almacen, "@MINIMO", stock_minimo, "@MAXIMO", stock_maximo, "@INICIO", FECHA_O_NULO(fecha_inicio), "@INVENTARIO", FECHA_O_NULO(fecha_inventario))
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_almacen As Integer)
        ' Removes only the row for this store; the item's rows in other stores stay.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_ALMACEN = @ALMACEN", "@CODIGO", codigo, "@ALMACEN", numero_almacen)
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Renames the item in every store of the registro at once. If the new code already has a
        ' row in one of those stores, the primary key rejects the whole statement.
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_ALMACENES SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
