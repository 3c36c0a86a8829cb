''' <summary>
''' The lines of a purchase voucher (COMPRAS_FACTURAS_ITEMS, key REGISTRO + RENGLON): an item or an
''' expense concept (TIPO_CONCEPTO), quantity, price, VAT split, and how much of the quantity was
''' cancelled (CANTIDAD_ANULADO) or delivered against receptions and tickets (CANTIDAD_REMITIDO).
''' Written by oCOMPRAS_FACTURAS.INSERT/UPDATE.
''' </summary>
Public Class oCOMPRAS_FACTURAS_ITEMS

    ''' <summary>
    ''' Selects every column of every row with no WHERE clause, so it returns the lines of all
    ''' REGISTRO_CUIT values and all vouchers unless a filter is appended.
    ''' </summary>
    Public Const SQL As String = "SELECT COMPRAS_FACTURAS_ITEMS.* FROM COMPRAS_FACTURAS_ITEMS"

    ''' <summary>
    ''' Runs inside the caller's transaction. The primary key makes each RENGLON unique within one
    ''' REGISTRO of one REGISTRO_CUIT. CANTIDAD is DECIMAL while CANTIDAD_ANULADO and
    ''' CANTIDAD_REMITIDO are FLOAT, and the SELECT_ helpers below return all three as Decimal.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE COMPRAS_FACTURAS_ITEMS (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            RENGLON SMALLINT NOT NULL,
            TIPO_CONCEPTO TINYINT,
            CODIGO NVARCHAR(12),
            DESCRIPCION NVARCHAR(255),
            DETALLE NVARCHAR(255),
            UNIDAD_MEDIDA NVARCHAR(30),
            UNIDAD_MEDIDA_COMPRA NVARCHAR(30),
            COEFICIENTE_UNIDAD_MEDIDA DECIMAL(18, 6),
            CODIGO_ITEM_PROVEEDOR NVARCHAR(30),
            CANTIDAD DECIMAL(18, 4) NOT NULL DEFAULT 0,
            PRECIO DECIMAL(18, 6) NOT NULL DEFAULT 0,
            IMPORTE_BONIFICACION MONEY NOT NULL DEFAULT 0,
            TIPO_PORCENTAJE_IVA TINYINT,
            PORCENTAJE_IVA DECIMAL(9, 4),
            IMPORTE_GRAVADO MONEY NOT NULL DEFAULT 0,
            IMPORTE_EXENTO MONEY NOT NULL DEFAULT 0,
            IMPORTE_NO_GRAVADO MONEY NOT NULL DEFAULT 0,
            IMPORTE_IVA MONEY NOT NULL DEFAULT 0,
            IMPORTE_IVA_COMPUTABLE MONEY NOT NULL DEFAULT 0,
            IMPUESTOS_ITERNOS MONEY NOT NULL DEFAULT 0,
            IMPORTE_TOTAL MONEY NOT NULL DEFAULT 0,
            TIPO_IMPUTACION TINYINT,
            BULTO BIT NOT NULL DEFAULT 0,
            REGISTRO_ASIENTOS_COSTOS_CONCEPTOS INT,
            CANTIDAD_ANULADO FLOAT NOT NULL DEFAULT 0,
            CANTIDAD_REMITIDO FLOAT NOT NULL DEFAULT 0,
            TIPO_ITEM_STOCK NVARCHAR(12),
            CONSTRAINT PK_COMPRAS_FACTURAS_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>
    ''' Reads one column of one line, scoped to mDB.REGISTRO_CUIT and run outside any transaction
    ''' (Nothing). columna is concatenated into the SQL text rather than passed as a parameter, so
    ''' it must be a column name of this table; the three callers pass fixed literals.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer, ByVal renglon As Short) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon)
    End Function

    Public Shared Function SELECT_CANTIDAD(ByVal registro As Integer, ByVal renglon As Short) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("CANTIDAD", registro, renglon))
    End Function

    Public Shared Function SELECT_CANTIDAD_ANULADO(ByVal registro As Integer, ByVal renglon As Short) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("CANTIDAD_ANULADO", registro, renglon))
    End Function

    Public Shared Function SELECT_CANTIDAD_REMITIDO(ByVal registro As Integer, ByVal renglon As Short) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("CANTIDAD_REMITIDO", registro, renglon))
    End Function

    Public Shared Function SELECT_COMPRAS_FACTURAS_ITEMS(ByVal registro As Integer) As DataTable
        ' Delegates to oCOMPRAS_FACTURAS, so voucher lines are read through that class's query
        ' rather than through SQL above.
        Return oCOMPRAS_FACTURAS.SELECT_COMPRAS_FACTURAS_ITEMS(registro)
    End Function

    ''' <summary>The VAT of the voucher's lines taxed at one rate type.</summary>
    Public Shared Function SELECT_IMPORTE_IVA(ByVal registro As Integer, ByVal tipo_porcentaje_iva As Integer) As Decimal
        ' Lines at other rate types are ignored. If voucher 120 has two lines at the requested
        ' type with IMPORTE_IVA 21.00 and 4.20, the sum is 25.20. With no matching line, SQL SUM
        ' yields NULL, and the result is whatever A_DECIMAL makes of it.
        Return mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(Nothing, "SELECT SUM(IMPORTE_IVA) FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND TIPO_PORCENTAJE_IVA = @TIPO",
                                                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@TIPO", tipo_porcentaje_iva))
    End Function

    ''' <summary>Moves every line of one item code to another (item renumbering).</summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_nuevo As String)
        ' Touches every voucher of the current REGISTRO_CUIT that uses codigo, not one voucher. It
        ' runs in trs, so it commits or rolls back with whatever else the caller does in that
        ' transaction.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_FACTURAS_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@CODIGO", codigo, "@NUEVO", codigo_nuevo)
    End Sub

End Class
