''' <summary>Suppliers of an item (TABLA_ITEMS_VENTA_PROVEEDORES): the price each supplier charges for it and since when.</summary>
Public Class oTABLA_ITEMS_VENTA_PROVEEDORES

    ''' <summary>
    ''' One row per company, item and supplier. The primary key rejects a second row for the same
    ''' supplier on the same item, so an existing pair has to be changed with UPDATE, not inserted
    ''' again.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE TABLA_ITEMS_VENTA_PROVEEDORES (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, NUMERO_PROVEEDOR INT NOT NULL, PRECIO MONEY, FECHA_PRECIO DATETIME, " &
                        "CONSTRAINT PK_TABLA_ITEMS_VENTA_PROVEEDORES PRIMARY KEY (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR))")
    End Sub

    ''' <summary>Rows with the item's DESCRIPCION and UNIDAD_MEDIDA (also as DESCRIPCION_MATERIA_PRIMA and UNIDAD_MEDIDA_MATERIA_PRIMA) and the
    ''' supplier's NOMBRE_PROVEEDOR; callers add WHERE on TABLA_ITEMS_VENTA_PROVEEDORES.</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' The LEFT JOIN keeps supplier rows whose item is missing from TABLA_ITEMS_VENTA;
            ' those rows get NULL description and unit. The supplier name comes from a correlated
            ' subquery and is NULL when no supplier matches. The item columns appear twice under
            ' two names, so readers expecting either name find them.
            Return "SELECT TABLA_ITEMS_VENTA_PROVEEDORES.*, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, " &
                   "TABLA_ITEMS_VENTA.DESCRIPCION AS DESCRIPCION_MATERIA_PRIMA, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA AS UNIDAD_MEDIDA_MATERIA_PRIMA, " &
                   "(SELECT TABLA_PROVEEDORES.NOMBRE FROM TABLA_PROVEEDORES WHERE TABLA_PROVEEDORES.REGISTRO_CUIT = TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = TABLA_ITEMS_VENTA_PROVEEDORES.NUMERO_PROVEEDOR) AS NOMBRE_PROVEEDOR " &
                   "FROM TABLA_ITEMS_VENTA_PROVEEDORES LEFT JOIN TABLA_ITEMS_VENTA ON " &
                   "TABLA_ITEMS_VENTA.REGISTRO_CUIT = TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO"
        End Get
    End Property

    Public Shared Function EXISTE(ByVal codigo As String, ByVal numero_proveedor As Integer) As Boolean
        ' A null code is sent as "", so the parameter always carries a value. Nothing is passed
        ' where other calls give a transaction, so this count is not made inside one.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR", Nothing,
                                   "@CODIGO", If(codigo, ""), "@PROVEEDOR", numero_proveedor)) > 0
    End Function

    ''' <summary>True when the supplier supplies some item (so it may not be deleted).</summary>
    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' Counts across every item of the company, so one row for the supplier anywhere is enough
        ' to return True.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @PROVEEDOR", Nothing, "@PROVEEDOR", numero_proveedor)) > 0
    End Function

    ''' <summary>
    ''' The caller picks this or UPDATE, for example with EXISTE. Inserting a pair that already
    ''' exists breaks the primary key and the command fails. The date goes through FECHA_O_NULO
    ''' before it is stored.
    ''' </summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer, ByVal precio As Decimal, ByVal fecha_precio As Date)
        EJECUTAR_VENTAS(trs, "INSERT INTO TABLA_ITEMS_VENTA_PROVEEDORES (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR, PRECIO, FECHA_PRECIO) VALUES (@REGISTRO_CUIT, @CODIGO, @PROVEEDOR, @PRECIO, @FECHA)",
                        "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor, "@PRECIO", precio, "@FECHA", FECHA_O_NULO(fecha_precio))
    End Sub

    ''' <summary>
    ''' Only PRECIO and FECHA_PRECIO change. A code and supplier with no row update nothing and
    ''' raise no error.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer, ByVal precio As Decimal, ByVal fecha_precio As Date)
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_PROVEEDORES SET PRECIO = @PRECIO, FECHA_PRECIO = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR",
                        "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor, "@PRECIO", precio, "@FECHA", FECHA_O_NULO(fecha_precio))
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal numero_proveedor As Integer)
        ' Removes one supplier from one item; the item's other suppliers stay.
        EJECUTAR_VENTAS(trs, "DELETE FROM TABLA_ITEMS_VENTA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @PROVEEDOR", "@CODIGO", codigo, "@PROVEEDOR", numero_proveedor)
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Moves every supplier row of the company from the old item code to the new one. Run it in
        ' the same transaction that renames the item, so both tables change together. If the new
        ' code already has a row for one of the same suppliers, the primary key makes the whole
        ' update fail.
        EJECUTAR_VENTAS(trs, "UPDATE TABLA_ITEMS_VENTA_PROVEEDORES SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
