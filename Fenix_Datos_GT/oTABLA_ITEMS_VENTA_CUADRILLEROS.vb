''' <summary>What each crew leader (cuadrillero) of a supplier is paid for a raw-material item (TABLA_ITEMS_VENTA_CUADRILLEROS), with the dates the price holds.</summary>
Public Class oTABLA_ITEMS_VENTA_CUADRILLEROS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' One price per item, supplier and crew leader within a company. PRECIO and both dates may
        ' be NULL.
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_ITEMS_VENTA_CUADRILLEROS (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, NUMERO_PROVEEDOR INT NOT NULL, NUMERO_CUADRILLERO INT NOT NULL, " &
                        "PRECIO MONEY, FECHA_COSTO DATETIME, FECHA_VENCE_COSTO DATETIME, CONSTRAINT PK_TABLA_ITEMS_VENTA_CUADRILLEROS PRIMARY KEY (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR, NUMERO_CUADRILLERO))")
    End Sub

    Public Shared Function SQL() As String
        ' Bare select of every row of every company; callers append the WHERE.
        Return "SELECT TABLA_ITEMS_VENTA_CUADRILLEROS.* FROM TABLA_ITEMS_VENTA_CUADRILLEROS"
    End Function

    Private Const CLAVE As String = "REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR AND NUMERO_CUADRILLERO = @CUADRILLERO"

    Public Shared Function EXISTE(ByVal codigo As String, ByVal numero_proveedor As Integer, ByVal numero_cuadrillero As Integer) As Boolean
        ' The count over the full key is 0 or 1. A Nothing codigo is bound as "".
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_CUADRILLEROS WHERE " & CLAVE, Nothing, "@CODIGO", If(codigo, ""), "@PROVEEDOR", numero_proveedor, "@CUADRILLERO", numero_cuadrillero)) > 0
    End Function

    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' True when any item has a price for any crew leader of the supplier, whatever the item.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_CUADRILLEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @PROVEEDOR", Nothing, "@PROVEEDOR", numero_proveedor)) > 0
    End Function

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer, ByVal numero_cuadrillero As Integer, ByVal precio As Decimal, ByVal fecha_costo As Date, ByVal fecha_vence_costo As Date)
        ' Fails on the primary key if the item, supplier and crew leader already have a row.
        ' EXISTE with the same three values tells whether INSERT or UPDATE applies. Both dates
        ' pass through FECHA_O_NULO before binding.
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_ITEMS_VENTA_CUADRILLEROS (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR, NUMERO_CUADRILLERO, PRECIO, FECHA_COSTO, FECHA_VENCE_COSTO) VALUES (@REGISTRO_CUIT, @CODIGO, @PROVEEDOR, @CUADRILLERO, @PRECIO, @DESDE, @HASTA)",
                        "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor, "@CUADRILLERO", numero_cuadrillero, "@PRECIO", precio, "@DESDE", FECHA_O_NULO(fecha_costo), "@HASTA", FECHA_O_NULO(fecha_vence_costo))
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer, ByVal numero_cuadrillero As Integer, ByVal precio As Decimal, ByVal fecha_costo As Date, ByVal fecha_vence_costo As Date)
        ' Rewrites the price and both dates together. When no row has the key, nothing changes and
        ' no error is raised.
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_CUADRILLEROS SET PRECIO = @PRECIO, FECHA_COSTO = @DESDE, FECHA_VENCE_COSTO = @HASTA WHERE " & CLAVE,
                        "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor, "@CUADRILLERO", numero_cuadrillero, "@PRECIO", precio, "@DESDE", FECHA_O_NULO(fecha_costo), "@HASTA", FECHA_O_NULO(fecha_vence_costo))
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer, ByVal numero_cuadrillero As Integer)
        ' Removes at most one row, since CLAVE is the whole key.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_ITEMS_VENTA_CUADRILLEROS WHERE " & CLAVE, "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor, "@CUADRILLERO", numero_cuadrillero)
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Renames the item in every supplier and crew leader row of the company, inside the
        ' caller's transaction. If the new code already has a row for the same supplier and crew
        ' leader, the primary key is broken and the statement throws.
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_CUADRILLEROS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
