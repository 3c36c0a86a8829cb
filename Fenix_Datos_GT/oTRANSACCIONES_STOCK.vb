''' <summary>
''' The stock transactions entered by hand (TRANSACCIONES_STOCK): a voucher (name, letter and
''' numbers), date, the client or supplier or walk-in party, and the lines, which are kept as a
''' stock entry (ASIENTOS_STOCK, TIPO_MOVIMIENTO = STOCK_INICIAL, REGISTRO_MOVIMIENTO = the
''' transaction's REGISTRO) so that they count in the stock.
''' </summary>
Public Class oTRANSACCIONES_STOCK

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The key is REGISTRO_CUIT plus REGISTRO, so numbering is per company. FECHA is required
        ' and BORRADO defaults to 0.
        mDatosSQL.CREAR(trs, "CREATE TABLE TRANSACCIONES_STOCK (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME NOT NULL, NOMBRE_COMPROBANTE NVARCHAR(50), COMPROBANTE_LETRA NVARCHAR(1), COMPROBANTE_NUMERO1 INT, COMPROBANTE_NUMERO2 INT, NUMERO_CLIENTE INT, NUMERO_PROVEEDOR INT, TIPO_DOCUMENTO SMALLINT, NUMERO_DOCUMENTO NVARCHAR(20), NOMBRE NVARCHAR(100), DESCRIPCION NVARCHAR(255), BORRADO BIT NOT NULL DEFAULT 0, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_TRANSACCIONES_STOCK PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Writes the transaction and its stock entry in the caller's transaction and returns its
    ''' REGISTRO. Numbers of Integer.MinValue (no number, no client, no supplier) are stored as NULL.
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal nombre_comprobante As String, ByVal fecha As Date, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String, ByVal ds As DataSetASIENTOS_STOCK) As Integer
        ' The next REGISTRO is this company's highest plus one, read inside trs. With rows 1 to 7
        ' it gives 8, and a company with no rows gets 1.
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM TRANSACCIONES_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT))
        ' New rows start with BORRADO 0, and F_ALTA and F_MODI both take the single @AHORA value
        ' from PARAMETROS.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO TRANSACCIONES_STOCK (REGISTRO_CUIT, REGISTRO, FECHA, NOMBRE_COMPROBANTE, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, BORRADO, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @REGISTRO, @FECHA, @NOMBRE_COMPROBANTE, @LETRA, @N1, @N2, @CLIENTE, @PROVEEDOR, @TIPO_DOCUMENTO, @NUMERO_DOCUMENTO, @NOMBRE, @DESCRIPCION, 0, @AHORA, @AHORA, @USUARIO)",
                           PARAMETROS(registro, nombre_comprobante, fecha, letra, numero1, numero2, numero_cliente, numero_proveedor, tipo_documento, numero_documento, nombre, descripcion))
        ' The stock entry is tagged STOCK_INICIAL with this REGISTRO; UPDATE and DELETE find it
        ' again by that pair.
        oASIENTOS_STOCK.INSERT(trs, TiposMovimientosStockENUM.STOCK_INICIAL, registro, fecha, nombre_comprobante, letra, numero1, numero2, numero_cliente, numero_proveedor, nombre, descripcion, ds)
        Return registro
    End Function

    ''' <summary>Rewrites the transaction and replaces its stock entry with the lines given.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal nombre_comprobante As String, ByVal fecha As Date, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String, ByVal ds As DataSetASIENTOS_STOCK)
        ' F_ALTA and BORRADO are left untouched; only F_MODI and USUARIO record the change.
        mDatosSQL.EJECUTAR(trs, "UPDATE TRANSACCIONES_STOCK SET FECHA = @FECHA, NOMBRE_COMPROBANTE = @NOMBRE_COMPROBANTE, COMPROBANTE_LETRA = @LETRA, COMPROBANTE_NUMERO1 = @N1, COMPROBANTE_NUMERO2 = @N2, NUMERO_CLIENTE = @CLIENTE, NUMERO_PROVEEDOR = @PROVEEDOR, TIPO_DOCUMENTO = @TIPO_DOCUMENTO, NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO, NOMBRE = @NOMBRE, DESCRIPCION = @DESCRIPCION, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                           PARAMETROS(registro, nombre_comprobante, fecha, letra, numero1, numero2, numero_cliente, numero_proveedor, tipo_documento, numero_documento, nombre, descripcion))
        ' The old lines are deleted and the new ones inserted rather than matched, so lines
        ' dropped from ds disappear. Both steps use trs, so a caller that rolls back keeps the
        ' previous lines.
        oASIENTOS_STOCK.DELETE_MOVIMIENTO(trs, TiposMovimientosStockENUM.STOCK_INICIAL, registro)
        oASIENTOS_STOCK.INSERT(trs, TiposMovimientosStockENUM.STOCK_INICIAL, registro, fecha, nombre_comprobante, letra, numero1, numero2, numero_cliente, numero_proveedor, nombre, descripcion, ds)
    End Sub

    ''' <summary>Removes the transaction, its stock entry and its automatic-adjustment record if any.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' The stock entry and any adjustment record are removed before the header row.
        oASIENTOS_STOCK.DELETE_MOVIMIENTO(trs, TiposMovimientosStockENUM.STOCK_INICIAL, registro)
        ' TRANSACCIONES_STOCK_AJUSTES is touched only when it exists in this database, so deletion
        ' still works where that table was never created.
        If oSQLServerManagement.EXISTE_TABLA(trs, "TRANSACCIONES_STOCK_AJUSTES") Then mDatosSQL.EJECUTAR(trs, "DELETE FROM TRANSACCIONES_STOCK_AJUSTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        ' The header row is removed outright; BORRADO plays no part here.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM TRANSACCIONES_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' Checks, outside any transaction, whether any of this company's transactions names the
    ''' client. BORRADO is not filtered, so rows marked deleted also count.
    ''' </summary>
    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM TRANSACCIONES_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_cliente)
    End Function

    Private Shared Function PARAMETROS(ByVal registro As Integer, ByVal nombre_comprobante As String, ByVal fecha As Date, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal numero_proveedor As Integer, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal nombre As String, ByVal descripcion As String) As Object()
        Return New Object() {"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@FECHA", fecha, "@NOMBRE_COMPROBANTE", nombre_comprobante, "@LETRA", letra,
                             "@N1", oASIENTOS_STOCK.NULO_SI_FALTA(numero1), "@N2", oASIENTOS_STOCK.NULO_SI_FALTA(numero2), "@CLIENTE", oASIENTOS_STOCK.NULO_SI_FALTA(numero_cliente), "@PROVEEDOR", oASIENTOS_STOCK.NULO_SI_FALTA(numero_proveedor),
                             "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", numero_documento, "@NOMBRE", nombre, "@DESCRIPCION", descripcion, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO}
    End Function

End Class
