''' <summary>
''' The company's item catalogue (TABLA_ITEMS_VENTA), keyed by REGISTRO_CUIT and CODIGO. The
''' SELECT_x readers take an optional transaction: with one they read inside it, without it they
''' open their own connection. A missing item reads as the column type's empty value.
''' </summary>
Public Class oTABLA_ITEMS_VENTA

    ''' <summary>
    ''' Also names the DataTable that SELECT_DATATABLE returns.
    ''' </summary>
    Public Const TABLE_NAME As String = "TABLA_ITEMS_VENTA"

    ''' <summary>Base SELECT, with the descriptions DESCRIPCION_TIPO_PORCENTAJE_IVA and DESCRIPCION_TIPO_CREDITO_FISCAL_IVA; callers append their own WHERE on TABLA_ITEMS_VENTA columns.</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' Each description comes from a correlated subquery, so an item whose type has no row
            ' in TIPOS_PORCENTAJE_IVA or TIPOS_CREDITO_FISCAL_IVA still appears, with NULL there;
            ' the text holds no REGISTRO_CUIT filter, so the caller's WHERE has to add it to stay
            ' within one company.
            Return "SELECT TABLA_ITEMS_VENTA.*, (SELECT TIPOS_PORCENTAJE_IVA.DESCRIPCION FROM TIPOS_PORCENTAJE_IVA WHERE TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA) AS DESCRIPCION_TIPO_PORCENTAJE_IVA, " &
                "(SELECT TIPOS_CREDITO_FISCAL_IVA.DESCRIPCION FROM TIPOS_CREDITO_FISCAL_IVA WHERE TIPOS_CREDITO_FISCAL_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_CREDITO_FISCAL_IVA) AS DESCRIPCION_TIPO_CREDITO_FISCAL_IVA FROM TABLA_ITEMS_VENTA"
        End Get
    End Property

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' CODIGO is NVARCHAR(12), so codes are at most 12 characters; CODIGO_BARRAS is not unique,
        ' so several items may share one bar code, which is why SELECT_CODIGO_POR_CODIGO_BARRAS
        ' picks a single owner with TOP 1. STOCK_POR_PROVEEDOR and MANTENER_CTACTE_CUADRILLERO are
        ' numeric columns that PARAMETROS_FICHA fills with 1 or 0.
        Dim cSql As String = "
         CREATE TABLE TABLA_ITEMS_VENTA (
         REGISTRO_CUIT INT NOT NULL,
         CODIGO NVARCHAR(12) NOT NULL,
         DESCRIPCION NVARCHAR(255),
         DESCRIPCION_COMPLEMENTARIA NVARCHAR(50),
         MARCA NVARCHAR(30),
         DESCRIPCION_TIQUE NVARCHAR(40),
         CODIGO_BARRAS NVARCHAR(20),
         TIPO_CODIGO_BARRA TINYINT,
         TIPO_UNIDAD_MEDIDA SMALLINT,
         UNIDAD_MEDIDA NVARCHAR(30),
         UNIDAD_MEDIDA_COMPRA NVARCHAR(30),
         COEFICIENTE_UNIDAD_MEDIDA REAL,
         CODIGO_ACTIVIDAD NVARCHAR(10),
         CODIGO_FAMILIA INT,
         CODIGO_DEPARTAMENTO SMALLINT,
         CODIGO_GONDOLA SMALLINT,
         TIPO_PORCENTAJE_IVA TINYINT,
         TIPO_PORCENTAJE_IVA_CF TINYINT,
         TIPO_CREDITO_FISCAL_IVA TINYINT,
         TIPO_CONTROL_STOCK TINYINT,
         STOCK_POR_LOTE BIT,
         STOCK_POR_PROVEEDOR INT,
         FORMATO_NUMERO_LOTE NVARCHAR(12),
         TIPO_ITEM TINYINT,
         PRECIO_COMPRA MONEY,
         TIPO_ACTUALIZACION_PRECIO_COMPRA TINYINT,
         TIPO_ACTUALIZACION_PRECIOS_VENTA TINYINT,
         PORCENTAJE_COSTO REAL,
         PRECIO_COSTO MONEY,
         FECHA_COSTO DATE,
         PORCENTAJE_IMPUESTO_INTERNO REAL,
         IMPUESTO_INTERNO MONEY,
         IMPUESTO_INTERNO_FIJO REAL,
         TIPO_IMPUESTO_INTERNO SMALLINT,
         IMPORTE_IMPUESTO_INTERNO1 REAL,
         IMPORTE_IMPUESTO_INTERNO2 REAL,
         IMPUESTO_ICLYGN MONEY,
         IMPUESTO_TH MONEY,
         IMPUESTOS_COMBUSTIBLES BIT,
         TIPO_IMPRESION_TIQUE TINYINT,
         REGISTRO_CUENTA_COSTO INT,
         COMPRA_GENERA_ASIENTO_COSTO BIT,
         PROVISION_GENERA_ASIENTO_COSTO BIT,
         ACTUALIZA_BALANZAS BIT,
         ITEM_VENTA BIT,
         ITEM_PRODUCCION BIT,
         ITEM_MATERIA_PRIMA BIT,
         TIPO_LIQUIDACION TINYINT,
         MANTENER_CTACTE_CUADRILLERO TINYINT,
         LOTE_PEDIDO REAL,
         TIEMPO_REPOSICION REAL,
         BULTO BIT,
         ITEM_DEPARTAMENTO BIT,
         CODIGO_COMPRA NVARCHAR(20),
         PLANIFICAR_REQUERIMIENTOS BIT,
         NOMBRE_IMAGEN NVARCHAR(80),
         CODIGO_LISTA_PRECIOS_POR_CANTIDAD BIT,
         CODIGO_VIEJO NVARCHAR(12),
         ACTIVO BIT,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_TABLA_ITEMS_VENTA PRIMARY KEY (REGISTRO_CUIT, CODIGO))"

        ' Runs on the caller's transaction and its connection, so trs must be open; CREATE TABLE
        ' fails if the table already exists.
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>One column of one item of the company; Nothing when the item or value is missing.</summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal codigo As String, ByVal trs As SqlClient.SqlTransaction) As Object
        ' columna is pasted into the text as a select expression, which lets callers read
        ' COUNT(*), an ISNULL(...) or a subquery through the same path as a plain column.
        Dim cSql As String = "SELECT " & columna & " FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
        Dim resultado As Object
        ' Without trs each read opens and closes its own connection; with trs it runs inside the
        ' caller's transaction and sees rows that transaction has written but not yet committed.
        If trs Is Nothing Then
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using cmd As New SqlClient.SqlCommand(cSql, cn)
                    ' Every statement of the class binds REGISTRO_CUIT, so all reads and writes
                    ' stay within the current company.
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' A Nothing codigo is sent as "" because a parameter whose value is Nothing,
                    ' not DBNull, counts as not supplied and makes the command fail.
                    cmd.Parameters.AddWithValue("@CODIGO", If(codigo, ""))
                    resultado = cmd.ExecuteScalar
                End Using
            End Using
        Else
            Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", If(codigo, ""))
                resultado = cmd.ExecuteScalar
            End Using
        End If
        ' ExecuteScalar gives Nothing when no item matches and DBNull when the item exists but the
        ' column is NULL; both become Nothing, so TEXTO, NUMERO and LOGICO cannot tell a missing
        ' item from an empty column.
        If resultado Is Nothing OrElse IsDBNull(resultado) Then Return Nothing
        Return resultado
    End Function

    ''' <summary>
    ''' A missing item and a NULL column both read as ""; any other value goes through ToString.
    ''' </summary>
    Private Shared Function TEXTO(ByVal columna As String, ByVal codigo As String, ByVal trs As SqlClient.SqlTransaction) As String
        Dim v As Object = VALOR(columna, codigo, trs)
        If v Is Nothing Then Return ""
        Return v.ToString
    End Function

    ''' <summary>
    ''' Serves every numeric column: INT, SMALLINT and TINYINT arrive as integers, MONEY as Decimal
    ''' and REAL as Single, which Convert.ToDecimal keeps to about seven significant digits; a
    ''' missing value gives 0.
    ''' </summary>
    Private Shared Function NUMERO(ByVal columna As String, ByVal codigo As String, ByVal trs As SqlClient.SqlTransaction) As Decimal
        Dim v As Object = VALOR(columna, codigo, trs)
        If v Is Nothing Then Return 0
        Return Convert.ToDecimal(v)
    End Function

    ''' <summary>
    ''' A BIT arrives as Boolean and passes through; a numeric column would read True for any
    ''' non-zero value; a missing value gives False.
    ''' </summary>
    Private Shared Function LOGICO(ByVal columna As String, ByVal codigo As String, ByVal trs As SqlClient.SqlTransaction) As Boolean
        Dim v As Object = VALOR(columna, codigo, trs)
        If v Is Nothing Then Return False
        Return Convert.ToBoolean(v)
    End Function

    Private Shared Sub EJECUTAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal codigo As String, ByVal ParamArray valores() As Object)
        ' Writes always go through the caller's transaction, so trs must not be Nothing and the
        ' caller decides commit or rollback.
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            ' codigo is bound as given, without the "" substitute VALOR uses, so it must not be
            ' Nothing.
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            ' valores holds name, value pairs read two at a time, e.g. {"@ACTIVO", True,
            ' "@F_MODI", Date.Now} adds @ACTIVO and @F_MODI; an odd count runs past the end of the
            ' array.
            For i As Integer = 0 To valores.Length - 1 Step 2
                ' A Nothing value is sent as DBNull.Value, which is how the Nothing entries built
                ' by PARAMETROS_FICHA end up as NULL columns.
                cmd.Parameters.AddWithValue(CStr(valores(i)), If(valores(i + 1), DBNull.Value))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Shared Function EXISTE(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        ' COUNT(*) always returns one row, so VALOR never gives Nothing here; with the key on
        ' (REGISTRO_CUIT, CODIGO) the count is 0 or 1.
        Return VALOR("COUNT(*)", codigo, trs) > 0
    End Function

    ''' <summary>
    ''' True when some item of the company has this bar code. PLU-type codes (scale labels) are
    ''' kept in CODIGO_BARRAS the same way, so the type only narrows the search when the item
    ''' stored one.
    ''' </summary>
    Public Shared Function EXISTE_CODIGO_BARRAS(ByVal tipo_codigo_barra As mTiposGeneral.TiposCodigoBarraENUM, ByVal codigo_barras As String) As Boolean
        ' Only the code decides the answer, the type merely orders candidates; an empty
        ' codigo_barras matches items saved without bar code, because PARAMETROS_FICHA stores a
        ' missing one as "".
        Return SELECT_CODIGO_POR_CODIGO_BARRAS(tipo_codigo_barra, codigo_barras) <> ""
    End Function

    ''' <summary>
    ''' The item code that owns this bar code ("" when none). An item whose TIPO_CODIGO_BARRA is the
    ''' asked type wins over one with another or no type.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_POR_CODIGO_BARRAS(ByVal tipo_codigo_barra As mTiposGeneral.TiposCodigoBarraENUM, ByVal codigo_barras As String) As String
        ' Opens its own connection and takes no transaction, so it always reads outside any
        ' caller's transaction.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' The type is only a sort key: a row with the asked type sorts 0, any other or NULL
            ' type sorts 1, and CODIGO breaks ties. Example: "B1" with type 2 and "A1" with type 1
            ' share a bar code; asking type 2 gives "B1", asking type 3 gives "A1".
            Using cmd As New SqlClient.SqlCommand("
            SELECT TOP 1 CODIGO FROM TABLA_ITEMS_VENTA
            WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_BARRAS = @CODIGO_BARRAS
            ORDER BY CASE WHEN TIPO_CODIGO_BARRA = @TIPO THEN 0 ELSE 1 END, CODIGO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' Trimmed before matching and Nothing becomes "", so " 779 " looks up "779".
                cmd.Parameters.AddWithValue("@CODIGO_BARRAS", If(codigo_barras, "").Trim)
                cmd.Parameters.AddWithValue("@TIPO", CInt(tipo_codigo_barra))
                Dim r As Object = cmd.ExecuteScalar
                If r Is Nothing OrElse IsDBNull(r) Then Return ""
                Return r.ToString
            End Using
        End Using
    End Function

    ''' <summary>The item that owns this bar code, whatever its type ("" when none).</summary>
    Public Shared Function SELECT_CODIGO_POR_CODIGO_BARRAS(ByVal codigo_barras As String) As String
        ' 0 is just the sort preference; since the query never filters by type, any owner is
        ' found, one with TIPO_CODIGO_BARRA 0 first, then the lowest CODIGO.
        Return SELECT_CODIGO_POR_CODIGO_BARRAS(0, codigo_barras)
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        ' Like every text reader below, a missing item and a NULL column both give "".
        Return TEXTO("DESCRIPCION", codigo, trs)
    End Function

    Public Shared Function SELECT_DESCRIPCION_COMPLEMENTARIA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        Return TEXTO("DESCRIPCION_COMPLEMENTARIA", codigo, trs)
    End Function

    Public Shared Function SELECT_DESCRIPCION_TIQUE(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        Return TEXTO("DESCRIPCION_TIQUE", codigo, trs)
    End Function

    Public Shared Function SELECT_UNIDAD_MEDIDA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        Return TEXTO("UNIDAD_MEDIDA", codigo, trs)
    End Function

    Public Shared Function SELECT_UNIDAD_MEDIDA_COMPRA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        Return TEXTO("UNIDAD_MEDIDA_COMPRA", codigo, trs)
    End Function

    Public Shared Function SELECT_CODIGO_BARRAS(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        Return TEXTO("CODIGO_BARRAS", codigo, trs)
    End Function

    Public Shared Function SELECT_TIPO_CODIGO_BARRAS(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As mTiposGeneral.TiposCodigoBarraENUM
        ' TIPO_CODIGO_BARRA is TINYINT, so CInt is exact; a missing item or NULL gives enum value
        ' 0 whether or not the enum names it.
        Return CInt(NUMERO("TIPO_CODIGO_BARRA", codigo, trs))
    End Function

    Public Shared Function SELECT_TIPO_UNIDAD_MEDIDA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Short
        ' A missing item or NULL unit type reads as 0.
        Return CShort(NUMERO("TIPO_UNIDAD_MEDIDA", codigo, trs))
    End Function

    ''' <summary>Purchase units per sale unit; an item without one counts 1.</summary>
    Public Shared Function SELECT_COEFICIENTE_UNIDAD_MEDIDA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        ' NUMERO already maps a missing item and NULL to 0, and that 0 is replaced below.
        Dim c As Decimal = NUMERO("COEFICIENTE_UNIDAD_MEDIDA", codigo, trs)
        ' Example: NULL or 0 stored gives 1, 12 stored gives 12, so callers that multiply or
        ' divide by the coefficient never get 0.
        If c = 0 Then Return 1
        Return c
    End Function

    Public Shared Function SELECT_CODIGO_FAMILIA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Integer
        ' A family stored as NULL, which is what INSERT and UPDATE write when Integer.MinValue is
        ' passed, reads back as 0, not as Integer.MinValue.
        Return CInt(NUMERO("CODIGO_FAMILIA", codigo, trs))
    End Function

    Public Shared Function SELECT_TIPO_PORCENTAJE_IVA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As mTiposGeneral.TiposPorcentajeIvaENUM
        ' A missing item or NULL type reads as 0.
        Return CInt(NUMERO("TIPO_PORCENTAJE_IVA", codigo, trs))
    End Function

    Public Shared Function SELECT_TIPO_ITEM(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As mTiposGeneral.TiposItemsVentaENUM
        Return CInt(NUMERO("TIPO_ITEM", codigo, trs))
    End Function

    Public Shared Function SELECT_TIPO_IMPRESION_ITEM(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As mTiposGeneral.TiposImpresionTiqueItemVentaENUM
        ' The column read is TIPO_IMPRESION_TIQUE; a missing item gives 0.
        Return CInt(NUMERO("TIPO_IMPRESION_TIQUE", codigo, trs))
    End Function

    Public Shared Function SELECT_TIPO_LIQUIDACION(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As mTiposGeneral.TiposLiquidacionMateriaPrimaENUM
        Return CInt(NUMERO("TIPO_LIQUIDACION", codigo, trs))
    End Function

    Public Shared Function SELECT_PORCENTAJE_IMPUESTO_INTERNO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        ' Percentages and fixed tax amounts are REAL columns, so these values carry Single
        ' precision; 0 when missing.
        Return NUMERO("PORCENTAJE_IMPUESTO_INTERNO", codigo, trs)
    End Function

    Public Shared Function SELECT_IMPUESTO_INTERNO_FIJO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        Return NUMERO("IMPUESTO_INTERNO_FIJO", codigo, trs)
    End Function

    Public Shared Function SELECT_IMPUESTO_ICLYGN(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        Return NUMERO("IMPUESTO_ICLYGN", codigo, trs)
    End Function

    Public Shared Function SELECT_IMPUESTO_TH(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        Return NUMERO("IMPUESTO_TH", codigo, trs)
    End Function

    ''' <summary>
    ''' MONEY column, read exactly as Decimal; 0 when missing.
    ''' </summary>
    Public Shared Function SELECT_PRECIO_COMPRA(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        Return NUMERO("PRECIO_COMPRA", codigo, trs)
    End Function

    ''' <summary>Date of the item's cost; Nothing when it has none.</summary>
    Public Shared Function SELECT_FECHA_COSTO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Date
        ' Goes through VALOR directly because TEXTO or NUMERO would convert the date.
        Dim v As Object = VALOR("FECHA_COSTO", codigo, trs)
        ' Nothing for a Date is its default value, Date.MinValue, the same value PARAMETROS_FICHA
        ' and UPDATE_PRECIO_COSTO store as NULL, so an unset cost date round-trips.
        If v Is Nothing Then Return Nothing
        Return CDate(v)
    End Function

    Public Shared Function SELECT_LOTE_PEDIDO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        Return NUMERO("LOTE_PEDIDO", codigo, trs)
    End Function

    Public Shared Function SELECT_TIEMPO_REPOSICION(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        Return NUMERO("TIEMPO_REPOSICION", codigo, trs)
    End Function

    Public Shared Function SELECT_BULTO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        ' BIT column; a missing item or NULL reads as False.
        Return LOGICO("BULTO", codigo, trs)
    End Function

    Public Shared Function SELECT_ACTIVO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        ' Items from before the ACTIVO column hold NULL there and count as active.
        Dim v As Object = VALOR("ISNULL(ACTIVO, 1)", codigo, trs)
        ' After ISNULL the value is only Nothing when the item does not exist, so an unknown code
        ' reads as inactive.
        If v Is Nothing Then Return False
        Return Convert.ToBoolean(v)
    End Function

    Public Shared Function SELECT_STOCK_POR_LOTE(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        ' Unlike STOCK_POR_PROVEEDOR this is a BIT column, read through LOGICO.
        Return LOGICO("STOCK_POR_LOTE", codigo, trs)
    End Function

    Public Shared Function SELECT_STOCK_POR_PROVEEDOR(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        ' INT column written as 1 or 0 by PARAMETROS_FICHA; any non-zero value reads True, NULL or
        ' a missing item reads False.
        Return NUMERO("STOCK_POR_PROVEEDOR", codigo, trs) <> 0
    End Function

    Public Shared Function SELECT_ITEM_DEPARTAMENTO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        Return LOGICO("ITEM_DEPARTAMENTO", codigo, trs)
    End Function

    Public Shared Function SELECT_MANTENER_CTACTE_CUADRILLERO(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Boolean
        ' TINYINT column holding 1 or 0 from PARAMETROS_FICHA; any non-zero value reads True.
        Return NUMERO("MANTENER_CTACTE_CUADRILLERO", codigo, trs) <> 0
    End Function

    ''' <summary>
    ''' The activity code of the item's family: CODIGO_ACTIVIDAD2 of TABLA_FAMILIAS_ITEMS for the
    ''' second activity type, CODIGO_ACTIVIDAD1 otherwise; the item's own CODIGO_ACTIVIDAD when the
    ''' family has none.
    ''' </summary>
    Public Shared Function SELECT_CODIGO_ACTIVIDAD(ByVal codigo As String, ByVal tipo_actividad As mTiposGeneral.TiposActividadENUM, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As String
        ' Only the second activity type picks CODIGO_ACTIVIDAD2; any other value, 0 included,
        ' falls to CODIGO_ACTIVIDAD1.
        Dim columna As String = If(CInt(tipo_actividad) = 2, "CODIGO_ACTIVIDAD2", "CODIGO_ACTIVIDAD1")
        ' The subquery is correlated with the item row VALOR selects, so it sees that item's
        ' CODIGO_FAMILIA; ISNULL falls back to the item's CODIGO_ACTIVIDAD only when no family row
        ' matches or its column is NULL, so a family holding "" gives "".
        Dim v As Object = VALOR("ISNULL((SELECT TOP 1 F." & columna & " FROM TABLA_FAMILIAS_ITEMS F WHERE F.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND F.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA), CODIGO_ACTIVIDAD)", codigo, trs)
        If v Is Nothing Then Return ""
        Return v.ToString
    End Function

    ''' <summary>The item's row (empty table when it does not exist).</summary>
    Public Shared Function SELECT_DATATABLE(ByVal codigo As String, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As DataTable
        ' Fill takes the columns from the query, so even for an unknown code the table carries the
        ' item columns with no rows.
        Dim dt As New DataTable(TABLE_NAME)
        ' SELECT * returns only the table's own columns, without the descriptions that the SQL
        ' property adds.
        Dim cSql As String = "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
        If trs Is Nothing Then
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using da As New SqlClient.SqlDataAdapter(cSql, cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' codigo is bound as given, so it must not be Nothing; VALOR substitutes ""
                    ' but this reader does not.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo)
                    da.Fill(dt)
                End Using
            End Using
        Else
            ' With trs the adapter uses the caller's open connection and transaction, and Fill
            ' leaves that connection open as it found it.
            Using da As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand(cSql, trs.Connection, trs))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", codigo)
                da.Fill(dt)
            End Using
        End If
        ' An unknown code gives a table with no rows, never Nothing.
        Return dt
    End Function

    ''' <summary>The highest all-digit item code of the company (0 when there is none).</summary>
    Public Shared Function CALCULA_ULTIMO_CODIGO_NUMERICO() As Long
        ' Starts at 0, so a company with no all-digit code returns 0.
        Dim ultimo As Long = 0
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' Every code of the company is read and filtered in memory, so no SQL cast runs on
            ' codes holding letters.
            Using cmd As New SqlClient.SqlCommand("SELECT CODIGO FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    While dr.Read
                        Dim c As String = dr(0).ToString.Trim
                        Dim n As Long
                        ' Char.IsDigit rejects the signs and spaces that Long.TryParse would
                        ' accept, and TryParse rejects non-ASCII digits that IsDigit lets through.
                        ' Example: "0007" gives 7, " 15 " gives 15 after Trim, "A5" and "-3" are
                        ' skipped; the result is 15. CODIGO holds at most 12 digits, so the Long
                        ' cannot overflow.
                        If c <> "" AndAlso c.All(Function(ch) Char.IsDigit(ch)) AndAlso Long.TryParse(c, n) AndAlso n > ultimo Then ultimo = n
                    End While
                End Using
            End Using
        End Using
        Return ultimo
    End Function

    ''' <summary>
    ''' Stock of the item before a date: units in minus units out of every stock entry of the company
    ''' (all premises and stores) dated before fecha_desde, void entries left out.
    ''' </summary>
    Public Shared Function CALCULAR_STOCK_INICIAL(ByVal codigo As String, ByVal fecha_desde As Date) As Decimal
        ' Reads on its own connection, outside any caller's transaction.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' ISNULL on each quantity counts a missing side as 0 and the outer ISNULL turns an
            ' empty sum into 0; an entry with ANULADO NULL counts as not void; the CAST to DATE
            ' with < leaves out the whole fecha_desde day. Example: ingresos of 10 and 5 and an
            ' egreso of 3 dated before that day give 12; an entry at 00:00 of fecha_desde is left
            ' out.
            Using cmd As New SqlClient.SqlCommand("
            SELECT ISNULL(SUM(ISNULL(ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO, 0) - ISNULL(ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO, 0)), 0)
            FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON
                ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND
                ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND
                ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO
            WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.CODIGO = @CODIGO
                AND ISNULL(ASIENTOS_STOCK.ANULADO, 0) = 0 AND CAST(ASIENTOS_STOCK.FECHA AS DATE) < @FECHA", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", codigo)
                ' Typed as Date and stripped of its time so the comparison is day against day.
                cmd.Parameters.Add("@FECHA", SqlDbType.Date).Value = fecha_desde.Date
                ' The outer ISNULL keeps the scalar from being DBNull, so Convert.ToDecimal always
                ' gets a number.
                Return Convert.ToDecimal(cmd.ExecuteScalar)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' After a purchase invoice is saved: each of its items whose TIPO_ACTUALIZACION_PRECIO_COMPRA
    ''' is DESATENDIDO takes the invoice's unit price as PRECIO_COMPRA and the invoice date as
    ''' FECHA_COSTO, unless the item already holds a later cost. PRECIO_COSTO follows with the
    ''' item's PORCENTAJE_COSTO on top.
    ''' </summary>
    Public Shared Sub ACTUALIZA_PRECIO_COMPRA_DESATENDIDO(ByVal registro_compra As Integer)
        ' Runs on its own connection outside any caller's transaction, so the invoice rows it
        ' joins must already be committed.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' PRECIO_COSTO example: PRECIO 100 with PORCENTAJE_COSTO 20 gives 100 * 1.2 = 120; a
            ' NULL percentage gives 100. Lines with price 0 or NULL are skipped, and <= lets an
            ' invoice dated the same day as the stored cost overwrite it. When one item appears on
            ' several lines of the invoice, the statement does not determine which line's price is
            ' kept.
            Using cmd As New SqlClient.SqlCommand("
            UPDATE TABLA_ITEMS_VENTA SET
                PRECIO_COMPRA = COMPRAS_FACTURAS_ITEMS.PRECIO,
                PRECIO_COSTO = COMPRAS_FACTURAS_ITEMS.PRECIO * (1 + ISNULL(TABLA_ITEMS_VENTA.PORCENTAJE_COSTO, 0) / 100),
                FECHA_COSTO = CAST(COMPRAS_FACTURAS.FECHA AS DATE),
                F_MODI = @F_MODI
            FROM TABLA_ITEMS_VENTA
                INNER JOIN COMPRAS_FACTURAS_ITEMS ON COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND COMPRAS_FACTURAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO
                INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
            WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO
                AND TABLA_ITEMS_VENTA.TIPO_ACTUALIZACION_PRECIO_COMPRA = @DESATENDIDO
                AND ISNULL(COMPRAS_FACTURAS_ITEMS.PRECIO, 0) <> 0
                AND (TABLA_ITEMS_VENTA.FECHA_COSTO IS NULL OR TABLA_ITEMS_VENTA.FECHA_COSTO <= CAST(COMPRAS_FACTURAS.FECHA AS DATE))", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_compra)
                ' The enum is bound as its integer to compare with the TINYINT column.
                cmd.Parameters.AddWithValue("@DESATENDIDO", CInt(mTiposGeneral.TiposActualizacionPrecioCompraENUM.DESATENDIDO))
                ' F_MODI takes the client's clock, not the server's.
                cmd.Parameters.AddWithValue("@F_MODI", Date.Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal descripcion_complementaria As String, ByVal marca As String, ByVal descripcion_tique As String,
                             ByVal codigo_barras As String, ByVal tipo_codigo_barra As mTiposGeneral.TiposCodigoBarraENUM, ByVal tipo_unidad_medida As Short, ByVal unidad_medida As String, ByVal unidad_medida_compra As String,
                             ByVal coeficiente_unidad_medida As Decimal, ByVal codigo_familia As Integer, ByVal codigo_departamento As Short, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, ByVal tipo_porcentaje_iva_cf As mTiposGeneral.TiposPorcentajeIvaENUM,
                             ByVal tipo_credito_fiscal_iva As mTiposGeneral.TiposCreditoFiscalENUM, ByVal stock_por_lote As Boolean, ByVal stock_por_proveedor As Boolean, ByVal formato_numero_lote As String, ByVal tipo_item As mTiposGeneral.TiposItemsVentaENUM,
                             ByVal precio_compra As Decimal, ByVal tipo_actualizacion_precio_compra As mTiposGeneral.TiposActualizacionPrecioCompraENUM, ByVal porcentaje_costo As Decimal, ByVal precio_costo As Decimal, ByVal fecha_costo As Date,
                             ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal, ByVal tipo_impresion_tique As mTiposGeneral.TiposImpresionTiqueItemVentaENUM,
                             ByVal registro_cuenta_costo As Integer, ByVal compra_genera_asiento_costo As Boolean, ByVal provision_genera_asiento_costo As Boolean, ByVal actualiza_balanzas As Boolean, ByVal item_venta As Boolean,
                             ByVal item_produccion As Boolean, ByVal item_materia_prima As Boolean, ByVal tipo_liquidacion As mTiposGeneral.TiposLiquidacionMateriaPrimaENUM, ByVal mantener_ctacte_cuadrillero As Boolean, ByVal lote_pedido As Decimal,
                             ByVal tiempo_reposicion As Decimal, ByVal bulto As Boolean, ByVal item_departamento As Boolean, ByVal codigo_compra As String, ByVal planificar_requerimientos As Boolean, ByVal nombre_imagen As String,
                             ByVal codigo_lista_precios_por_cantidad As Boolean, ByVal dataset_items As DataSetTABLA_ITEMS_VENTA)
        ' PARAMETROS_FICHA lacks CODIGO_COMPRA and NOMBRE_IMAGEN, so they are appended as two more
        ' pairs with Nothing stored as ""; columns outside the list, such as CODIGO_GONDOLA,
        ' CODIGO_ACTIVIDAD and CODIGO_VIEJO, start as NULL.
        EJECUTAR(trs, "
        INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, DESCRIPCION_COMPLEMENTARIA, MARCA, DESCRIPCION_TIQUE, CODIGO_BARRAS, TIPO_CODIGO_BARRA, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, UNIDAD_MEDIDA_COMPRA,
            COEFICIENTE_UNIDAD_MEDIDA, CODIGO_FAMILIA, CODIGO_DEPARTAMENTO, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, TIPO_CREDITO_FISCAL_IVA, STOCK_POR_LOTE, STOCK_POR_PROVEEDOR, FORMATO_NUMERO_LOTE, TIPO_ITEM,
            PRECIO_COMPRA, TIPO_ACTUALIZACION_PRECIO_COMPRA, PORCENTAJE_COSTO, PRECIO_COSTO, FECHA_COSTO, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, TIPO_IMPRESION_TIQUE,
            REGISTRO_CUENTA_COSTO, COMPRA_GENERA_ASIENTO_COSTO, PROVISION_GENERA_ASIENTO_COSTO, ACTUALIZA_BALANZAS, ITEM_VENTA, ITEM_PRODUCCION, ITEM_MATERIA_PRIMA, TIPO_LIQUIDACION, MANTENER_CTACTE_CUADRILLERO,
            LOTE_PEDIDO, TIEMPO_REPOSICION, BULTO, ITEM_DEPARTAMENTO, CODIGO_COMPRA, PLANIFICAR_REQUERIMIENTOS, NOMBRE_IMAGEN, CODIGO_LISTA_PRECIOS_POR_CANTIDAD, ACTIVO, F_ALTA, F_MODI, USUARIO)
        VALUES (@REGISTRO_CUIT, @CODIGO, @DESCRIPCION, @DESCRIPCION_COMPLEMENTARIA, @MARCA, @DESCRIPCION_TIQUE, @CODIGO_BARRAS, @TIPO_CODIGO_BARRA, @TIPO_UNIDAD_MEDIDA, @UNIDAD_MEDIDA, @UNIDAD_MEDIDA_COMPRA,
            @COEFICIENTE_UNIDAD_MEDIDA, @CODIGO_FAMILIA, @CODIGO_DEPARTAMENTO, @TIPO_PORCENTAJE_IVA, @TIPO_PORCENTAJE_IVA_CF, @TIPO_CREDITO_FISCAL_IVA, @STOCK_POR_LOTE, @STOCK_POR_PROVEEDOR, @FORMATO_NUMERO_LOTE, @TIPO_ITEM,
            @PRECIO_COMPRA, @TIPO_ACTUALIZACION_PRECIO_COMPRA, @PORCENTAJE_COSTO, @PRECIO_COSTO, @FECHA_COSTO, @PORCENTAJE_IMPUESTO_INTERNO, @IMPUESTO_INTERNO_FIJO, @IMPUESTO_ICLYGN, @IMPUESTO_TH, @TIPO_IMPRESION_TIQUE,
            @REGISTRO_CUENTA_COSTO, @COMPRA_GENERA_ASIENTO_COSTO, @PROVISION_GENERA_ASIENTO_COSTO, @ACTUALIZA_BALANZAS, @ITEM_VENTA, @ITEM_PRODUCCION, @ITEM_MATERIA_PRIMA, @TIPO_LIQUIDACION, @MANTENER_CTACTE_CUADRILLERO,
            @LOTE_PEDIDO, @TIEMPO_REPOSICION, @BULTO, @ITEM_DEPARTAMENTO, @CODIGO_COMPRA, @PLANIFICAR_REQUERIMIENTOS, @NOMBRE_IMAGEN, @CODIGO_LISTA_PRECIOS_POR_CANTIDAD, 1, @F_MODI, @F_MODI, @USUARIO)", codigo,
            PARAMETROS_FICHA(descripcion, descripcion_complementaria, marca, descripcion_tique, codigo_barras, tipo_codigo_barra, tipo_unidad_medida, unidad_medida, unidad_medida_compra, coeficiente_unidad_medida, codigo_familia,
                             codigo_departamento, tipo_porcentaje_iva, tipo_porcentaje_iva_cf, tipo_credito_fiscal_iva, stock_por_lote, stock_por_proveedor, formato_numero_lote, tipo_item, precio_compra, tipo_actualizacion_precio_compra,
                             porcentaje_costo, precio_costo, fecha_costo, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_iclygn, impuesto_th, tipo_impresion_tique, registro_cuenta_costo, compra_genera_asiento_costo,
                             provision_genera_asiento_costo, actualiza_balanzas, item_venta, item_produccion, item_materia_prima, tipo_liquidacion, mantener_ctacte_cuadrillero, lote_pedido, tiempo_reposicion, bulto, item_departamento,
                             planificar_requerimientos, codigo_lista_precios_por_cantidad).Concat(New Object() {"@CODIGO_COMPRA", If(codigo_compra, ""), "@NOMBRE_IMAGEN", If(nombre_imagen, "")}).ToArray)
        ' With Nothing for dataset_items no bundle rows are written for the new item.
        GRABAR_BULTOS(trs, codigo, dataset_items)
    End Sub

    ''' <summary>Same card as INSERT; CODIGO_COMPRA and NOMBRE_IMAGEN are kept as stored.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal descripcion_complementaria As String, ByVal marca As String, ByVal descripcion_tique As String,
                             ByVal codigo_barras As String, ByVal tipo_codigo_barra As mTiposGeneral.TiposCodigoBarraENUM, ByVal tipo_unidad_medida As Short, ByVal unidad_medida As String, ByVal unidad_medida_compra As String,
                             ByVal coeficiente_unidad_medida As Decimal, ByVal codigo_familia As Integer, ByVal codigo_departamento As Short, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, ByVal tipo_porcentaje_iva_cf As mTiposGeneral.TiposPorcentajeIvaENUM,
                             ByVal tipo_credito_fiscal_iva As mTiposGeneral.TiposCreditoFiscalENUM, ByVal stock_por_lote As Boolean, ByVal stock_por_proveedor As Boolean, ByVal formato_numero_lote As String, ByVal tipo_item As mTiposGeneral.TiposItemsVentaENUM,
                             ByVal precio_compra As Decimal, ByVal tipo_actualizacion_precio_compra As mTiposGeneral.TiposActualizacionPrecioCompraENUM, ByVal porcentaje_costo As Decimal, ByVal precio_costo As Decimal, ByVal fecha_costo As Date,
                             ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal, ByVal tipo_impresion_tique As mTiposGeneral.TiposImpresionTiqueItemVentaENUM,
                             ByVal registro_cuenta_costo As Integer, ByVal compra_genera_asiento_costo As Boolean, ByVal provision_genera_asiento_costo As Boolean, ByVal actualiza_balanzas As Boolean, ByVal item_venta As Boolean,
                             ByVal item_produccion As Boolean, ByVal item_materia_prima As Boolean, ByVal tipo_liquidacion As mTiposGeneral.TiposLiquidacionMateriaPrimaENUM, ByVal mantener_ctacte_cuadrillero As Boolean, ByVal lote_pedido As Decimal,
                             ByVal tiempo_reposicion As Decimal, ByVal bulto As Boolean, ByVal item_departamento As Boolean, ByVal planificar_requerimientos As Boolean,
                             ByVal codigo_lista_precios_por_cantidad As Boolean, ByVal dataset_items As DataSetTABLA_ITEMS_VENTA)
        ' ACTIVO, F_ALTA, CODIGO_GONDOLA and CODIGO_VIEJO are not in the SET list and keep their
        ' values; an unknown codigo matches no row and raises no error here.
        EJECUTAR(trs, "
        UPDATE TABLA_ITEMS_VENTA SET DESCRIPCION = @DESCRIPCION, DESCRIPCION_COMPLEMENTARIA = @DESCRIPCION_COMPLEMENTARIA, MARCA = @MARCA, DESCRIPCION_TIQUE = @DESCRIPCION_TIQUE, CODIGO_BARRAS = @CODIGO_BARRAS,
            TIPO_CODIGO_BARRA = @TIPO_CODIGO_BARRA, TIPO_UNIDAD_MEDIDA = @TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA = @UNIDAD_MEDIDA, UNIDAD_MEDIDA_COMPRA = @UNIDAD_MEDIDA_COMPRA, COEFICIENTE_UNIDAD_MEDIDA = @COEFICIENTE_UNIDAD_MEDIDA,
            CODIGO_FAMILIA = @CODIGO_FAMILIA, CODIGO_DEPARTAMENTO = @CODIGO_DEPARTAMENTO, TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF = @TIPO_PORCENTAJE_IVA_CF, TIPO_CREDITO_FISCAL_IVA = @TIPO_CREDITO_FISCAL_IVA,
            STOCK_POR_LOTE = @STOCK_POR_LOTE, STOCK_POR_PROVEEDOR = @STOCK_POR_PROVEEDOR, FORMATO_NUMERO_LOTE = @FORMATO_NUMERO_LOTE, TIPO_ITEM = @TIPO_ITEM, PRECIO_COMPRA = @PRECIO_COMPRA,
            TIPO_ACTUALIZACION_PRECIO_COMPRA = @TIPO_ACTUALIZACION_PRECIO_COMPRA, PORCENTAJE_COSTO = @PORCENTAJE_COSTO, PRECIO_COSTO = @PRECIO_COSTO, FECHA_COSTO = @FECHA_COSTO,
            PORCENTAJE_IMPUESTO_INTERNO = @PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO = @IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN = @IMPUESTO_ICLYGN, IMPUESTO_TH = @IMPUESTO_TH, TIPO_IMPRESION_TIQUE = @TIPO_IMPRESION_TIQUE,
            REGISTRO_CUENTA_COSTO = @REGISTRO_CUENTA_COSTO, COMPRA_GENERA_ASIENTO_COSTO = @COMPRA_GENERA_ASIENTO_COSTO, PROVISION_GENERA_ASIENTO_COSTO = @PROVISION_GENERA_ASIENTO_COSTO, ACTUALIZA_BALANZAS = @ACTUALIZA_BALANZAS,
            ITEM_VENTA = @ITEM_VENTA, ITEM_PRODUCCION = @ITEM_PRODUCCION, ITEM_MATERIA_PRIMA = @ITEM_MATERIA_PRIMA, TIPO_LIQUIDACION = @TIPO_LIQUIDACION, MANTENER_CTACTE_CUADRILLERO = @MANTENER_CTACTE_CUADRILLERO,
            LOTE_PEDIDO = @LOTE_PEDIDO, TIEMPO_REPOSICION = @TIEMPO_REPOSICION, BULTO = @BULTO, ITEM_DEPARTAMENTO = @ITEM_DEPARTAMENTO, PLANIFICAR_REQUERIMIENTOS = @PLANIFICAR_REQUERIMIENTOS,
            CODIGO_LISTA_PRECIOS_POR_CANTIDAD = @CODIGO_LISTA_PRECIOS_POR_CANTIDAD, F_MODI = @F_MODI, USUARIO = @USUARIO
        WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo,
            PARAMETROS_FICHA(descripcion, descripcion_complementaria, marca, descripcion_tique, codigo_barras, tipo_codigo_barra, tipo_unidad_medida, unidad_medida, unidad_medida_compra, coeficiente_unidad_medida, codigo_familia,
                             codigo_departamento, tipo_porcentaje_iva, tipo_porcentaje_iva_cf, tipo_credito_fiscal_iva, stock_por_lote, stock_por_proveedor, formato_numero_lote, tipo_item, precio_compra, tipo_actualizacion_precio_compra,
                             porcentaje_costo, precio_costo, fecha_costo, porcentaje_impuesto_interno, impuesto_interno_fijo, impuesto_iclygn, impuesto_th, tipo_impresion_tique, registro_cuenta_costo, compra_genera_asiento_costo,
                             provision_genera_asiento_costo, actualiza_balanzas, item_venta, item_produccion, item_materia_prima, tipo_liquidacion, mantener_ctacte_cuadrillero, lote_pedido, tiempo_reposicion, bulto, item_departamento,
                             planificar_requerimientos, codigo_lista_precios_por_cantidad))
        ' Runs after the UPDATE; with a dataset the stored parts are replaced, with Nothing they
        ' stay as they were.
        GRABAR_BULTOS(trs, codigo, dataset_items)
    End Sub

    ''' <summary>
    ''' Name/value pairs of the item card. Unset numbers passed as MinValue (no family, department,
    ''' cost account) and an unset date are stored as NULL.
    ''' </summary>
    Private Shared Function PARAMETROS_FICHA(descripcion As String, descripcion_complementaria As String, marca As String, descripcion_tique As String, codigo_barras As String, tipo_codigo_barra As Integer,
                                             tipo_unidad_medida As Short, unidad_medida As String, unidad_medida_compra As String, coeficiente_unidad_medida As Decimal, codigo_familia As Integer, codigo_departamento As Short,
                                             tipo_porcentaje_iva As Integer, tipo_porcentaje_iva_cf As Integer, tipo_credito_fiscal_iva As Integer, stock_por_lote As Boolean, stock_por_proveedor As Boolean, formato_numero_lote As String,
                                             tipo_item As Integer, precio_compra As Decimal, tipo_actualizacion_precio_compra As Integer, porcentaje_costo As Decimal, precio_costo As Decimal, fecha_costo As Date,
                                             porcentaje_impuesto_interno As Decimal, impuesto_interno_fijo As Decimal, impuesto_iclygn As Decimal, impuesto_th As Decimal, tipo_impresion_tique As Integer, registro_cuenta_costo As Integer,
                                             compra_genera_asiento_costo As Boolean, provision_genera_asiento_costo As Boolean, actualiza_balanzas As Boolean, item_venta As Boolean, item_produccion As Boolean,
                                             item_materia_prima As Boolean, tipo_liquidacion As Integer, mantener_ctacte_cuadrillero As Boolean, lote_pedido As Decimal, tiempo_reposicion As Decimal, bulto As Boolean,
                                             item_departamento As Boolean, planificar_requerimientos As Boolean, codigo_lista_precios_por_cantidad As Boolean) As Object()
        ' The array must keep strict name, value alternation because EJECUTAR reads it two at a
        ' time. Example: codigo_familia Integer.MinValue becomes Nothing, EJECUTAR sends DBNull,
        ' the column is NULL and SELECT_CODIGO_FAMILIA later reads 0; fecha_costo keeps only its
        ' date part. Booleans go to BIT columns as they are, while stock_por_proveedor and
        ' mantener_ctacte_cuadrillero become 1 or 0 for their numeric columns; F_MODI is taken
        ' when the array is built.
        Return New Object() {
            "@DESCRIPCION", If(descripcion, ""), "@DESCRIPCION_COMPLEMENTARIA", If(descripcion_complementaria, ""), "@MARCA", If(marca, ""), "@DESCRIPCION_TIQUE", If(descripcion_tique, ""),
            "@CODIGO_BARRAS", If(codigo_barras, ""), "@TIPO_CODIGO_BARRA", tipo_codigo_barra, "@TIPO_UNIDAD_MEDIDA", tipo_unidad_medida, "@UNIDAD_MEDIDA", If(unidad_medida, ""),
            "@UNIDAD_MEDIDA_COMPRA", If(unidad_medida_compra, ""), "@COEFICIENTE_UNIDAD_MEDIDA", coeficiente_unidad_medida,
            "@CODIGO_FAMILIA", If(codigo_familia = Integer.MinValue, Nothing, CObj(codigo_familia)),
            "@CODIGO_DEPARTAMENTO", If(codigo_departamento = Short.MinValue, Nothing, CObj(codigo_departamento)),
            "@TIPO_PORCENTAJE_IVA", tipo_porcentaje_iva, "@TIPO_PORCENTAJE_IVA_CF", tipo_porcentaje_iva_cf, "@TIPO_CREDITO_FISCAL_IVA", tipo_credito_fiscal_iva,
            "@STOCK_POR_LOTE", stock_por_lote, "@STOCK_POR_PROVEEDOR", If(stock_por_proveedor, 1, 0), "@FORMATO_NUMERO_LOTE", If(formato_numero_lote, ""), "@TIPO_ITEM", tipo_item,
            "@PRECIO_COMPRA", precio_compra, "@TIPO_ACTUALIZACION_PRECIO_COMPRA", tipo_actualizacion_precio_compra, "@PORCENTAJE_COSTO", porcentaje_costo, "@PRECIO_COSTO", precio_costo,
            "@FECHA_COSTO", If(fecha_costo = Nothing, Nothing, CObj(fecha_costo.Date)),
            "@PORCENTAJE_IMPUESTO_INTERNO", porcentaje_impuesto_interno, "@IMPUESTO_INTERNO_FIJO", impuesto_interno_fijo, "@IMPUESTO_ICLYGN", impuesto_iclygn, "@IMPUESTO_TH", impuesto_th,
            "@TIPO_IMPRESION_TIQUE", tipo_impresion_tique, "@REGISTRO_CUENTA_COSTO", If(registro_cuenta_costo = Integer.MinValue, Nothing, CObj(registro_cuenta_costo)),
            "@COMPRA_GENERA_ASIENTO_COSTO", compra_genera_asiento_costo, "@PROVISION_GENERA_ASIENTO_COSTO", provision_genera_asiento_costo, "@ACTUALIZA_BALANZAS", actualiza_balanzas,
            "@ITEM_VENTA", item_venta, "@ITEM_PRODUCCION", item_produccion, "@ITEM_MATERIA_PRIMA", item_materia_prima, "@TIPO_LIQUIDACION", tipo_liquidacion,
            "@MANTENER_CTACTE_CUADRILLERO", If(mantener_ctacte_cuadrillero, 1, 0), "@LOTE_PEDIDO", lote_pedido, "@TIEMPO_REPOSICION", tiempo_reposicion, "@BULTO", bulto,
            "@ITEM_DEPARTAMENTO", item_departamento, "@PLANIFICAR_REQUERIMIENTOS", planificar_requerimientos, "@CODIGO_LISTA_PRECIOS_POR_CANTIDAD", codigo_lista_precios_por_cantidad,
            "@F_MODI", Date.Now, "@USUARIO", If(USUARIO, "")}
    End Function

    ''' <summary>The parts of a bundle item are replaced by those of the dataset (none when it is Nothing).</summary>
    Private Shared Sub GRABAR_BULTOS(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal dataset_items As DataSetTABLA_ITEMS_VENTA)
        ' Nothing keeps the stored parts untouched, whereas an empty dataset deletes them all.
        If dataset_items Is Nothing Then Return
        ' Deleting first and reinserting makes the dataset the whole new set of parts, so parts
        ' removed in the dataset disappear without being tracked one by one.
        EJECUTAR(trs, "DELETE FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo)
        For Each fila As DataSetTABLA_ITEMS_VENTA.TABLA_ITEMS_VENTA_BULTOSRow In dataset_items.TABLA_ITEMS_VENTA_BULTOS
            ' Rows marked Deleted are already covered by the DELETE, and their fields cannot be
            ' read anyway.
            If fila.RowState = DataRowState.Deleted Then Continue For
            oTABLA_ITEMS_VENTA_BULTOS.INSERT(trs, codigo, fila.CODIGO_ELEMENTO, fila.CANTIDAD, fila.PORCENTAJE_PRECIO)
        Next
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String)
        ' The bundle rows go before the item; rows in which this item is a part of another bundle
        ' (CODIGO_ELEMENTO) are not removed.
        EJECUTAR(trs, "DELETE FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo)
        EJECUTAR(trs, "DELETE FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo)
    End Sub

    ''' <summary>Renames an item (its bundle rows go along); the other tables follow through their own UPDATE_CODIGO_ITEM.</summary>
    Public Shared Sub UPDATE_CODIGO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' @CODIGO is bound to codigo_viejo, so CODIGO_VIEJO keeps the code just replaced. Example:
        ' A renamed to B stores CODIGO_VIEJO A; B renamed to C then stores B, so only the last
        ' previous code stays. A codigo_nuevo already used fails on the primary key.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA SET CODIGO = @CODIGO_NUEVO, CODIGO_VIEJO = @CODIGO, F_MODI = @F_MODI WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo_viejo,
                 "@CODIGO_NUEVO", codigo_nuevo, "@F_MODI", Date.Now)
        ' The bundle's own rows follow the item to its new code.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_BULTOS SET CODIGO = @CODIGO_NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo_viejo, "@CODIGO_NUEVO", codigo_nuevo)
        ' Rows where the item is a part of another bundle are renamed too, so no bundle keeps
        ' pointing at the old code.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_BULTOS SET CODIGO_ELEMENTO = @CODIGO_NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_ELEMENTO = @CODIGO", codigo_viejo, "@CODIGO_NUEVO", codigo_nuevo)
    End Sub

    Public Shared Sub UPDATE_F_MODI(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal f_modi As DateTime)
        ' The time comes from the caller instead of Date.Now, unlike the other setters.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA SET F_MODI = @F_MODI WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo, "@F_MODI", f_modi)
    End Sub

    Public Shared Sub UPDATE_ACTIVO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal activo As Boolean)
        ' ACTIVO and F_MODI change together; the rest of the card stays as stored.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA SET ACTIVO = @ACTIVO, F_MODI = @F_MODI WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo, "@ACTIVO", activo, "@F_MODI", Date.Now)
    End Sub

    Public Shared Sub UPDATE_CODIGO_BARRAS(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_barras As String)
        ' Nothing is stored as "", the same value an empty search in
        ' SELECT_CODIGO_POR_CODIGO_BARRAS would then match.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA SET CODIGO_BARRAS = @CODIGO_BARRAS, F_MODI = @F_MODI WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo, "@CODIGO_BARRAS", If(codigo_barras, ""), "@F_MODI", Date.Now)
    End Sub

    Public Shared Sub UPDATE_CODIGO_GONDOLA(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_gondola As Short)
        ' The only writer of CODIGO_GONDOLA in the class; INSERT and UPDATE never set it.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA SET CODIGO_GONDOLA = @CODIGO_GONDOLA, F_MODI = @F_MODI WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo, "@CODIGO_GONDOLA", codigo_gondola, "@F_MODI", Date.Now)
    End Sub

    ''' <summary>New purchase price: PRECIO_COSTO is the purchase price plus PORCENTAJE_COSTO percent.</summary>
    Public Shared Sub UPDATE_PRECIO_COSTO(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal precio_compra As Decimal, ByVal porcentaje_costo As Decimal, ByVal fecha_costo As Date)
        ' Same formula as ACTUALIZA_PRECIO_COMPRA_DESATENDIDO, computed here and rounded to four
        ' decimals, the scale of MONEY. Example: 10 with 21 percent gives 12.1; 3.3333 with 15
        ' gives 3.833295, stored as 3.8333. A fecha_costo of Nothing, Date.MinValue, stores NULL.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA SET PRECIO_COMPRA = @PRECIO_COMPRA, PORCENTAJE_COSTO = @PORCENTAJE_COSTO, PRECIO_COSTO = @PRECIO_COSTO, FECHA_COSTO = @FECHA_COSTO, F_MODI = @F_MODI WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", codigo,
                 "@PRECIO_COMPRA", precio_compra, "@PORCENTAJE_COSTO", porcentaje_costo, "@PRECIO_COSTO", Math.Round(precio_compra * (1 + porcentaje_costo / 100), 4),
                 "@FECHA_COSTO", If(fecha_costo = Nothing, Nothing, CObj(fecha_costo.Date)), "@F_MODI", Date.Now)
    End Sub
End Class
