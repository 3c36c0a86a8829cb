''' <summary>
''' Lines of a sales voucher (VENTAS_FACTURAS_ITEMS, key REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO +
''' RENGLON): item, quantity, prices, discounts and the amounts by tax.
''' </summary>
Public Class oVENTAS_FACTURAS_ITEMS

    Public Const TABLE_NAME As String = "VENTAS_FACTURAS_ITEMS"

    ''' <summary>Line columns, shared with the queue and draft copies of the table.</summary>
    Friend Const COLUMNAS As String = "
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         RENGLON SMALLINT NOT NULL,
         CODIGO NVARCHAR(12),
         DESCRIPCION NVARCHAR(255),
         DETALLE NVARCHAR(MAX),
         CANTIDAD DECIMAL(18, 4),
         PRECIO FLOAT,
         PRECIO_NETO MONEY,
         PRECIO_TABLA_ITEMS MONEY,
         PRECIO_COMPRA MONEY,
         FECHA_PRECIO_COMPRA DATETIME,
         PORCENTAJE_BONIFICACION REAL,
         IMPORTE_BONIFICACION MONEY,
         IMPORTE_BONIFICACION_NETO MONEY,
         IMPORTE_DESCUENTO MONEY,
         TIPO_PORCENTAJE_IVA TINYINT,
         PORCENTAJE_IVA REAL,
         PORCENTAJE_IMPUESTO_INTERNO REAL,
         IMPUESTO_INTERNO MONEY,
         IMPUESTO_INTERNO_FIJO REAL,
         TIPO_IMPUESTO_INTERNO SMALLINT,
         IMPUESTO_ICLYGN MONEY,
         IMPUESTO_TH MONEY,
         IMPORTE_GRAVADO MONEY,
         IMPORTE_EXENTO MONEY,
         IMPORTE_NO_GRAVADO MONEY,
         IMPORTE_IVA MONEY,
         IMPORTE_IMPUESTOS_INTERNOS MONEY,
         IMPORTE_IMPUESTO_INTERNO1 REAL,
         IMPORTE_IMPUESTO_INTERNO2 REAL,
         IMPORTE_IMPUESTO_ICLYGN MONEY,
         IMPORTE_IMPUESTO_TH MONEY,
         IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO MONEY,
         IMPORTE_TOTAL MONEY,
         TIPO_UNIDAD_MEDIDA SMALLINT,
         UNIDAD_MEDIDA NVARCHAR(30),
         CODIGO_ACTIVIDAD NVARCHAR(10),
         CODIGO_LISTA_PRECIOS INT,
         TIPO_ITEM_STOCK NVARCHAR(50),
         NUMERO_LOTE NVARCHAR(12),
         BULTO BIT,
         CANTIDAD_REMITIDO FLOAT,
         CANTIDAD_ANULADO FLOAT,
         OBSERVACIONES NVARCHAR(255),"

    ''' <summary>
    ''' The key keeps RENGLON unique within one voucher of one company and point of sale. The
    ''' columns come from COLUMNAS, so a column added there also shows up in the query that SQL
    ''' builds.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_FACTURAS_ITEMS (" & COLUMNAS & " CONSTRAINT PK_VENTAS_FACTURAS_ITEMS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON))")
    End Sub

    ''' <summary>
    ''' SQL multiplies these columns by the sign and rate factor. A name here only counts if it is
    ''' spelled exactly like the first word of a line in COLUMNAS. Columns not listed, such as
    ''' CANTIDAD, PRECIO_COMPRA and the percentages, come back as stored.
    ''' </summary>
    Private Shared ReadOnly MONTOS As String() = {"PRECIO", "PRECIO_NETO", "PRECIO_TABLA_ITEMS", "IMPORTE_BONIFICACION", "IMPORTE_BONIFICACION_NETO", "IMPORTE_DESCUENTO", "IMPORTE_GRAVADO", "IMPORTE_EXENTO",
                                                  "IMPORTE_NO_GRAVADO", "IMPORTE_IVA", "IMPORTE_IMPUESTOS_INTERNOS", "IMPORTE_IMPUESTO_ICLYGN", "IMPORTE_IMPUESTO_TH", "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", "IMPORTE_TOTAL"}

    ''' <summary>
    ''' Lines of the vouchers with the same columns, where the amounts are signed by the voucher
    ''' type (credit notes negative) when aplicar_signo, and turned into local currency with the
    ''' voucher's COTIZACION_MONEDA when aplicar_cotizacion and the conversion names the local
    ''' currency (see oVENTAS_FACTURAS.SQL). Callers add WHERE on VENTAS_FACTURAS_ITEMS columns or use
    ''' it as a subquery.
    ''' </summary>
    Public Shared Function SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.SIN_CONVERSION,
                               Optional ByVal aplicar_signo As Boolean = True, Optional ByVal aplicar_cotizacion As Boolean = True) As String
        ' GetName gives Nothing when tipo_conversion is not a defined member, and the next line
        ' turns that into no conversion.
        Dim nombre As String = [Enum].GetName(GetType(mTiposGeneral.TiposConversionMonetariaENUM), tipo_conversion)
        ' The rate is applied only when aplicar_cotizacion is set and the member's upper-cased
        ' name is one of these. Any other member, including the default SIN_CONVERSION, leaves the
        ' amounts unconverted.
        Dim a_local As Boolean = aplicar_cotizacion AndAlso nombre IsNot Nothing AndAlso {"A_PESOS", "MONEDA_LOCAL", "MONEDALOCAL", "DESDELABASEAPESO", "DOLARES_ESTADOUNIDENSES_A_PESOS", "CONVERSIONLOCAL", "MONEDAPRINCIPAL", "PESOS"}.Contains(nombre.ToUpperInvariant)
        ' With both flags set, the factor is ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) *
        ' ISNULL(VENTAS_FACTURAS.COTIZACION_MONEDA, 1), so a line amount of 100 on a type with
        ' SIGNO -1 and rate 2 comes out as -200. With aplicar_signo off and no conversion, the
        ' factor is the literal 1. A missing sign or rate counts as 1.
        Dim factor As String = If(aplicar_signo, "ISNULL(TIPOS_COMPROBANTE.SIGNO, 1)", "1") & If(a_local, " * ISNULL(VENTAS_FACTURAS.COTIZACION_MONEDA, 1)", "")
        Dim lista As New List(Of String)
        ' Column names are read from COLUMNAS itself. The text is split on line feeds and trimmed,
        ' which also drops a carriage return. Blank lines, such as the one after the opening
        ' quote, are skipped, and the first word of each line is kept. The select list therefore
        ' always follows the table definition in its order.
        For Each c As String In COLUMNAS.Split(ControlChars.Lf).Select(Function(x) x.Trim).Where(Function(x) x <> "").Select(Function(x) x.Split(" "c)(0))
            If MONTOS.Contains(c) Then
                ' The alias keeps the table's column name, so the result has the same column names
                ' as the table.
                lista.Add(factor & " * VENTAS_FACTURAS_ITEMS." & c & " AS " & c)
            Else
                lista.Add("VENTAS_FACTURAS_ITEMS." & c)
            End If
        Next
        ' The INNER JOIN drops lines whose voucher header is missing. The LEFT JOIN keeps vouchers
        ' whose TIPO_COMPROBANTE has no row in TIPOS_COMPROBANTE; their NULL SIGNO becomes 1
        ' through the ISNULL in the factor.
        Return "SELECT " & String.Join(", ", lista) & " FROM VENTAS_FACTURAS_ITEMS " &
               "INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO " &
               "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE"
    End Function

    ''' <summary>
    ''' Same query and same defaults as SQL, under another name.
    ''' </summary>
    Public Shared Function get_SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.SIN_CONVERSION,
                                   Optional ByVal aplicar_signo As Boolean = True, Optional ByVal aplicar_cotizacion As Boolean = True) As String
        Return SQL(tipo_conversion, aplicar_signo, aplicar_cotizacion)
    End Function

    ''' <summary>Lines of every sheet of a voucher, with DESCRIPCION_ACTIVIDAD; callers filter on VENTAS_FACTURAS.REGISTRO_PRIMER_EJEMPLAR.</summary>
    Public Shared ReadOnly Property SQL_MULTIHOJAS As String
        Get
            ' The query starts from VENTAS_FACTURAS so callers can filter on header columns. The
            ' activity is looked up within the same company, and the description is NULL when
            ' CODIGO_ACTIVIDAD matches no activity.
            Return "SELECT VENTAS_FACTURAS_ITEMS.*, VENTAS_FACTURAS.HOJA, (SELECT TABLA_ACTIVIDADES.DESCRIPCION FROM TABLA_ACTIVIDADES WHERE TABLA_ACTIVIDADES.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ACTIVIDADES.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD) AS DESCRIPCION_ACTIVIDAD FROM VENTAS_FACTURAS INNER JOIN VENTAS_FACTURAS_ITEMS ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " &
                   "VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_FACTURAS.REGISTRO"
        End Get
    End Property

    ''' <summary>
    ''' Reads one column of one line. The column name is concatenated into the SQL text, so callers
    ''' pass a fixed column name, as the two readers below do.
    ''' </summary>
    Private Shared Function VALOR_RENGLON(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Dim o As Object = ESCALAR_VENTAS("SELECT " & columna & " FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        ' A missing line gives an empty string. A NULL column also ends up as empty text, since
        ' DBNull.ToString returns an empty string.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_CODIGO_ACTIVIDAD(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Return VALOR_RENGLON("CODIGO_ACTIVIDAD", numero_local, registro, renglon)
    End Function

    Public Shared Function SELECT_TIPO_ITEM_STOCK(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Return VALOR_RENGLON("TIPO_ITEM_STOCK", numero_local, registro, renglon)
    End Function

    Public Shared Sub UPDATE_CODIGO_ACTIVIDAD(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal codigo_actividad As String)
        ' A Nothing activity code is stored as an empty string, not NULL.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS_ITEMS SET CODIGO_ACTIVIDAD = @ACTIVIDAD WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                        "@ACTIVIDAD", If(codigo_actividad, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
    End Sub

    ''' <summary>The cost of one sold line, and when given the date of that cost.</summary>
    Public Shared Sub UPDATE_PRECIO_COMPRA(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal precio_compra As Decimal,
                                           Optional ByVal fecha_precio_compra As Date = Nothing)
        ' When fecha_precio_compra is omitted it equals Date's default value, so only
        ' PRECIO_COMPRA is set and the stored date is kept. @FECHA is still passed, but the SQL
        ' only references it when a date was given.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS_ITEMS SET PRECIO_COMPRA = @PRECIO" & If(fecha_precio_compra = Nothing, "", ", FECHA_PRECIO_COMPRA = @FECHA") &
                        " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                        "@PRECIO", precio_compra, "@FECHA", If(fecha_precio_compra = Nothing, Date.Today, fecha_precio_compra), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
    End Sub

    ''' <summary>Follows an item's change of code in every sold line.</summary>
    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' Renames the code in every line of the current company, whatever the voucher or its
        ' state. When no line has codigo_viejo, nothing changes.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS_ITEMS SET CODIGO = @NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @VIEJO", "@NUEVO", codigo_nuevo, "@VIEJO", codigo_viejo)
    End Sub
End Class
