''' <summary>
''' The cost entries (ASIENTOS_COSTOS_CONCEPTOS): a cost incurred (a quantity and its amount,
''' charged to a cost account, from a purchase invoice, a consumption delivery note or entered by
''' hand), numbered by REGISTRO within company and branch. An entry made from a document points back at
''' it by NUMERO_LOCAL_MOVIMIENTO + REGISTRO_MOVIMIENTO (NUMERO_LOCAL_MOVIMIENTO 0 for a purchase invoice). Its quantity is then distributed over
''' cost centres by ASIENTOS_COSTOS_DESTINOS; CANTIDAD_DESTINADOS_* keep how much has been
''' distributed, and what is left (EXCEDENTE) is CANTIDAD less those. FLAG_ARCHIVAR is on while
''' the entry has not been sent to the central server.
''' </summary>
Public Class oASIENTOS_COSTOS_CONCEPTOS

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Only NUMERO_LOCAL defaults to 0 among the key columns. The three CANTIDAD_DESTINADOS_*
        ' columns start at 0 and are later recomputed by UPDATE_CANTIDAD_DESTINADOS.
        ' NUMERO_LOCAL_MOVIMIENTO and REGISTRO_MOVIMIENTO stay NULL unless INSERT_MOVIMIENTO sets
        ' them.
        mDatosSQL.CREAR(trs, "CREATE TABLE ASIENTOS_COSTOS_CONCEPTOS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0, REGISTRO INT NOT NULL, TIPO_MOVIMIENTO TINYINT NOT NULL, FECHA DATETIME NOT NULL, LETRA_COMPROBANTE NVARCHAR(1), NUMERO1_COMPROBANTE INT, NUMERO2_COMPROBANTE INT, DESCRIPCION_COMPROBANTE NVARCHAR(160), NUMERO_PROVEEDOR INT, NOMBRE_PROVEEDOR NVARCHAR(100), REGISTRO_CUENTA_COSTO INT, TIPO_CONCEPTO TINYINT, CODIGO_CONCEPTO NVARCHAR(20), DESCRIPCION_CONCEPTO NVARCHAR(255), UNIDAD_MEDIDA NVARCHAR(20), CANTIDAD REAL NOT NULL DEFAULT 0, IMPORTE MONEY NOT NULL DEFAULT 0, CANTIDAD_DESTINADOS_ORDENES_COMPRA REAL NOT NULL DEFAULT 0, CANTIDAD_DESTINADOS_MANUAL REAL NOT NULL DEFAULT 0, CANTIDAD_DESTINADOS_RESUMEN_VENTAS REAL NOT NULL DEFAULT 0, NUMERO_LOCAL_MOVIMIENTO TINYINT, REGISTRO_MOVIMIENTO INT, FLAG_ARCHIVAR BIT, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_ASIENTOS_COSTOS_CONCEPTOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Every single-value reader goes through this helper, and each one costs a separate query. The
    ''' columna text is inserted into the query as a column name, not as a parameter, so it must
    ''' name a column of ASIENTOS_COSTOS_CONCEPTOS. Each caller here passes a fixed literal.
    ''' </summary>
    Private Shared Function CAMPO(ByVal numero_local As Integer, ByVal registro As Integer, ByVal columna As String) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Function

    ''' <summary>
    ''' Adds the entry in the branch of this installation and returns its REGISTRO. Numbers of
    ''' Integer.MinValue (none) are stored as NULL; nothing is distributed yet.
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As TiposMovimientosAsientosCostosConceptosENUM, ByVal fecha As Date, ByVal letra_comprobante As String, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal numero_proveedor As Integer, ByVal nombre_proveedor As String, ByVal registro_cuenta_costo As Integer, ByVal tipo_concepto As TiposConceptoCostoENUM, ByVal codigo_concepto As String, ByVal descripcion_concepto As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal importe As Decimal) As Integer
        ' The branch always comes from mDB.P_NUMERO_LOCAL, never from the caller. REGISTRO is that
        ' branch's highest plus one, or 1 when the branch has none. The read runs inside trs
        ' together with the insert.
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL))
        ' The literal 0, 0, 0 start all three distributed quantities at zero, and the literal 1
        ' sets FLAG_ARCHIVAR on. F_ALTA and F_MODI get the same timestamp.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO ASIENTOS_COSTOS_CONCEPTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_MOVIMIENTO, FECHA, LETRA_COMPROBANTE, NUMERO1_COMPROBANTE, NUMERO2_COMPROBANTE, DESCRIPCION_COMPROBANTE, NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, REGISTRO_CUENTA_COSTO, TIPO_CONCEPTO, CODIGO_CONCEPTO, DESCRIPCION_CONCEPTO, UNIDAD_MEDIDA, CANTIDAD, IMPORTE, CANTIDAD_DESTINADOS_ORDENES_COMPRA, CANTIDAD_DESTINADOS_MANUAL, CANTIDAD_DESTINADOS_RESUMEN_VENTAS, FLAG_ARCHIVAR, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @TIPO_MOVIMIENTO, @FECHA, @LETRA, @N1, @N2, @DESCRIPCION_COMPROBANTE, @PROVEEDOR, @NOMBRE_PROVEEDOR, @CUENTA, @TIPO_CONCEPTO, @CODIGO_CONCEPTO, @DESCRIPCION_CONCEPTO, @UNIDAD_MEDIDA, @CANTIDAD, @IMPORTE, 0, 0, 0, 1, @AHORA, @AHORA, @USUARIO)",
                           PARAMETROS(mDB.P_NUMERO_LOCAL, registro, tipo_movimiento, fecha, letra_comprobante, numero1_comprobante, numero2_comprobante, descripcion_comprobante, numero_proveedor, nombre_proveedor, registro_cuenta_costo, tipo_concepto, codigo_concepto, descripcion_concepto, unidad_medida, cantidad, importe))
        ' INSERT_MOVIMIENTO relies on this returned number to locate the row it just added.
        Return registro
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal tipo_movimiento As TiposMovimientosAsientosCostosConceptosENUM, ByVal fecha As Date, ByVal letra_comprobante As String, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal numero_proveedor As Integer, ByVal nombre_proveedor As String, ByVal registro_cuenta_costo As Integer, ByVal tipo_concepto As TiposConceptoCostoENUM, ByVal codigo_concepto As String, ByVal descripcion_concepto As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal importe As Decimal)
        ' The three CANTIDAD_DESTINADOS_* columns, FLAG_ARCHIVAR and the link to the document are
        ' not touched, so changing CANTIDAD here leaves the distributed totals as they were.
        mDatosSQL.EJECUTAR(trs, "UPDATE ASIENTOS_COSTOS_CONCEPTOS SET TIPO_MOVIMIENTO = @TIPO_MOVIMIENTO, FECHA = @FECHA, LETRA_COMPROBANTE = @LETRA, NUMERO1_COMPROBANTE = @N1, NUMERO2_COMPROBANTE = @N2, DESCRIPCION_COMPROBANTE = @DESCRIPCION_COMPROBANTE, NUMERO_PROVEEDOR = @PROVEEDOR, NOMBRE_PROVEEDOR = @NOMBRE_PROVEEDOR, REGISTRO_CUENTA_COSTO = @CUENTA, TIPO_CONCEPTO = @TIPO_CONCEPTO, CODIGO_CONCEPTO = @CODIGO_CONCEPTO, DESCRIPCION_CONCEPTO = @DESCRIPCION_CONCEPTO, UNIDAD_MEDIDA = @UNIDAD_MEDIDA, CANTIDAD = @CANTIDAD, IMPORTE = @IMPORTE, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           PARAMETROS(numero_local, registro, tipo_movimiento, fecha, letra_comprobante, numero1_comprobante, numero2_comprobante, descripcion_comprobante, numero_proveedor, nombre_proveedor, registro_cuenta_costo, tipo_concepto, codigo_concepto, descripcion_concepto, unidad_medida, cantidad, importe))
    End Sub

    Private Shared Function PARAMETROS(ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_movimiento As TiposMovimientosAsientosCostosConceptosENUM, ByVal fecha As Date, ByVal letra_comprobante As String, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal numero_proveedor As Integer, ByVal nombre_proveedor As String, ByVal registro_cuenta_costo As Integer, ByVal tipo_concepto As TiposConceptoCostoENUM, ByVal codigo_concepto As String, ByVal descripcion_concepto As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal importe As Decimal) As Object()
        ' The enums are bound as Byte to fit the TINYINT columns. The comprobante numbers, the
        ' provider and the cost account go through NULO_SI_FALTA, so Integer.MinValue is stored as
        ' NULL. INSERT and UPDATE both depend on these parameter names.
        Return New Object() {"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@TIPO_MOVIMIENTO", CByte(tipo_movimiento), "@FECHA", fecha, "@LETRA", letra_comprobante,
                             "@N1", oASIENTOS_STOCK.NULO_SI_FALTA(numero1_comprobante), "@N2", oASIENTOS_STOCK.NULO_SI_FALTA(numero2_comprobante), "@DESCRIPCION_COMPROBANTE", descripcion_comprobante,
                             "@PROVEEDOR", oASIENTOS_STOCK.NULO_SI_FALTA(numero_proveedor), "@NOMBRE_PROVEEDOR", nombre_proveedor, "@CUENTA", oASIENTOS_STOCK.NULO_SI_FALTA(registro_cuenta_costo), "@TIPO_CONCEPTO", CByte(tipo_concepto),
                             "@CODIGO_CONCEPTO", codigo_concepto, "@DESCRIPCION_CONCEPTO", descripcion_concepto, "@UNIDAD_MEDIDA", unidad_medida, "@CANTIDAD", cantidad, "@IMPORTE", importe, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO}
    End Function

    ''' <summary>Removes the entry and what was distributed of it.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        ' The distribution rows are matched by this entry's branch and REGISTRO, in whichever
        ' branch they themselves were numbered. Both deletes run on trs, so they commit or roll
        ' back together.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = @NUMERO_LOCAL AND REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        ' Only then is the entry itself removed. Without the first statement, its distribution
        ' rows would remain pointing at a REGISTRO that no longer exists.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' Sets CANTIDAD_DESTINADOS_MANUAL to the sum of the quantities distributed by hand to cost
    ''' centres (ASIENTOS_COSTOS_DESTINOS of type Manuales), CANTIDAD_DESTINADOS_ORDENES_COMPRA to those
    ''' distributed from the purchase invoice and CANTIDAD_DESTINADOS_RESUMEN_VENTAS to those distributed
    ''' from a delivery note; run after each change to them.
    ''' </summary>
    Public Shared Sub UPDATE_CANTIDAD_DESTINADOS(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        ' SUMA is an unfinished prefix. It opens ISNULL and a subquery correlated to the row being
        ' updated, and it ends at "TIPO_MOVIMIENTO = ". Each use appends a type parameter followed
        ' by "), 0)", which closes both the subquery and the ISNULL.
        Const SUMA As String = "ISNULL((SELECT SUM(D.CANTIDAD) FROM ASIENTOS_COSTOS_DESTINOS D WHERE D.REGISTRO_CUIT = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT AND D.NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL AND D.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO AND D.TIPO_MOVIMIENTO = "
        ' Each total is recomputed from scratch rather than adjusted. For example, Manuales rows
        ' of 3 and 2 plus one Factura_compras row of 5 give MANUAL 5, ORDENES_COMPRA 5 and
        ' RESUMEN_VENTAS 0. The 0 comes from ISNULL, because SUM over no rows yields NULL.
        ' Destination rows of any other type count toward none of the three.
        mDatosSQL.EJECUTAR(trs, "UPDATE ASIENTOS_COSTOS_CONCEPTOS SET CANTIDAD_DESTINADOS_MANUAL = " & SUMA & "@MANUALES), 0), CANTIDAD_DESTINADOS_ORDENES_COMPRA = " & SUMA & "@COMPRAS), 0), CANTIDAD_DESTINADOS_RESUMEN_VENTAS = " & SUMA & "@REMITOS), 0) WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           "@MANUALES", CByte(TiposMovimientosAsientosCostosDestinosENUM.Manuales), "@COMPRAS", CByte(TiposMovimientosAsientosCostosDestinosENUM.Factura_compras), "@REMITOS", CByte(TiposMovimientosAsientosCostosDestinosENUM.Remito_venta),
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Adds an entry made from a document (INSERT) and points it back at the document; returns its REGISTRO.</summary>
    Friend Shared Function INSERT_MOVIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As TiposMovimientosAsientosCostosConceptosENUM, ByVal numero_local_movimiento As Integer, ByVal registro_movimiento As Integer, ByVal fecha As Date, ByVal letra_comprobante As String, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal numero_proveedor As Integer, ByVal nombre_proveedor As String, ByVal registro_cuenta_costo As Integer, ByVal tipo_concepto As TiposConceptoCostoENUM, ByVal codigo_concepto As String, ByVal descripcion_concepto As String, ByVal unidad_medida As String, ByVal cantidad As Decimal, ByVal importe As Decimal) As Integer
        ' INSERT numbers the entry in mDB.P_NUMERO_LOCAL, and both statements share trs.
        Dim registro As Integer = INSERT(trs, tipo_movimiento, fecha, letra_comprobante, numero1_comprobante, numero2_comprobante, descripcion_comprobante, numero_proveedor, nombre_proveedor, registro_cuenta_costo, tipo_concepto, codigo_concepto, descripcion_concepto, unidad_medida, cantidad, importe)
        ' The link to the document is written by a second statement because INSERT has no
        ' parameters for it. The row is found by mDB.P_NUMERO_LOCAL, since that is the branch
        ' INSERT just used.
        mDatosSQL.EJECUTAR(trs, "UPDATE ASIENTOS_COSTOS_CONCEPTOS SET NUMERO_LOCAL_MOVIMIENTO = @NL_MOV, REGISTRO_MOVIMIENTO = @REG_MOV WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           "@NL_MOV", numero_local_movimiento, "@REG_MOV", registro_movimiento, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL, "@REGISTRO", registro)
        ' The REGISTRO returned is the one that INSERT assigned.
        Return registro
    End Function

    ''' <summary>The entries of the given type made from the document (NUMERO_LOCAL, REGISTRO, CANTIDAD, CANTIDAD_DESTINADOS_MANUAL).</summary>
    Friend Shared Function SELECT_MOVIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As TiposMovimientosAsientosCostosConceptosENUM, ByVal numero_local_movimiento As Integer, ByVal registro_movimiento As Integer) As DataTable
        ' No NUMERO_LOCAL filter is applied, so entries from any branch of the company that point
        ' at this document and type are returned. The read uses trs, so it sees rows added earlier
        ' in the same transaction.
        Return mDatosSQL.TABLA(trs, "SELECT NUMERO_LOCAL, REGISTRO, CANTIDAD, CANTIDAD_DESTINADOS_MANUAL FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MOVIMIENTO = @TIPO AND NUMERO_LOCAL_MOVIMIENTO = @NL_MOV AND REGISTRO_MOVIMIENTO = @REG_MOV",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO", CByte(tipo_movimiento), "@NL_MOV", numero_local_movimiento, "@REG_MOV", registro_movimiento)
    End Function

    ''' <summary>Removes the entries of the given type made from the document, with everything distributed of them.</summary>
    Friend Shared Sub DELETE_MOVIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_movimiento As TiposMovimientosAsientosCostosConceptosENUM, ByVal numero_local_movimiento As Integer, ByVal registro_movimiento As Integer)
        ' The matching rows are read once before any of them is deleted. If none match, the loop
        ' does nothing.
        For Each r As DataRow In SELECT_MOVIMIENTO(trs, tipo_movimiento, numero_local_movimiento, registro_movimiento).Rows
            ' Each row is deleted in its own branch, through DELETE, so its distribution rows go
            ' with it. NUMERO_LOCAL is TINYINT, which makes the CByte conversion fit.
            DELETE(trs, CByte(r("NUMERO_LOCAL")), CInt(r("REGISTRO")))
        Next
    End Sub

    ''' <summary>The price of one unit: IMPORTE / CANTIDAD (0 for a zero quantity).</summary>
    Public Shared Function SELECT_PRECIO(ByVal numero_local As Byte, ByVal registro As Integer) As Decimal
        ' CANTIDAD and IMPORTE are read by two separate queries through CAMPO.
        Dim cantidad As Decimal = mDatosSQL.A_DECIMAL(CAMPO(numero_local, registro, "CANTIDAD"))
        ' A zero quantity returns 0 instead of dividing, because Decimal division by zero throws.
        If cantidad = 0 Then Return 0D
        ' For example, IMPORTE 150 over CANTIDAD 4 gives 37.5.
        Return mDatosSQL.A_DECIMAL(CAMPO(numero_local, registro, "IMPORTE")) / cantidad
    End Function

    Public Shared Function SELECT_TIPO_MOVIMIENTO(ByVal numero_local As Byte, ByVal registro As Integer) As TiposMovimientosAsientosCostosConceptosENUM
        ' The stored TINYINT is widened to Integer and then cast to the enum; a value outside the
        ' enum is returned as it is.
        Return CType(mDatosSQL.A_ENTERO(CAMPO(numero_local, registro, "TIPO_MOVIMIENTO")), TiposMovimientosAsientosCostosConceptosENUM)
    End Function

    ''' <summary>True while the entry has not been sent to the central server.</summary>
    Public Shared Function SELECT_FLAG_ARCHIVAR(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        ' FLAG_ARCHIVAR is set to 1 by INSERT, and UPDATE leaves it unchanged.
        Return mDatosSQL.A_BOOLEANO(CAMPO(numero_local, registro, "FLAG_ARCHIVAR"))
    End Function

    Public Shared Function SELECT_UNIDAD_MEDIDA(ByVal numero_local As Byte, ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(numero_local, registro, "UNIDAD_MEDIDA"))
    End Function

    Public Shared Function SELECT_DESCRIPCION_CONCEPTO(ByVal numero_local As Byte, ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(CAMPO(numero_local, registro, "DESCRIPCION_CONCEPTO"))
    End Function

    ''' <summary>The voucher as "A 0001-00000123"; the parts the entry lacks are left out.</summary>
    Public Shared Function SELECT_NUMERO_COMPROBANTE(ByVal numero_local As Byte, ByVal registro As Integer) As String
        ' This reads the three voucher columns in one query, in the order that FORMATO_COMPROBANTE
        ' expects them.
        Dim t As DataTable = mDatosSQL.TABLA(Nothing, "SELECT LETRA_COMPROBANTE, NUMERO1_COMPROBANTE, NUMERO2_COMPROBANTE FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        ' If no entry has this key, the result is an empty string.
        If t.Rows.Count = 0 Then Return ""
        ' Columns are passed by position, 0 to 2: letter, point of sale, number.
        Return FORMATO_COMPROBANTE(t.Rows(0)(0), t.Rows(0)(1), t.Rows(0)(2))
    End Function

    ''' <summary>
    ''' The values arrive raw, possibly DBNull. oASIENTOS_COSTOS_DESTINOS also calls this to format
    ''' its own vouchers.
    ''' </summary>
    Friend Shared Function FORMATO_COMPROBANTE(ByVal letra As Object, ByVal numero1 As Object, ByVal numero2 As Object) As String
        Dim partes As New List(Of String)
        ' A blank letter adds no part, so no leading space appears.
        If mDatosSQL.A_TEXTO(letra).Trim <> "" Then partes.Add(mDatosSQL.A_TEXTO(letra).Trim)
        Dim numero As String = ""
        ' A non-null point of sale is padded to at least four digits, so 1 becomes "0001".
        If numero1 IsNot DBNull.Value Then numero = CInt(numero1).ToString("0000")
        ' The number is padded to at least eight digits. A dash is added only after a point of
        ' sale, so "A",1,123 gives "A 0001-00000123", while 123 on its own gives "00000123".
        If numero2 IsNot DBNull.Value Then numero &= If(numero = "", "", "-") & CInt(numero2).ToString("00000000")
        If numero <> "" Then partes.Add(numero)
        ' The parts are joined by one space. If all three values are missing, the result is "".
        Return String.Join(" ", partes)
    End Function

    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' This matches entries in any branch of the company that name this provider.
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_proveedor)
    End Function

End Class
