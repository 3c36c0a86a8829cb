''' <summary>
''' The stock entries (ASIENTOS_STOCK): one header per movement of goods, numbered by REGISTRO
''' within company and branch, that says which document moved them (TIPO_MOVIMIENTO and
''' REGISTRO_MOVIMIENTO), when, and for which client or supplier. Its lines are in
''' ASIENTOS_STOCK_ITEMS. A cancelled entry (ANULADO) no longer counts in the stock.
''' </summary>
Public Class oASIENTOS_STOCK

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.CREAR(trs, "CREATE TABLE ASIENTOS_STOCK (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME NOT NULL, TIPO_MOVIMIENTO SMALLINT NOT NULL, REGISTRO_MOVIMIENTO INT NOT NULL, NOMBRE_COMPROBANTE NVARCHAR(50), COMPROBANTE_LETRA NVARCHAR(1), COMPROBANTE_NUMERO1 INT, COMPROBANTE_NUMERO2 INT, NUMERO_CLIENTE INT, NUMERO_PROVEEDOR INT, NOMBRE NVARCHAR(100), DESCRIPCION NVARCHAR(255), NUMERO_VENDEDOR INT, NUMERO_CAJA SMALLINT, NUMERO_CIERRE_CAJA INT, ANULADO BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_ASIENTOS_STOCK PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Writes the header and its lines in the caller's transaction and returns the entry's
    ''' REGISTRO, the next free number of the company and branch.
    ''' </summary>
    Friend Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As Integer, ByVal registro_movimiento As Integer, ByVal fecha As Date, ByVal nombre_comprobante As String, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal nombre As String, ByVal descripcion As String, ByVal ds As DataSetASIENTOS_STOCK) As Integer
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM ASIENTOS_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL))
        mDatosSQL.EJECUTAR(trs, "INSERT INTO ASIENTOS_STOCK (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, NOMBRE_COMPROBANTE, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, ANULADO, F_ALTA, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @FECHA, @TIPO, @REG_MOV, @NOMBRE_COMPROBANTE, @LETRA, @N1, @N2, @CLIENTE, @PROVEEDOR, @NOMBRE, @DESCRIPCION, 0, @F_ALTA, @USUARIO)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL, "@REGISTRO", registro, "@FECHA", fecha, "@TIPO", tipo_movimiento, "@REG_MOV", registro_movimiento,
                           "@NOMBRE_COMPROBANTE", nombre_comprobante, "@LETRA", letra, "@N1", NULO_SI_FALTA(numero1), "@N2", NULO_SI_FALTA(numero2), "@CLIENTE", NULO_SI_FALTA(numero_cliente), "@PROVEEDOR", NULO_SI_FALTA(numero_proveedor),
                           "@NOMBRE", nombre, "@DESCRIPCION", descripcion, "@F_ALTA", Date.Now, "@USUARIO", mDB.USUARIO)
        oASIENTOS_STOCK_ITEMS.INSERT(trs, registro, ds)
        Return registro
    End Function

    ''' <summary>Integer.MinValue (and for client/supplier numbers, 0 or less) means "none": NULL.</summary>
    Friend Shared Function NULO_SI_FALTA(ByVal numero As Integer) As Object
        If numero = Integer.MinValue Then Return Nothing
        Return numero
    End Function

    ''' <summary>Removes the entries (header and lines) that a document of that type and number made.</summary>
    Friend Shared Sub DELETE_MOVIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As Integer, ByVal registro_movimiento As Integer)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ASIENTOS_STOCK_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO IN (SELECT REGISTRO FROM ASIENTOS_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND TIPO_MOVIMIENTO = @TIPO AND REGISTRO_MOVIMIENTO = @REG_MOV)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL, "@TIPO", tipo_movimiento, "@REG_MOV", registro_movimiento)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ASIENTOS_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND TIPO_MOVIMIENTO = @TIPO AND REGISTRO_MOVIMIENTO = @REG_MOV",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL, "@TIPO", tipo_movimiento, "@REG_MOV", registro_movimiento)
    End Sub

    ''' <summary>The REGISTRO of the entry that the document of that type and number made in the branch; 0 when none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal tipo_movimiento As Integer, ByVal numero_local As Integer, ByVal registro_movimiento As Integer) As Integer
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT REGISTRO FROM ASIENTOS_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND TIPO_MOVIMIENTO = @TIPO AND REGISTRO_MOVIMIENTO = @REG_MOV",
                                                        "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@TIPO", tipo_movimiento, "@REG_MOV", registro_movimiento))
    End Function

    ''' <summary>Whether any stock entry of the company names the client (so it may not be deleted).</summary>
    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM ASIENTOS_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_cliente)
    End Function

    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM ASIENTOS_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_proveedor)
    End Function

    ''' <summary>
    ''' The stock that the entries recorded for the item, warehouse and stock type up to the end of
    ''' the given day: entries in less exits of every entry not cancelled, in every branch.
    ''' </summary>
    Public Shared Function SELECT_STOCK_HISTORICO(ByVal codigo As String, ByVal numero_almacen As Short, ByVal tipo_item_stock As String, ByVal fecha As Date) As Decimal
        Return mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(Nothing, "SELECT SUM(ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO - ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = @CODIGO AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = @ALMACEN AND ISNULL(ASIENTOS_STOCK_ITEMS.TIPO_ITEM_STOCK, '') = @TIPO AND ASIENTOS_STOCK.FECHA < @HASTA",
                                                          "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@ALMACEN", numero_almacen, "@TIPO", If(tipo_item_stock, ""), "@HASTA", fecha.Date.AddDays(1)))
    End Function

End Class
