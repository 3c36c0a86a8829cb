''' <summary>
''' The distribution of cost entries over cost centres (ASIENTOS_COSTOS_DESTINOS): each row gives
''' a quantity of one cost entry (NUMERO_LOCAL_ / REGISTRO_ASIENTOS_COSTOS_CONCEPTOS) and its amount
''' to one cost centre, by hand (TIPO_MOVIMIENTO Manuales) or from a document (Factura_compras,
''' Remito_venta: NUMERO_LOCAL_MOVIMIENTO + REGISTRO_MOVIMIENTO point back at it).
''' Numbered by REGISTRO within company and branch.
''' </summary>
Public Class oASIENTOS_COSTOS_DESTINOS

    ''' <summary>With the cost centre's code and name, the entry's unit, the movement type's name and CLAVE_UNICA (branch "000" and REGISTRO).</summary>
    Public Const SQL As String = "SELECT RIGHT('000' + LTRIM(STR(ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL)), 3) + LTRIM(STR(ASIENTOS_COSTOS_DESTINOS.REGISTRO)) AS CLAVE_UNICA, ASIENTOS_COSTOS_DESTINOS.*, TABLA_CENTROS_COSTO.CODIGO AS CODIGO_CENTRO_COSTO, TABLA_CENTROS_COSTO.DESCRIPCION AS DESCRIPCION_CENTRO_COSTO, ASIENTOS_COSTOS_CONCEPTOS.UNIDAD_MEDIDA, TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO FROM ASIENTOS_COSTOS_DESTINOS LEFT JOIN TABLA_CENTROS_COSTO ON TABLA_CENTROS_COSTO.REGISTRO = ASIENTOS_COSTOS_DESTINOS.REGISTRO_CENTRO_COSTO LEFT JOIN ASIENTOS_COSTOS_CONCEPTOS ON ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = ASIENTOS_COSTOS_DESTINOS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS LEFT JOIN TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS ON TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS.TIPO = ASIENTOS_COSTOS_DESTINOS.TIPO_MOVIMIENTO"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS is nullable, but
        ' REGISTRO_ASIENTOS_COSTOS_CONCEPTOS and REGISTRO_CENTRO_COSTO are NOT NULL. A row must
        ' therefore always name a cost entry and a cost centre. The link to a document
        ' (NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO) is nullable.
        mDatosSQL.CREAR(trs, "CREATE TABLE ASIENTOS_COSTOS_DESTINOS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0, REGISTRO INT NOT NULL, NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS TINYINT, REGISTRO_ASIENTOS_COSTOS_CONCEPTOS INT NOT NULL, TIPO_MOVIMIENTO TINYINT NOT NULL, NUMERO_LOCAL_MOVIMIENTO TINYINT, REGISTRO_MOVIMIENTO INT, FECHA DATETIME, NUMERO1_COMPROBANTE INT, NUMERO2_COMPROBANTE INT, DESCRIPCION_COMPROBANTE NVARCHAR(160), REGISTRO_CENTRO_COSTO INT NOT NULL, CANTIDAD REAL NOT NULL DEFAULT 0, IMPORTE MONEY NOT NULL DEFAULT 0, FLAG_ARCHIVAR BIT, F_ALTA DATETIME, F_MODI DATETIME, USUARIO NVARCHAR(30), CONSTRAINT PK_ASIENTOS_COSTOS_DESTINOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>Adds a distribution in this installation's branch and returns its REGISTRO.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local_asientos_costos_conceptos As Byte, ByVal registro_asientos_costos_conceptos As Integer, ByVal tipo_movimiento As TiposMovimientosAsientosCostosDestinosENUM, ByVal fecha As Date, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal registro_centro_costo As Integer, ByVal cantidad As Decimal, ByVal importe As Decimal) As Integer
        ' The branch always comes from mDB.P_NUMERO_LOCAL. REGISTRO is that branch's highest plus
        ' one, or 1 when the branch has none, and it is read inside trs.
        Dim registro As Integer = mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(trs, "SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL))
        ' REGISTRO_MOVIMIENTO is written as NULL, and NUMERO_LOCAL_MOVIMIENTO is not listed, so it
        ' also stays NULL. A row made here therefore has no document link until INSERT_MOVIMIENTO
        ' sets one. FLAG_ARCHIVAR starts at 1. The cost entry's CANTIDAD_DESTINADOS_* are not
        ' changed here; oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS recomputes them.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO ASIENTOS_COSTOS_DESTINOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, REGISTRO_ASIENTOS_COSTOS_CONCEPTOS, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, FECHA, NUMERO1_COMPROBANTE, NUMERO2_COMPROBANTE, DESCRIPCION_COMPROBANTE, REGISTRO_CENTRO_COSTO, CANTIDAD, IMPORTE, FLAG_ARCHIVAR, F_ALTA, F_MODI, USUARIO) VALUES (@REGISTRO_CUIT, @NUMERO_LOCAL, @REGISTRO, @NL_CONCEPTO, @REG_CONCEPTO, @TIPO, NULL, @FECHA, @N1, @N2, @DESCRIPCION, @CENTRO, @CANTIDAD, @IMPORTE, 1, @AHORA, @AHORA, @USUARIO)",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL, "@REGISTRO", registro, "@NL_CONCEPTO", numero_local_asientos_costos_conceptos, "@REG_CONCEPTO", registro_asientos_costos_conceptos, "@TIPO", CByte(tipo_movimiento),
                           "@FECHA", fecha, "@N1", oASIENTOS_STOCK.NULO_SI_FALTA(numero1_comprobante), "@N2", oASIENTOS_STOCK.NULO_SI_FALTA(numero2_comprobante), "@DESCRIPCION", descripcion_comprobante, "@CENTRO", registro_centro_costo,
                           "@CANTIDAD", cantidad, "@IMPORTE", importe, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
        ' INSERT_MOVIMIENTO uses the returned number to find this row again.
        Return registro
    End Function

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer, ByVal numero_local_asientos_costos_conceptos As Byte, ByVal registro_asientos_costos_conceptos As Integer, ByVal tipo_movimiento As TiposMovimientosAsientosCostosDestinosENUM, ByVal registro_movimiento As Integer, ByVal fecha As Date, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal registro_centro_costo As Integer, ByVal cantidad As Decimal, ByVal importe As Decimal)
        ' The row can be moved to another cost entry, type or cost centre. REGISTRO_MOVIMIENTO is
        ' rewritten, with Integer.MinValue becoming NULL, but NUMERO_LOCAL_MOVIMIENTO, F_ALTA and
        ' FLAG_ARCHIVAR are left as they were.
        mDatosSQL.EJECUTAR(trs, "UPDATE ASIENTOS_COSTOS_DESTINOS SET NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = @NL_CONCEPTO, REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @REG_CONCEPTO, TIPO_MOVIMIENTO = @TIPO, REGISTRO_MOVIMIENTO = @REG_MOV, FECHA = @FECHA, NUMERO1_COMPROBANTE = @N1, NUMERO2_COMPROBANTE = @N2, DESCRIPCION_COMPROBANTE = @DESCRIPCION, REGISTRO_CENTRO_COSTO = @CENTRO, CANTIDAD = @CANTIDAD, IMPORTE = @IMPORTE, F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@NL_CONCEPTO", numero_local_asientos_costos_conceptos, "@REG_CONCEPTO", registro_asientos_costos_conceptos, "@TIPO", CByte(tipo_movimiento),
                           "@REG_MOV", oASIENTOS_STOCK.NULO_SI_FALTA(registro_movimiento), "@FECHA", fecha, "@N1", oASIENTOS_STOCK.NULO_SI_FALTA(numero1_comprobante), "@N2", oASIENTOS_STOCK.NULO_SI_FALTA(numero2_comprobante), "@DESCRIPCION", descripcion_comprobante,
                           "@CENTRO", registro_centro_costo, "@CANTIDAD", cantidad, "@IMPORTE", importe, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO)
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Byte, ByVal registro As Integer)
        ' Only this one distribution row is removed; the cost entry's distributed totals stay as
        ' they were.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Whether any of the cost entry's quantity has been distributed.</summary>
    Public Shared Function EXISTE_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        ' Rows of every type count here. The branch and REGISTRO are the cost entry's, not those
        ' of the distribution rows.
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = @NUMERO_LOCAL AND REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Function

    ''' <summary>Whether the cost entry has been distributed by hand.</summary>
    Public Shared Function EXISTE_TIPO_MOVIMIENTO_MANUAL(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        ' This counts only rows of type Manuales for this cost entry.
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = @NUMERO_LOCAL AND REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @REGISTRO AND TIPO_MOVIMIENTO = @MANUALES", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@MANUALES", CByte(TiposMovimientosAsientosCostosDestinosENUM.Manuales))
    End Function

    ''' <summary>Whether a distribution was made from the delivery note (a row of type Remito_venta pointing at it).</summary>
    Public Shared Function EXISTE_REMITO(ByVal numero_local As Byte, ByVal registro As Integer) As Boolean
        ' This searches by the document link, not by cost entry, so numero_local and registro here
        ' are the delivery note's own. A Factura_compras row pointing at the same numbers does not
        ' match.
        Return mDatosSQL.EXISTE_FILA(Nothing, "SELECT TOP 1 REGISTRO FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL AND REGISTRO_MOVIMIENTO = @REGISTRO AND TIPO_MOVIMIENTO = @REMITO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@REMITO", CByte(TiposMovimientosAsientosCostosDestinosENUM.Remito_venta))
    End Function

    ''' <summary>Adds a distribution made from a document (INSERT) and points it back at the document; returns its REGISTRO.</summary>
    Friend Shared Function INSERT_MOVIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local_asientos_costos_conceptos As Byte, ByVal registro_asientos_costos_conceptos As Integer, ByVal tipo_movimiento As TiposMovimientosAsientosCostosDestinosENUM, ByVal numero_local_movimiento As Integer, ByVal registro_movimiento As Integer, ByVal fecha As Date, ByVal numero1_comprobante As Integer, ByVal numero2_comprobante As Integer, ByVal descripcion_comprobante As String, ByVal registro_centro_costo As Integer, ByVal cantidad As Decimal, ByVal importe As Decimal) As Integer
        ' INSERT numbers the row in mDB.P_NUMERO_LOCAL and leaves its document link NULL.
        Dim registro As Integer = INSERT(trs, numero_local_asientos_costos_conceptos, registro_asientos_costos_conceptos, tipo_movimiento, fecha, numero1_comprobante, numero2_comprobante, descripcion_comprobante, registro_centro_costo, cantidad, importe)
        ' The link is filled in by a second statement, found through mDB.P_NUMERO_LOCAL because
        ' that is where INSERT put the row. It runs on the same trs.
        mDatosSQL.EJECUTAR(trs, "UPDATE ASIENTOS_COSTOS_DESTINOS SET NUMERO_LOCAL_MOVIMIENTO = @NL_MOV, REGISTRO_MOVIMIENTO = @REG_MOV WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                           "@NL_MOV", numero_local_movimiento, "@REG_MOV", registro_movimiento, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL, "@REGISTRO", registro)
        ' The REGISTRO returned is the one that INSERT assigned.
        Return registro
    End Function

    ''' <summary>Removes the distributions of the given type made of one cost entry.</summary>
    Friend Shared Sub DELETE_TIPO_MOVIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local_asientos_costos_conceptos As Byte, ByVal registro_asientos_costos_conceptos As Integer, ByVal tipo_movimiento As TiposMovimientosAsientosCostosDestinosENUM)
        ' Only rows of the given type are removed for this cost entry; rows of other types stay.
        mDatosSQL.EJECUTAR(trs, "DELETE FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = @NUMERO_LOCAL AND REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @REGISTRO AND TIPO_MOVIMIENTO = @TIPO",
                           "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local_asientos_costos_conceptos, "@REGISTRO", registro_asientos_costos_conceptos, "@TIPO", CByte(tipo_movimiento))
    End Sub

    Public Shared Function SELECT_NUMERO_COMPROBANTE(ByVal numero_local As Byte, ByVal registro As Integer) As String
        ' The first column is a literal NULL because these rows have no letter column. Its
        ' position keeps the column order that FORMATO_COMPROBANTE expects.
        Dim t As DataTable = mDatosSQL.TABLA(Nothing, "SELECT NULL, NUMERO1_COMPROBANTE, NUMERO2_COMPROBANTE FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        ' If no distribution has this key, the result is "".
        If t.Rows.Count = 0 Then Return ""
        ' Formatting is shared with cost entries, so a point of sale 1 with number 123 gives
        ' "0001-00000123".
        Return oASIENTOS_COSTOS_CONCEPTOS.FORMATO_COMPROBANTE(t.Rows(0)(0), t.Rows(0)(1), t.Rows(0)(2))
    End Function

    Public Shared Function SELECT_DESCRIPCION_COMPROBANTE(ByVal numero_local As Byte, ByVal registro As Integer) As String
        ' The raw DESCRIPCION_COMPROBANTE is converted through A_TEXTO, reading by this row's own
        ' branch and REGISTRO without a transaction.
        Return mDatosSQL.A_TEXTO(mDatosSQL.ESCALAR(Nothing, "SELECT DESCRIPCION_COMPROBANTE FROM ASIENTOS_COSTOS_DESTINOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function

End Class
