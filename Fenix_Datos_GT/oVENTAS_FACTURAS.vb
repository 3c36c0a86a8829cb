''' <summary>
''' Sales invoices, debit and credit notes and tiques (VENTAS_FACTURAS, key REGISTRO_CUIT + NUMERO_LOCAL +
''' REGISTRO; NUMERO_LOCAL is the local database that wrote the row, REGISTRO its running number
''' there). A voucher printed on several sheets has one row per sheet (HOJA 1, 2 ...), all pointing
''' at the first through REGISTRO_PRIMER_EJEMPLAR; totals and listings use sheet 1. Its lines,
''' taxes and the documents it covers live in the VENTAS_FACTURAS_x tables under the same key.
''' </summary>
Public Class oVENTAS_FACTURAS

    ''' <summary>
    ''' The table name used by the V and A helpers, INSERTAR, COPIAR_DESDE and DELETE. The queue and
    ''' draft tables are reached by prefixing it (COLA_ &amp; TABLE_NAME, BORRADOR_ &amp;
    ''' TABLE_NAME), so their names end in this one.
    ''' </summary>
    Public Const TABLE_NAME As String = "VENTAS_FACTURAS"

    ''' <summary>Column names, for migrations that build their DDL from them.</summary>
    Public Enum Campos
        ''' <summary>
        ''' Each member's name is the column name as COLUMNAS writes it; Campos.NUMERO_CBU.ToString
        ''' gives "NUMERO_CBU". Renaming a member therefore changes the column a migration names.
        ''' The enum lists only these nine columns, not the whole table.
        ''' </summary>
        NUMERO_CBU
        TIPO_ESTADO_FACTURA_CREDITO
        TIPO_COBRANZA_FACTURA_CREDITO
        CODIGO_ESTADO
        TIPO_EVENTO_ELECTRONICO
        FLAG_ARCHIVAR
        INCOBRABLE
        MAIL
        FECHA_MAIL
    End Enum

    ''' <summary>Column definitions of the voucher, shared with the queue (COLA_VENTAS_FACTURAS) and the drafts (BORRADOR_VENTAS_FACTURAS), which hold the same voucher before it is issued.</summary>
    Friend Const COLUMNAS As String = "
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         TIPO_REGIMEN_FACTURACION TINYINT,
         TIPO_FORMA_EMISION TINYINT,
         FECHA DATETIME,
         TIPO_COMPROBANTE SMALLINT,
         LETRA NVARCHAR(1),
         NUMERO1 INT,
         NUMERO2 INT,
         NUMERO2_HASTA INT,
         NUMERO_CLIENTE INT,
         CONDICION_IVA INT,
         TIPO_DOCUMENTO SMALLINT,
         NUMERO_DOCUMENTO NVARCHAR(20),
         NOMBRE NVARCHAR(100),
         CALLE NVARCHAR(50),
         NUMERO_CASA NVARCHAR(10),
         PISO NVARCHAR(10),
         DPTO NVARCHAR(10),
         LOCALIDAD NVARCHAR(50),
         CP NVARCHAR(10),
         CODIGO_PROVINCIA SMALLINT,
         PAIS NVARCHAR(50),
         CONDICION_VENTA INT,
         TIPO_CONCEPTO_FE INT,
         FECHA_DESDE DATETIME,
         FECHA_HASTA DATETIME,
         FECHA_VENCE DATETIME,
         PORCENTAJE_DESCUENTO REAL,
         IMPORTE_DESCUENTO MONEY,
         IMPORTE_GRAVADO MONEY,
         IMPORTE_EXENTO MONEY,
         IMPORTE_NO_GRAVADO MONEY,
         IMPORTE_IVA MONEY,
         IMPORTE_IMPUESTOS_INTERNOS MONEY,
         IMPORTE_IMPUESTO_ICLYGN MONEY,
         IMPORTE_IMPUESTO_TH MONEY,
         IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO MONEY,
         IMPORTE_PERCEPCION_IVA MONEY,
         IMPORTE_PERCEPCION_IIBB MONEY,
         IMPORTE_PERCEPCION_MUNICIPAL MONEY,
         IMPORTE_TASA_FORESTAL MONEY,
         IMPORTE_OTROS_TRIBUTOS MONEY,
         IMPORTE_TOTAL MONEY,
         IMPORTE_CONTADO MONEY,
         REDONDEO_CONTABLE MONEY,
         REDONDEO_FISCAL MONEY,
         DESCRIPCION NVARCHAR(200),
         NUMERO_VENDEDOR INT,
         TIPO_CONTROL_ENTREGA TINYINT,
         NUMERO_ALMACEN INT,
         NUMERO_CAEI NVARCHAR(20),
         FECHA_VENCE_CAEI DATETIME,
         IMPORTE_PAGADO MONEY,
         IMPORTE_OTROS_CREDITOS MONEY,
         NUMERO_CAJA SMALLINT,
         NUMERO_CIERRE_CAJA INT,
         NUMERO_LOCAL_FACTURA TINYINT,
         REGISTRO_FACTURA INT,
         REGISTRO_PRESUPUESTO INT,
         CODIGO_ESTADO SMALLINT,
         TIPO_EVENTO_ELECTRONICO TINYINT,
         REGISTRO_PRIMER_EJEMPLAR INT,
         HOJA SMALLINT,
         NUMERO_UNIDAD_NEGOCIO TINYINT,
         NUMERO_ESTABLECIMIENTO SMALLINT,
         TIPO_MONEDA TINYINT,
         COTIZACION_MONEDA MONEY,
         TIPO_COBRANZA_FACTURA_CREDITO TINYINT,
         TIPO_ESTADO_FACTURA_CREDITO TINYINT,
         INCOBRABLE BIT,
         ANULADO BIT,
         FECHA_ANULADO DATETIME,
         TIPO_INTERNO TINYINT,
         FLAG_ARCHIVAR BIT,
         VENDEDOR_NUMERO_PROVEEDOR INT,
         VENDEDOR_IMPORTE_TOTAL MONEY,
         VENDEDOR_IMPORTE_FACTURADO MONEY,
         MAIL NVARCHAR(255),
         FECHA_MAIL DATETIME,
         NUMERO_CBU NVARCHAR(22),
         REGISTRO_CIERRES_CAJA INT,
         NUMERO_TRANSMISION INT,
         TERMINAL NVARCHAR(50),
         VER NVARCHAR(20),
         BORRADO BIT DEFAULT 0,
         F_BORR DATETIME,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),"

    ''' <summary>
    ''' Creates the table and its date index in the caller's transaction. COLUMNAS ends with a
    ''' comma, which is why the PRIMARY KEY constraint can follow it directly.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The key lets each local database number its own rows: local 1 and local 2 may both hold
        ' REGISTRO 57, and these are different vouchers.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_FACTURAS (" & COLUMNAS & " CONSTRAINT PK_VENTAS_FACTURAS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
        ' The index leads with the company and then FECHA, the pair that the month filters of
        ' INSERT_ASIENTOS_COSTOS and DELETE_ASIENTOS_COSTOS combine.
        EJECUTAR_VENTAS(trs, "CREATE INDEX IX_VENTAS_FACTURAS_FECHA ON VENTAS_FACTURAS (REGISTRO_CUIT, FECHA)")
    End Sub

    ''' <summary>
    ''' Vouchers with, besides their own columns, SIGNO (1, or -1 for credit notes),
    ''' DESCRIPCION_TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE, DESCRIPCION_TIPO_DOCUMENTO,
    ''' DESCRIPCION_CONDICION_VENTA, DESCRIPCION_CONDICION_IVA, DESCRIPCION_CORTA_CONDICION_IVA, SIGNO_MONEDA, NOMBRE_CLIENTE, and the amounts signed as MONTO_x
    ''' (MONTO_SALDO = total less paid less other credits), and CLAVE_UNICA (local number in three
    ''' digits followed by the register, as delivery notes give it), and for the invoice list: the
    ''' descriptions of its codes (concept, province, form of issue, regime, seller, till, delivery,
    ''' warehouse, credit-invoice collection, business unit, establishment, state, agent supplier),
    ''' HOJAS (sheets), IMPORTE_CUENTA_CORRIENTE (total less cash), IMPORTE_SALDO, IMPORTE_GRAVADO_x
    ''' (taxed base of its lines by VAT rate) and the numbers of the voucher, delivery notes, quote,
    ''' orders and receipt linked to it (the first one where several are), and NUMERO2_CIERRE_Z (the Z closing
    ''' whose range of registers holds it) and CARACTER_ANULADO (√ on a void voucher, as the Excel listing marks it). A conversion that names the local
    ''' currency (A_PESOS, MONEDA_LOCAL, desdeLaBaseAPeso ...) gives MONTO_x times COTIZACION_MONEDA;
    ''' the others keep the voucher's own currency. Callers add WHERE on VENTAS_FACTURAS columns or
    ''' use it as a subquery.
    ''' </summary>
    Public Shared Function SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.SIN_CONVERSION) As String
        ' Enum.GetName returns Nothing for a value that is not a defined member, such as a bare
        ' number cast to the enum. The next line treats that case as no conversion.
        Dim nombre As String = [Enum].GetName(GetType(mTiposGeneral.TiposConversionMonetariaENUM), tipo_conversion)
        ' The member name, upper-cased with the invariant culture, is matched against this fixed
        ' list, and only a match multiplies amounts by the rate. SIN_CONVERSION, the default, is
        ' not in the list, so amounts stay in the voucher's currency. A new local-currency member
        ' of the enum must be added here before it converts anything.
        Dim a_local As Boolean = nombre IsNot Nothing AndAlso {"A_PESOS", "MONEDA_LOCAL", "MONEDALOCAL", "DESDELABASEAPESO", "DOLARES_ESTADOUNIDENSES_A_PESOS", "CONVERSIONLOCAL", "MONEDAPRINCIPAL", "PESOS"}.Contains(nombre.ToUpperInvariant)
        ' factor is SQL text placed before every MONTO_ column and before MONTO_SALDO. It relies
        ' on the LEFT JOIN of TIPOS_COMPROBANTE in the final FROM: a type with no row there gets
        ' sign 1, and a NULL rate counts as 1. Example: a credit note with SIGNO -1, IMPORTE_TOTAL
        ' 1000 and COTIZACION_MONEDA 350 gives MONTO_TOTAL -1000, or -350000 when a_local is true.
        Dim factor As String = "ISNULL(TIPOS_COMPROBANTE.SIGNO, 1)" & If(a_local, " * ISNULL(VENTAS_FACTURAS.COTIZACION_MONEDA, 1)", "")
        ' Builds 18 signed columns, each written as factor * ISNULL(IMPORTE_x, 0) AS MONTO_x, so a
        ' NULL amount becomes 0 before it is signed. The REDONDEO_ columns get no MONTO_
        ' counterpart. A new amount column is signed only once its suffix is added to this list.
        Dim montos As String = String.Join(", ", {"TOTAL", "GRAVADO", "EXENTO", "NO_GRAVADO", "IVA", "IMPUESTOS_INTERNOS", "IMPUESTO_ICLYGN", "IMPUESTO_TH", "PERCEPCION_IVA_NO_CATEGORIZADO", "PERCEPCION_IVA",
                                                    "PERCEPCION_IIBB", "PERCEPCION_MUNICIPAL", "TASA_FORESTAL", "OTROS_TRIBUTOS", "DESCUENTO", "CONTADO", "PAGADO", "OTROS_CREDITOS"}.
                                                    Select(Function(m) factor & " * ISNULL(VENTAS_FACTURAS.IMPORTE_" & m & ", 0) AS MONTO_" & m))
        ' numero formats the NUMERO1 and NUMERO2 of the given alias as a 5-digit and an 8-digit
        ' zero-padded pair: NUMERO1 3 and NUMERO2 1234 give 00003-00001234. RIGHT keeps only the
        ' last digits, so a NUMERO1 of 123456 shows as 23456. Because both parts have a fixed
        ' width, MIN over these strings picks the lowest point of sale and then the lowest number.
        Dim numero As Func(Of String, String) = Function(t) "RIGHT('00000' + LTRIM(STR(" & t & ".NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(" & t & ".NUMERO2)), 8)"
        ' A fragment placed after an alias to tie a correlated subquery to the outer voucher's
        ' company: "TABLA_CAJAS" & de_la_factura yields TABLA_CAJAS.REGISTRO_CUIT =
        ' VENTAS_FACTURAS.REGISTRO_CUIT AND. Because it ends in AND, another condition must always
        ' follow it.
        Dim de_la_factura As String = ".REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND "
        ' Zip pairs each column suffix with a TIPO_AFIP code by position and stops at the shorter
        ' array, so both arrays must keep the same length and order. The first pair gives
        ' IMPORTE_GRAVADO_210: the sum of IMPORTE_GRAVADO over this voucher's lines whose
        ' TIPOS_PORCENTAJE_IVA row has TIPO_AFIP 5. A voucher with no such line gets 0 from the
        ' ISNULL. A line with a code outside these six falls in no column.
        Dim gravados As String = String.Join(", ", {"210", "105", "270", "050", "025", "000"}.Zip({5, 4, 6, 8, 9, 3}, Function(a, c) "ISNULL((SELECT SUM(ITEMS_IVA.IMPORTE_GRAVADO) FROM VENTAS_FACTURAS_ITEMS AS ITEMS_IVA " &
                                                    "INNER JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = ITEMS_IVA.TIPO_PORCENTAJE_IVA WHERE ITEMS_IVA" & de_la_factura & "ITEMS_IVA.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL " &
                                                    "AND ITEMS_IVA.REGISTRO = VENTAS_FACTURAS.REGISTRO AND TIPOS_PORCENTAJE_IVA.TIPO_AFIP = " & c & "), 0) AS IMPORTE_GRAVADO_" & a))
        ' Correlated subqueries, one column each, run for every voucher row. A lookup without MIN
        ' must match at most one row, or SQL Server raises an error when the row is read. HOJAS
        ' counts the rows whose REGISTRO_PRIMER_EJEMPLAR is this REGISTRO: sheets 57, 58 and 59
        ' all pointing at 57 give 3 on row 57 and 1 on rows 58 and 59. NUMERO_RECIBO and
        ' FECHA_RECIBO skip voided receipts and are separate MINs, so they can come from different
        ' receipts. A Z closing with ANTERIOR_ULTIMO_REGISTRO 100 and ULTIMO_REGISTRO 150 holds
        ' registers 101 to 150; closings of type 1001 are skipped.
        Dim descripciones As String =
            "(SELECT CASE WHEN COUNT(*) > 1 THEN COUNT(*) ELSE 1 END FROM VENTAS_FACTURAS AS HOJAS_FACTURA WHERE HOJAS_FACTURA" & de_la_factura & "HOJAS_FACTURA.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND HOJAS_FACTURA.REGISTRO_PRIMER_EJEMPLAR = VENTAS_FACTURAS.REGISTRO) AS HOJAS, " &
            "(SELECT TIPOS_CONCEPTO_FE.DESCRIPCION FROM TIPOS_CONCEPTO_FE WHERE TIPOS_CONCEPTO_FE.TIPO = VENTAS_FACTURAS.TIPO_CONCEPTO_FE) AS DESCRIPCION_TIPO_CONCEPTO_FE, " &
            "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = VENTAS_FACTURAS.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA, " &
            "ISNULL(VENTAS_FACTURAS.IMPORTE_TOTAL, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_CONTADO, 0) AS IMPORTE_CUENTA_CORRIENTE, " &
            "ISNULL(VENTAS_FACTURAS.IMPORTE_TOTAL, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_PAGADO, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0) AS IMPORTE_SALDO, " & gravados & ", " &
            "(SELECT TIPOS_FORMA_EMISION_FACTURA.DESCRIPCION FROM TIPOS_FORMA_EMISION_FACTURA WHERE TIPOS_FORMA_EMISION_FACTURA.TIPO = VENTAS_FACTURAS.TIPO_FORMA_EMISION) AS DESCRIPCION_TIPO_FORMA_EMISION, " &
            "(SELECT TIPOS_REGIMEN_FACTURACION.DESCRIPCION FROM TIPOS_REGIMEN_FACTURACION WHERE TIPOS_REGIMEN_FACTURACION.TIPO = VENTAS_FACTURAS.TIPO_REGIMEN_FACTURACION) AS DESCRIPCION_REGIMEN_FACTURACION, " &
            "(SELECT TABLA_VENDEDORES.NOMBRE FROM TABLA_VENDEDORES WHERE TABLA_VENDEDORES" & de_la_factura & "TABLA_VENDEDORES.NUMERO = VENTAS_FACTURAS.NUMERO_VENDEDOR) AS NOMBRE_VENDEDOR, " &
            "(SELECT " & numero("FACTURA_ASOCIADA") & " FROM VENTAS_FACTURAS AS FACTURA_ASOCIADA WHERE FACTURA_ASOCIADA" & de_la_factura & "FACTURA_ASOCIADA.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL_FACTURA AND FACTURA_ASOCIADA.REGISTRO = VENTAS_FACTURAS.REGISTRO_FACTURA) AS NUMERO_FACTURA_REGISTRO_FACTURA, " &
            "(SELECT MIN(" & numero("VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS") & ") FROM VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS WHERE VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS" & de_la_factura & "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.REGISTRO = VENTAS_FACTURAS.REGISTRO) AS COMPROBANTES_ASOCIADOS, " &
            "(SELECT MIN(" & numero("VENTAS_REMITOS") & ") FROM VENTAS_FACTURAS_REMITOS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND VENTAS_REMITOS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO " &
            "WHERE VENTAS_FACTURAS_REMITOS" & de_la_factura & "VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_REMITOS.REGISTRO = VENTAS_FACTURAS.REGISTRO) AS NUMEROS_REMITOS, " &
            "(SELECT MIN(" & numero("VENTAS_PRESUPUESTOS") & ") FROM VENTAS_PRESUPUESTOS WHERE VENTAS_PRESUPUESTOS" & de_la_factura & "VENTAS_PRESUPUESTOS.REGISTRO = VENTAS_FACTURAS.REGISTRO_PRESUPUESTO) AS NUMERO_PRESUPUESTO, " &
            "(SELECT MIN(" & numero("VENTAS_PEDIDOS") & ") FROM VENTAS_FACTURAS_PEDIDOS INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_FACTURAS_PEDIDOS.REGISTRO_CUIT AND VENTAS_PEDIDOS.NUMERO_LOCAL = VENTAS_FACTURAS_PEDIDOS.NUMERO_LOCAL_PEDIDO AND VENTAS_PEDIDOS.REGISTRO = VENTAS_FACTURAS_PEDIDOS.REGISTRO_PEDIDO " &
            "WHERE VENTAS_FACTURAS_PEDIDOS" & de_la_factura & "VENTAS_FACTURAS_PEDIDOS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_PEDIDOS.REGISTRO = VENTAS_FACTURAS.REGISTRO) AS NUMEROS_PEDIDOS, " &
            "(SELECT MIN(" & numero("RECIBOS") & ") FROM RECIBOS_FACTURAS INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO " &
            "WHERE RECIBOS_FACTURAS" & de_la_factura & "RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = VENTAS_FACTURAS.NUMERO_LOCAL AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO AND ISNULL(RECIBOS.ANULADO, 0) = 0) AS NUMERO_RECIBO, " &
            "(SELECT MIN(RECIBOS.FECHA) FROM RECIBOS_FACTURAS INNER JOIN RECIBOS ON RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO " &
            "WHERE RECIBOS_FACTURAS" & de_la_factura & "RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = VENTAS_FACTURAS.NUMERO_LOCAL AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO AND ISNULL(RECIBOS.ANULADO, 0) = 0) AS FECHA_RECIBO, " &
            "(SELECT TOP 1 PUNTOS_VENTAS_CIERRES_Z.NUMERO2 FROM PUNTOS_VENTAS_CIERRES_Z WHERE PUNTOS_VENTAS_CIERRES_Z" & de_la_factura & "PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND PUNTOS_VENTAS_CIERRES_Z.NUMERO1 = VENTAS_FACTURAS.NUMERO1 AND " &
            "PUNTOS_VENTAS_CIERRES_Z.ANTERIOR_ULTIMO_REGISTRO < VENTAS_FACTURAS.REGISTRO AND PUNTOS_VENTAS_CIERRES_Z.ULTIMO_REGISTRO >= VENTAS_FACTURAS.REGISTRO AND PUNTOS_VENTAS_CIERRES_Z.TIPO_COMPROBANTE <> 1001) AS NUMERO2_CIERRE_Z, " &
            "(SELECT TABLA_CAJAS.DESCRIPCION FROM TABLA_CAJAS WHERE TABLA_CAJAS" & de_la_factura & "TABLA_CAJAS.NUMERO = VENTAS_FACTURAS.NUMERO_CAJA) AS DESCRIPCION_CAJA, " &
            "(SELECT TIPOS_CONTROL_ENTREGA_FACTURA.DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA WHERE TIPOS_CONTROL_ENTREGA_FACTURA.TIPO = VENTAS_FACTURAS.TIPO_CONTROL_ENTREGA) AS DESCRIPCION_TIPO_CONTROL_ENTREGA, " &
            "(SELECT TABLA_ALMACENES.DESCRIPCION FROM TABLA_ALMACENES WHERE TABLA_ALMACENES" & de_la_factura & "TABLA_ALMACENES.NUMERO = VENTAS_FACTURAS.NUMERO_ALMACEN) AS DESCRIPCION_ALMACEN, " &
            "VENTAS_FACTURAS.FECHA_MAIL AS FE_FECHA_MAIL, " &
            "(SELECT TIPOS_COBRANZA_FACTURA_CREDITO.DESCRIPCION FROM TIPOS_COBRANZA_FACTURA_CREDITO WHERE TIPOS_COBRANZA_FACTURA_CREDITO.TIPO = VENTAS_FACTURAS.TIPO_COBRANZA_FACTURA_CREDITO) AS DESCRIPCION_TIPO_COBRANZA_FACTURA_CREDITO, " &
            "(SELECT TIPOS_COBRANZA_FACTURA_CREDITO.VALOR FROM TIPOS_COBRANZA_FACTURA_CREDITO WHERE TIPOS_COBRANZA_FACTURA_CREDITO.TIPO = VENTAS_FACTURAS.TIPO_COBRANZA_FACTURA_CREDITO) AS VALOR_TIPO_COBRANZA_FACTURA_CREDITO, " &
            "(SELECT TABLA_UNIDADES_NEGOCIO.DESCRIPCION FROM TABLA_UNIDADES_NEGOCIO WHERE TABLA_UNIDADES_NEGOCIO" & de_la_factura & "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO) AS DESCRIPCION_UNIDAD_NEGOCIO, " &
            "(SELECT TABLA_ESTABLECIMIENTOS.DESCRIPCION FROM TABLA_ESTABLECIMIENTOS WHERE TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO) AS DESCRIPCION_ESTABLECIMIENTO, " &
            "(SELECT TABLA_ESTADOS_VENTAS_FACTURAS.DESCRIPCION FROM TABLA_ESTADOS_VENTAS_FACTURAS WHERE TABLA_ESTADOS_VENTAS_FACTURAS" & de_la_factura & "TABLA_ESTADOS_VENTAS_FACTURAS.CODIGO = VENTAS_FACTURAS.CODIGO_ESTADO) AS DESCRIPCION_CODIGO_ESTADO, " &
            "(SELECT TABLA_PROVEEDORES.NOMBRE FROM TABLA_PROVEEDORES WHERE TABLA_PROVEEDORES" & de_la_factura & "TABLA_PROVEEDORES.NUMERO = VENTAS_FACTURAS.VENDEDOR_NUMERO_PROVEEDOR) AS VENDEDOR_NOMBRE_PROVEEDOR, " &
            "CASE WHEN VENTAS_FACTURAS.ANULADO = 1 THEN N'√' ELSE '' END AS CARACTER_ANULADO"
        ' VENTAS_FACTURAS.* comes first, so callers get every stored column plus the derived ones.
        ' IMPORTE_CUENTA_CORRIENTE and IMPORTE_SALDO in descripciones are neither signed nor
        ' converted, unlike MONTO_SALDO here. CLAVE_UNICA pads NUMERO_LOCAL to three digits and
        ' appends REGISTRO unpadded: local 2 with register 57 gives 00257. Every join is LEFT, so
        ' a voucher with unknown codes is still returned, with NULL descriptions.
        Return "SELECT VENTAS_FACTURAS.*, ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) AS SIGNO, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, " &
               "TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, " &
               "TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_MONEDA.SIGNO AS SIGNO_MONEDA, VENTAS_FACTURAS.NOMBRE AS NOMBRE_CLIENTE, " &
               "TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_CONDICION_IVA, " &
               montos & ", " & factor & " * (ISNULL(VENTAS_FACTURAS.IMPORTE_TOTAL, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_PAGADO, 0) - ISNULL(VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS, 0)) AS MONTO_SALDO, " &
               "RIGHT('000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO_LOCAL)), 3) + LTRIM(STR(VENTAS_FACTURAS.REGISTRO)) AS CLAVE_UNICA, " & descripciones & " " &
               "FROM VENTAS_FACTURAS " &
               "LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " &
               "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = VENTAS_FACTURAS.TIPO_DOCUMENTO " &
               "LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = VENTAS_FACTURAS.CONDICION_VENTA " &
               "LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = VENTAS_FACTURAS.TIPO_MONEDA " &
               "LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_FACTURAS.CONDICION_IVA"
    End Function

    ''' <summary>Same text as SQL, under the name some callers use.</summary>
    Public Shared Function get_SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.SIN_CONVERSION) As String
        ' Passes the conversion through unchanged, so both names give identical text.
        Return SQL(tipo_conversion)
    End Function

    '----------------------------------------------------------------------------------------------
    ' Reading one voucher
    '----------------------------------------------------------------------------------------------

    Private Shared Function V(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Object
        ' Every single-column reader goes through here. columna is handed to VALOR_DOCUMENTO as
        ' text and can be an expression, as EXISTE's COUNT(*) and SELECT_SALDO's arithmetic use
        ' it. The row is named by table, numero_local and registro.
        Return VALOR_DOCUMENTO(TABLE_NAME, columna, numero_local, registro)
    End Function

    Private Shared Function T(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As String
        Dim o As Object = V(columna, numero_local, registro)
        ' A non-Nothing value becomes text through ToString, so a numeric column comes back in the
        ' current culture's number format.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Private Shared Function N(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Dim o As Object = V(columna, numero_local, registro)
        ' Convert.ToDecimal accepts every numeric column type (TINYINT, SMALLINT, INT, REAL,
        ' MONEY). That is why the integer readers below go through N and then narrow with CShort,
        ' CInt or CByte, and why a missing value reads as 0 for them.
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    Private Shared Function B(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Dim o As Object = V(columna, numero_local, registro)
        ' AndAlso keeps Convert.ToBoolean from running on Nothing. A BIT column gives True or
        ' False; a numeric one gives True when it is not zero.
        Return o IsNot Nothing AndAlso Convert.ToBoolean(o)
    End Function

    Private Shared Function F(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Date
        Dim o As Object = V(columna, numero_local, registro)
        ' Nothing converted to Date is Date.MinValue, the same value Nothing gives the optional
        ' date parameters of INSERT.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    ''' <summary>Integer.MinValue when the column is empty (no customer, no salesperson ...).</summary>
    Private Shared Function I(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V(columna, numero_local, registro)
        ' Unlike N, which gives 0, this keeps a missing value apart from a stored 0.
        ' Integer.MinValue is also the default of INSERT's optional numbers, such as
        ' numero_vendedor.
        Return If(o Is Nothing, Integer.MinValue, CInt(o))
    End Function

    ''' <summary>
    ''' A COUNT(*) read through V, so it counts the row of that exact key. A sheet other than the
    ''' first also counts as existing.
    ''' </summary>
    Public Shared Function EXISTE(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Return CInt(V("COUNT(*)", numero_local, registro)) > 0
    End Function

    ''' <summary>True when the company has a voucher of that type and number.</summary>
    Public Shared Function EXISTE(ByVal tipo_comprobante As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer) As Boolean
        ' Goes through SELECT_REGISTRO, so only sheet 1 rows are looked at, across every local
        ' database of the company. A 0 from it means none was found.
        Return SELECT_REGISTRO(tipo_comprobante, numero1, numero2) <> 0
    End Function

    ''' <summary>True when the company has a manual voucher of that type and number dated in that year.</summary>
    Public Shared Function EXISTE(ByVal tipo_comprobante As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal anio As Integer) As Boolean
        ' There is no LETRA and no HOJA filter here, so a voucher of any letter counts, and every
        ' one of its sheets adds to the count. The year comes from YEAR(FECHA), so a row with a
        ' NULL FECHA never matches.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE = @TIPO AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND YEAR(FECHA) = @ANIO", Nothing,
                                   "@TIPO", tipo_comprobante, "@NUMERO1", numero1, "@NUMERO2", numero2, "@ANIO", anio)) > 0
    End Function

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' Counts vouchers of any type, sheet or state, voided ones included. One is enough to
        ' return True.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    ''' <summary>True when a voucher (a credit or debit note) refers to this one.</summary>
    Public Shared Function EXISTE_REGISTRO_FACTURA(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        ' Voided referring vouchers are counted too, because SELECT_REGISTRO_FACTURA_COUNT runs
        ' with its default incluir_anulados True.
        Return SELECT_REGISTRO_FACTURA_COUNT(numero_local, registro) > 0
    End Function

    ''' <summary>True when a voucher was made from this quote.</summary>
    Public Shared Function EXISTE_REGISTRO_PRESUPUESTO(ByVal registro_presupuesto As Integer) As Boolean
        ' Matches REGISTRO_PRESUPUESTO alone, without the quote's local database, over every
        ' voucher of the company, voided ones included.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_PRESUPUESTO = @REGISTRO", Nothing, "@REGISTRO", registro_presupuesto)) > 0
    End Function

    ''' <summary>Number of vouchers that refer to this one; without incluir_anulados, void ones are not counted.</summary>
    Public Shared Function SELECT_REGISTRO_FACTURA_COUNT(ByVal numero_local As Integer, ByVal registro As Integer, Optional ByVal incluir_anulados As Boolean = True) As Integer
        ' Only sheet 1 rows are counted (a NULL HOJA counts as 1), so a three-sheet note that
        ' refers to the voucher counts once. incluir_anulados True leaves out the ANULADO filter;
        ' False adds it, with NULL treated as not voided.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND REGISTRO_FACTURA = @REGISTRO AND ISNULL(HOJA, 1) = 1" &
                            If(incluir_anulados, "", " AND ISNULL(ANULADO, 0) = 0"), Nothing, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function

    ''' <summary>Number of delivery notes that deliver this voucher.</summary>
    Public Shared Function SELECT_VENTAS_REMITOS_FACTURAS_COUNT(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' Reads VENTAS_REMITOS_FACTURAS, the delivery notes' side of the link, not this voucher's
        ' VENTAS_FACTURAS_REMITOS rows. The query has no filter on the delivery notes' state.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_REMITOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL AND REGISTRO_FACTURA = @REGISTRO", Nothing,
                            "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro))
    End Function

    ''' <summary>Register of the company's voucher of that type and number (sheet 1); 0 when there is none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal tipo_comprobante As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer) As Integer
        ' The MIN runs over every local database. When two local databases hold the same type and
        ' number, the smaller REGISTRO is returned, whichever local it belongs to.
        ' SELECT_NUMERO_LOCAL takes its own MIN separately.
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(REGISTRO) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE = @TIPO AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND ISNULL(HOJA, 1) = 1", Nothing,
                                  "@TIPO", tipo_comprobante, "@NUMERO1", numero1, "@NUMERO2", numero2)
        ' A Nothing result gives 0, the not-found value that EXISTE tests for.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Same, for manual vouchers, whose numbers repeat from year to year: type, letter, numbers and the year of the date.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal tipo_comprobante As Integer, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal anio As Integer) As Integer
        ' A Nothing letra is sent as "", the same way VALORES_CABECERA stores a Nothing letter, so
        ' both sides compare alike. The year comes from YEAR(FECHA).
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(REGISTRO) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE = @TIPO AND LETRA = @LETRA AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 " &
                                  "AND YEAR(FECHA) = @ANIO AND ISNULL(HOJA, 1) = 1", Nothing, "@TIPO", tipo_comprobante, "@LETRA", If(letra, ""), "@NUMERO1", numero1, "@NUMERO2", numero2, "@ANIO", anio)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Local database of the company's voucher of that type and number; 0 when there is none.</summary>
    Public Shared Function SELECT_NUMERO_LOCAL(ByVal tipo_comprobante As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer) As Byte
        ' A separate MIN of NUMERO_LOCAL with the same filter as SELECT_REGISTRO. NUMERO_LOCAL is
        ' TINYINT, so CByte receives a value from 0 to 255.
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(NUMERO_LOCAL) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE = @TIPO AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND ISNULL(HOJA, 1) = 1", Nothing,
                                  "@TIPO", tipo_comprobante, "@NUMERO1", numero1, "@NUMERO2", numero2)
        Return If(o Is Nothing, CByte(0), CByte(o))
    End Function

    ''' <summary>Local database of the manual voucher with that letter, numbers and year; 0 when there is none.</summary>
    Public Shared Function SELECT_NUMERO_LOCAL(ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal anio As Integer) As Byte
        ' Unlike the SELECT_REGISTRO overload for manual vouchers, this one has no
        ' TIPO_COMPROBANTE filter: a voucher of any type with that letter, numbers and year
        ' matches.
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(NUMERO_LOCAL) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND LETRA = @LETRA AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND YEAR(FECHA) = @ANIO AND ISNULL(HOJA, 1) = 1", Nothing,
                                  "@LETRA", If(letra, ""), "@NUMERO1", numero1, "@NUMERO2", numero2, "@ANIO", anio)
        Return If(o Is Nothing, CByte(0), CByte(o))
    End Function

    ''' <summary>
    ''' columna is concatenated into the SQL text while the value travels as a parameter. The four
    ''' callers below pass fixed column names. Every sheet and every voided voucher counts.
    ''' </summary>
    Private Shared Function EXISTE_VALOR(ByVal columna As String, ByVal valor As Integer) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " & columna & " = @VALOR", Nothing, "@VALOR", valor)) > 0
    End Function

    ''' <summary>True when some voucher was made at that cash register (so it may not be deleted).</summary>
    Public Shared Function SELECT_EXISTE_NUMERO_CAJA(ByVal numero_caja As Integer) As Boolean
        Return EXISTE_VALOR("NUMERO_CAJA", numero_caja)
    End Function

    Public Shared Function SELECT_EXISTE_NUMERO_ESTABLECIMIENTO(ByVal numero_establecimiento As Integer) As Boolean
        Return EXISTE_VALOR("NUMERO_ESTABLECIMIENTO", numero_establecimiento)
    End Function

    ''' <summary>
    ''' NUMERO_LOCAL is the local database that wrote the row, so True means that database has
    ''' written at least one of the company's vouchers.
    ''' </summary>
    Public Shared Function SELECT_EXISTE_NUMERO_LOCAL(ByVal numero_local As Integer) As Boolean
        Return EXISTE_VALOR("NUMERO_LOCAL", numero_local)
    End Function

    Public Shared Function SELECT_EXISTE_VENDEDOR(ByVal numero_vendedor As Integer) As Boolean
        Return EXISTE_VALOR("NUMERO_VENDEDOR", numero_vendedor)
    End Function

    Public Shared Function SELECT_ANULADO(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        ' Reads this sheet's ANULADO. UPDATE_ANULAR changes only the row it is given, so other
        ' sheets of the same voucher may hold a different value.
        Return B("ANULADO", numero_local, registro)
    End Function

    Public Shared Function SELECT_INCOBRABLE(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Return B("INCOBRABLE", numero_local, registro)
    End Function

    ''' <summary>True once the voucher has been sent to the central server.</summary>
    Public Shared Function SELECT_FLAG_ARCHIVAR(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        ' INSERTAR stores True in every row it writes. COPIAR_DESDE copies the value from the
        ' queue or draft row.
        Return B("FLAG_ARCHIVAR", numero_local, registro)
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero_local As Integer, ByVal registro As Integer) As String
        ' These text readers return "" both for a missing voucher and for an empty column, so the
        ' two cases look the same to the caller.
        Return T("NOMBRE", numero_local, registro)
    End Function

    Public Shared Function SELECT_CALLE(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("CALLE", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_CASA(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("NUMERO_CASA", numero_local, registro)
    End Function

    Public Shared Function SELECT_PISO(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("PISO", numero_local, registro)
    End Function

    Public Shared Function SELECT_DPTO(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("DPTO", numero_local, registro)
    End Function

    Public Shared Function SELECT_LOCALIDAD(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("LOCALIDAD", numero_local, registro)
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("DESCRIPCION", numero_local, registro)
    End Function

    Public Shared Function SELECT_LETRA(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("LETRA", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_DOCUMENTO(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("NUMERO_DOCUMENTO", numero_local, registro)
    End Function

    ''' <summary>The electronic authorisation code (CAE/CAI) of the voucher.</summary>
    Public Shared Function SELECT_NUMERO_CAE(ByVal numero_local As Integer, ByVal registro As Integer) As String
        ' Reads NUMERO_CAEI, which COPIAR_DESDE overwrites when a queued voucher is issued with
        ' its code.
        Return T("NUMERO_CAEI", numero_local, registro)
    End Function

    Public Shared Function SELECT_FECHA_VENCE_CAEI(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        ' Date.MinValue when no expiry was stored or the voucher is missing.
        Return F("FECHA_VENCE_CAEI", numero_local, registro)
    End Function

    ''' <summary>Address the electronic voucher is mailed to.</summary>
    Public Shared Function SELECT_FE_MAIL(ByVal numero_local As Integer, ByVal registro As Integer) As String
        ' Reads MAIL. The list query returns FECHA_MAIL twice, as itself and as FE_FECHA_MAIL.
        Return T("MAIL", numero_local, registro)
    End Function

    Public Shared Function SELECT_FECHA(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        Return F("FECHA", numero_local, registro)
    End Function

    Public Shared Function SELECT_TIPO_COMPROBANTE(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        ' N gives 0 for a missing type, and CShort narrows the SMALLINT column, which always fits.
        Return CShort(N("TIPO_COMPROBANTE", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO1", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO2", numero_local, registro))
    End Function

    Public Shared Function SELECT_CONDICION_VENTA(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposCondicionVentaENUM
        ' The integer converts implicitly to the enum, so a stored value with no member comes back
        ' as that bare number, and a missing one as 0.
        Return CInt(N("CONDICION_VENTA", numero_local, registro))
    End Function

    ''' <summary>IVA condition of the company that issued the voucher.</summary>
    Public Shared Function SELECT_CONDICION_IVA_EMPRESA(ByVal numero_local As Integer, ByVal registro As Integer) As Byte
        ' Reads the issuing company's IVA condition from TABLA_CUITS, joined by REGISTRO =
        ' REGISTRO_CUIT on the voucher's row. The voucher's own CONDICION_IVA is the one the list
        ' joins to TIPOS_CONDICION_IVA_CLIENTES.
        Dim o As Object = ESCALAR_VENTAS("SELECT TABLA_CUITS.CONDICION_IVA FROM VENTAS_FACTURAS INNER JOIN TABLA_CUITS ON TABLA_CUITS.REGISTRO = VENTAS_FACTURAS.REGISTRO_CUIT " &
                                  "WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO", Nothing,
                                  "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        ' 0 when the voucher or the company row is missing. CByte expects a stored value from 0 to
        ' 255.
        Return If(o Is Nothing, CByte(0), CByte(o))
    End Function

    Public Shared Function SELECT_TIPO_DOCUMENTO(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        Return CShort(N("TIPO_DOCUMENTO", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_FORMA_EMISION(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposFormaEmisionFacturaENUM
        ' As with the other enum readers, a missing value gives 0 and a value with no member comes
        ' back as the bare number.
        Return CInt(N("TIPO_FORMA_EMISION", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_REGIMEN(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposRegimenFacturacionENUM
        Return CInt(N("TIPO_REGIMEN_FACTURACION", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_INTERNO(ByVal numero_local As Integer, ByVal registro As Integer) As Byte
        Return CByte(N("TIPO_INTERNO", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_CONTROL_ENTREGA(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposControlEntregaFacturaVentaENUM
        Return CInt(N("TIPO_CONTROL_ENTREGA", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_ESTADO_FACTURA_CREDITO(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposEstadoFacturasCreditoENUM
        Return CInt(N("TIPO_ESTADO_FACTURA_CREDITO", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_MONEDA(ByVal numero_local As Integer, ByVal registro As Integer) As Byte
        Dim o As Object = V("TIPO_MONEDA", numero_local, registro)
        ' Only a missing value falls back to PESOS; a stored 0 comes back as 0.
        Return If(o Is Nothing, CByte(mTiposGeneral.TiposMonedaENUM.PESOS), CByte(o))
    End Function

    ''' <summary>Exchange rate of the voucher's currency; 1 when none was stored.</summary>
    Public Shared Function SELECT_COTIZACION_MONEDA(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        ' N turns a NULL rate into 0 and the next line turns 0 into 1, matching the list's
        ' ISNULL(COTIZACION_MONEDA, 1) for NULL. A stored 0 also reads 1 here, while the list
        ' multiplies by that 0.
        Dim c As Decimal = N("COTIZACION_MONEDA", numero_local, registro)
        Return If(c = 0, 1D, c)
    End Function

    Public Shared Function SELECT_IMPORTE_TOTAL(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        ' These amount readers return stored values: unsigned, and in the voucher's currency,
        ' unlike the MONTO_ columns of SQL.
        Return N("IMPORTE_TOTAL", numero_local, registro)
    End Function

    Public Shared Function SELECT_IMPORTE_CONTADO(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_CONTADO", numero_local, registro)
    End Function

    Public Shared Function SELECT_IMPORTE_PAGADO(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_PAGADO", numero_local, registro)
    End Function

    Public Shared Function SELECT_IMPORTE_GRAVADO(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_GRAVADO", numero_local, registro)
    End Function

    Public Shared Function SELECT_IMPORTE_NO_GRAVADO(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_NO_GRAVADO", numero_local, registro)
    End Function

    Public Shared Function SELECT_IMPORTE_EXENTO(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("IMPORTE_EXENTO", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_CLIENTE(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' Integer.MinValue when the voucher has no customer. VALORES_CABECERA stores
        ' numero_cliente through NUMERO_O_NULO.
        Return I("NUMERO_CLIENTE", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_VENDEDOR(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return I("NUMERO_VENDEDOR", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_ALMACEN(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' Goes through N, so a missing warehouse reads 0 rather than Integer.MinValue, unlike
        ' NUMERO_CLIENTE and NUMERO_VENDEDOR.
        Return CInt(N("NUMERO_ALMACEN", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO_CAJA(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        ' CShort fits the SMALLINT column. 0 stands for both no till and till 0, since
        ' UPDATE_NUMERO_CAJA stores 0 as 0.
        Return CShort(N("NUMERO_CAJA", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO_CIERRE_CAJA(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO_CIERRE_CAJA", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO_UNIDAD_NEGOCIO(ByVal numero_local As Integer, ByVal registro As Integer) As Byte
        ' NUMERO_UNIDAD_NEGOCIO 0 is written as Nothing by VALORES_CABECERA, and a missing value
        ' reads back as 0 through N.
        Return CByte(N("NUMERO_UNIDAD_NEGOCIO", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO_ESTABLECIMIENTO(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        Return CShort(N("NUMERO_ESTABLECIMIENTO", numero_local, registro))
    End Function

    ''' <summary>For a credit or debit note, the local database of the voucher it refers to.</summary>
    Public Shared Function SELECT_NUMERO_LOCAL_FACTURA(ByVal numero_local As Integer, ByVal registro As Integer) As Byte
        ' Goes through N, so a note that refers to nothing gives 0 here, while
        ' SELECT_REGISTRO_FACTURA gives Integer.MinValue. Test the register to tell the two apart.
        Return CByte(N("NUMERO_LOCAL_FACTURA", numero_local, registro))
    End Function

    ''' <summary>For a credit or debit note, the register of the voucher it refers to; Integer.MinValue when none.</summary>
    Public Shared Function SELECT_REGISTRO_FACTURA(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return I("REGISTRO_FACTURA", numero_local, registro)
    End Function

    ''' <summary>Number of sheets the voucher was printed on (1 for a single sheet).</summary>
    Public Shared Function SELECT_HOJAS(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' Counts, within that local database, every row whose REGISTRO_PRIMER_EJEMPLAR is
        ' registro. A first sheet points at itself, so it counts itself.
        Dim o As Object = ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO_PRIMER_EJEMPLAR = @REGISTRO", Nothing,
                                  "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        ' Math.Max turns 0 into 1, so a later sheet, which no row points at, and a missing voucher
        ' both read 1. Sheets 57, 58 and 59 pointing at 57 give 3 for register 57 and 1 for
        ' register 58.
        Return Math.Max(1, CInt(o))
    End Function

    ''' <summary>Commission of the salesperson (agent) on the voucher.</summary>
    Public Shared Function SELECT_VENDEDOR_IMPORTE_TOTAL(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        Return N("VENDEDOR_IMPORTE_TOTAL", numero_local, registro)
    End Function

    ''' <summary>Supplier account of the agent who earns the commission; 0 when none.</summary>
    Public Shared Function SELECT_VENDEDOR_NUMERO_PROVEEDOR(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' Goes through N, so a voucher without an agent reads 0. UPDATE_VENDEDOR_NUMERO_PROVEEDOR
        ' clears the agent with Integer.MinValue.
        Return CInt(N("VENDEDOR_NUMERO_PROVEEDOR", numero_local, registro))
    End Function

    '----------------------------------------------------------------------------------------------
    ' Changing one voucher
    '----------------------------------------------------------------------------------------------

    Private Shared Sub A(ByVal trs As SqlClient.SqlTransaction, ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal valor As Object)
        ' Every single-column setter below calls ASIGNA_DOCUMENTO with the caller's transaction,
        ' naming the row by table, local database and register.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, columna, numero_local, registro, valor)
    End Sub

    Public Shared Sub UPDATE_CONDICION_VENTA(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal condicion_venta As mTiposGeneral.TiposCondicionVentaENUM)
        ' The enum is passed as its integer, so the column receives the number, not the member
        ' name.
        A(trs, "CONDICION_VENTA", numero_local, registro, CInt(condicion_venta))
    End Sub

    Public Shared Sub UPDATE_DESCRIPCION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal descripcion As String)
        ' A Nothing description is stored as empty text, as VALORES_CABECERA does.
        A(trs, "DESCRIPCION", numero_local, registro, If(descripcion, ""))
    End Sub

    Public Shared Sub UPDATE_FECHA(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date)
        ' Changes FECHA alone. That can move the voucher to another month for
        ' INSERT_ASIENTOS_COSTOS and DELETE_ASIENTOS_COSTOS, which select by FECHA.
        A(trs, "FECHA", numero_local, registro, fecha)
    End Sub

    Public Shared Sub UPDATE_FECHA_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date)
        A(trs, "FECHA_MAIL", numero_local, registro, fecha)
    End Sub

    Public Shared Sub UPDATE_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal mail As String)
        ' A Nothing address is stored as empty text. FECHA_MAIL is set separately through
        ' UPDATE_FECHA_MAIL.
        A(trs, "MAIL", numero_local, registro, If(mail, ""))
    End Sub

    Public Shared Sub UPDATE_F_MODI(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal f_modi As DateTime, ByVal usuario As String)
        ' Sets F_MODI and USUARIO from the caller's values, whereas VALORES_CABECERA uses Date.Now
        ' and the session USUARIO.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS SET F_MODI = @F_MODI, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                 "@F_MODI", f_modi, "@USUARIO", If(usuario, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_CONTADO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal importe As Decimal)
        ' IMPORTE_CONTADO feeds IMPORTE_CUENTA_CORRIENTE and MONTO_CONTADO in SQL. IMPORTE_PAGADO
        ' and IMPORTE_OTROS_CREDITOS below feed IMPORTE_SALDO, MONTO_SALDO and SELECT_SALDO.
        ' Example: total 1000, paid 600 and other credits 100 leave 300.
        A(trs, "IMPORTE_CONTADO", numero_local, registro, importe)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_PAGADO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal importe As Decimal)
        A(trs, "IMPORTE_PAGADO", numero_local, registro, importe)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_OTROS_CREDITOS(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal importe As Decimal)
        A(trs, "IMPORTE_OTROS_CREDITOS", numero_local, registro, importe)
    End Sub

    ''' <summary>Marks or unmarks the voucher as a bad debt.</summary>
    Public Shared Sub UPDATE_INCOBRABLE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal incobrable As Boolean)
        A(trs, "INCOBRABLE", numero_local, registro, incobrable)
    End Sub

    ''' <summary>Renumbers the voucher (all its sheets keep their own register).</summary>
    Public Shared Sub UPDATE_NUMERO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero2_hasta As Integer)
        ' Only the row of registro is renumbered. Other sheets that point at it through
        ' REGISTRO_PRIMER_EJEMPLAR keep their numbers unless each is renumbered too. numero2_hasta
        ' is stored as given, without NUMERO_O_NULO.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS SET NUMERO1 = @NUMERO1, NUMERO2 = @NUMERO2, NUMERO2_HASTA = @NUMERO2_HASTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                 "@NUMERO1", numero1, "@NUMERO2", numero2, "@NUMERO2_HASTA", numero2_hasta, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_NUMERO_ALMACEN(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_almacen As Integer)
        A(trs, "NUMERO_ALMACEN", numero_local, registro, numero_almacen)
    End Sub

    Public Shared Sub UPDATE_NUMERO_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_caja As Integer)
        ' The value is stored as given, so 0 stays 0. Among these setters, only the seller and the
        ' agent supplier go through NUMERO_O_NULO.
        A(trs, "NUMERO_CAJA", numero_local, registro, numero_caja)
    End Sub

    Public Shared Sub UPDATE_NUMERO_CIERRE_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_cierre_caja As Integer)
        A(trs, "NUMERO_CIERRE_CAJA", numero_local, registro, numero_cierre_caja)
    End Sub

    ''' <summary>Moves the voucher to another customer, with the customer's name.</summary>
    Public Shared Sub UPDATE_NUMERO_CLIENTE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_cliente As Integer, ByVal nombre As String)
        ' Writes the customer number as given, without NUMERO_O_NULO, and replaces NOMBRE. The
        ' address and document columns keep the previous customer's data.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS SET NUMERO_CLIENTE = @NUMERO_CLIENTE, NOMBRE = @NOMBRE WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                 "@NUMERO_CLIENTE", numero_cliente, "@NOMBRE", If(nombre, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_NUMERO_ESTABLECIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_establecimiento As Integer)
        A(trs, "NUMERO_ESTABLECIMIENTO", numero_local, registro, numero_establecimiento)
    End Sub

    Public Shared Sub UPDATE_NUMERO_UNIDAD_NEGOCIO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_unidad_negocio As Integer)
        A(trs, "NUMERO_UNIDAD_NEGOCIO", numero_local, registro, numero_unidad_negocio)
    End Sub

    Public Shared Sub UPDATE_NUMERO_VENDEDOR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_vendedor As Integer)
        ' NUMERO_O_NULO is the same treatment VALORES_CABECERA gives the seller, so
        ' Integer.MinValue here is handled like an unset seller at insert.
        A(trs, "NUMERO_VENDEDOR", numero_local, registro, NUMERO_O_NULO(numero_vendedor))
    End Sub

    Public Shared Sub UPDATE_TIPO_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_comprobante As Integer)
        ' SQL takes SIGNO from the type, so moving a voucher between a type with SIGNO 1 and one
        ' with -1 flips the sign of its MONTO_ columns.
        A(trs, "TIPO_COMPROBANTE", numero_local, registro, tipo_comprobante)
    End Sub

    Public Shared Sub UPDATE_TIPO_CONTROL_ENTREGA(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_control_entrega As Integer)
        A(trs, "TIPO_CONTROL_ENTREGA", numero_local, registro, tipo_control_entrega)
    End Sub

    Public Shared Sub UPDATE_TIPO_ESTADO_FACTURA_CREDITO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_estado As mTiposGeneral.TiposEstadoFacturasCreditoENUM)
        ' The enum is stored as its integer value.
        A(trs, "TIPO_ESTADO_FACTURA_CREDITO", numero_local, registro, CInt(tipo_estado))
    End Sub

    Public Shared Sub UPDATE_TIPO_FORMA_EMISION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_forma_emision As Integer)
        A(trs, "TIPO_FORMA_EMISION", numero_local, registro, tipo_forma_emision)
    End Sub

    Public Shared Sub UPDATE_TIPO_INTERNO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_interno As Integer)
        A(trs, "TIPO_INTERNO", numero_local, registro, tipo_interno)
    End Sub

    Public Shared Sub UPDATE_CODIGO_ESTADO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal codigo_estado As Integer)
        A(trs, "CODIGO_ESTADO", numero_local, registro, codigo_estado)
    End Sub

    Public Shared Sub UPDATE_VENDEDOR_IMPORTE_TOTAL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal importe As Decimal)
        A(trs, "VENDEDOR_IMPORTE_TOTAL", numero_local, registro, importe)
    End Sub

    ''' <summary>Integer.MinValue removes the agent.</summary>
    Public Shared Sub UPDATE_VENDEDOR_NUMERO_PROVEEDOR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_proveedor As Integer)
        A(trs, "VENDEDOR_NUMERO_PROVEEDOR", numero_local, registro, NUMERO_O_NULO(numero_proveedor))
    End Sub

    ''' <summary>Quantity of one line cancelled after the voucher was issued, with the reason.</summary>
    Public Shared Sub UPDATE_CANTIDAD_ANULADO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal cantidad As Decimal, ByVal observaciones As String)
        ' Writes the line's CANTIDAD_ANULADO and replaces its OBSERVACIONES, matching the line by
        ' RENGLON. The header amounts and the voucher's ANULADO stay as they are.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS_ITEMS SET CANTIDAD_ANULADO = @CANTIDAD, OBSERVACIONES = @OBSERVACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                 "@CANTIDAD", cantidad, "@OBSERVACIONES", If(observaciones, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
    End Sub

    ''' <summary>
    ''' Voids the voucher (ANULADO, with the date), in the local transaction and, when given, in the
    ''' second one (the central server's copy).
    ''' </summary>
    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' The array holds the local transaction first and the central one second. A Nothing entry
        ' is skipped, so passing only trs voids the local copy alone.
        For Each t As SqlClient.SqlTransaction In {trs, trs_central}
            If t Is Nothing Then Continue For
            ' Date.Now is read on each pass, so the local and central rows can get slightly
            ' different times. Within one row, FECHA_ANULADO and F_MODI share @FECHA. Only the row
            ' of registro changes; other sheets and the child rows are left as they are.
            EJECUTAR_VENTAS(t, "UPDATE VENTAS_FACTURAS SET ANULADO = 1, FECHA_ANULADO = @FECHA, F_MODI = @FECHA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                     "@FECHA", Date.Now, "@USUARIO", If(USUARIO, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        Next
    End Sub

    ''' <summary>Undoes UPDATE_ANULAR.</summary>
    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal trs_central As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' The same two-transaction loop as UPDATE_ANULAR, with a Nothing transaction skipped.
        For Each t As SqlClient.SqlTransaction In {trs, trs_central}
            If t Is Nothing Then Continue For
            ' FECHA_ANULADO returns to NULL, while F_MODI and USUARIO record who reverted the
            ' voiding, and when.
            EJECUTAR_VENTAS(t, "UPDATE VENTAS_FACTURAS SET ANULADO = 0, FECHA_ANULADO = NULL, F_MODI = @FECHA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                     "@FECHA", Date.Now, "@USUARIO", If(USUARIO, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        Next
    End Sub

    ''' <summary>Child tables written under a voucher.</summary>
    Friend Shared Function EXISTE_TABLA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As Boolean
        ' Runs inside the given transaction and matches the table name in any schema. COPIAR_DESDE
        ' and COPIAR_ASIENTO use it to skip a table that one side lacks.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @TABLA", trs, "@TABLA", tabla)) > 0
    End Function

    ''' <summary>
    ''' The order used by DELETE, UPDATE and COPIAR_DESDE. GRABAR_HIJAS names the same tables
    ''' separately, so a new child table has to be added in both places before it is deleted, copied
    ''' and written.
    ''' </summary>
    Friend Shared ReadOnly TABLAS_HIJAS As String() = {"VENTAS_FACTURAS_ITEMS", "VENTAS_FACTURAS_IMPUESTOS", "VENTAS_FACTURAS_REMITOS", "VENTAS_FACTURAS_PEDIDOS", "VENTAS_FACTURAS_FACTURAS", "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS"}

    ''' <summary>Deletes the voucher (one sheet) with its lines, taxes and links.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' SALDAR_COMPROBANTE runs with -1 while the VENTAS_FACTURAS_REMITOS rows still exist, the
        ' opposite of the 1 that GRABAR_HIJAS passes after writing them.
        oVENTAS_FACTURAS_REMITOS.SALDAR_COMPROBANTE(trs, numero_local, registro, -1)
        ' Child rows are deleted before the header. Only rows under this NUMERO_LOCAL and REGISTRO
        ' are touched, so other sheets and the voucher's treasury entry remain.
        For Each tabla As String In TABLAS_HIJAS
            BORRAR_FILAS(trs, tabla, numero_local, registro)
        Next
        BORRAR_FILAS(trs, TABLE_NAME, numero_local, registro)
    End Sub

    '----------------------------------------------------------------------------------------------
    ' Writing a voucher
    '----------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Saves a new voucher in this local database (NUMERO_LOCAL = P_NUMERO_LOCAL) with the next
    ''' REGISTRO, which it returns, and writes the lines, taxes and links of dataset_factura under it.
    ''' A first sheet points at itself through REGISTRO_PRIMER_EJEMPLAR (Integer.MinValue). Unset
    ''' numbers (Integer.MinValue) and dates are stored as NULL. The payments of dataset_tesoreria, with
    ''' the IVA retention, are recorded as the voucher's treasury entry.
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_regimen As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date, ByVal tipo_comprobante As Short, ByVal letra As String,
                                  ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero2_hasta As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer, ByVal tipo_documento As Integer,
                                  ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                                  ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal tipo_concepto As Integer,
                                  Optional ByVal fecha_desde As Date = Nothing, Optional ByVal fecha_hasta As Date = Nothing, Optional ByVal fecha_vence As Date = Nothing, Optional ByVal porcentaje_descuento As Decimal = 0,
                                  Optional ByVal importe_descuento As Decimal = 0, Optional ByVal importe_gravado As Decimal = 0, Optional ByVal importe_exento As Decimal = 0, Optional ByVal importe_no_gravado As Decimal = 0,
                                  Optional ByVal importe_iva As Decimal = 0, Optional ByVal importe_impuestos_internos As Decimal = 0, Optional ByVal importe_impuesto_iclygn As Decimal = 0, Optional ByVal importe_impuesto_th As Decimal = 0,
                                  Optional ByVal importe_percepcion_iva_no_categorizado As Decimal = 0, Optional ByVal importe_percepcion_iva As Decimal = 0, Optional ByVal importe_percepcion_iibb As Decimal = 0,
                                  Optional ByVal importe_percepcion_municipal As Decimal = 0, Optional ByVal importe_tasa_forestal As Decimal = 0, Optional ByVal importe_otros_tributos As Decimal = 0,
                                  Optional ByVal importe_total As Decimal = 0, Optional ByVal importe_contado As Decimal = 0, Optional ByVal redondeo_contable As Decimal = 0, Optional ByVal redondeo_fiscal As Decimal = 0,
                                  Optional ByVal descripcion As String = "", Optional ByVal numero_vendedor As Integer = Integer.MinValue, Optional ByVal tipo_control_entrega As Integer = 0, Optional ByVal numero_almacen As Integer = 0,
                                  Optional ByVal numero_caei As String = "", Optional ByVal fecha_vence_caei As Date = Nothing, Optional ByVal importe_pagado As Decimal = 0, Optional ByVal importe_otros_creditos As Decimal = 0,
                                  Optional ByVal numero_caja As Integer = 0, Optional ByVal numero_cierre_caja As Integer = 0, Optional ByVal numero_local_factura As Integer = Integer.MinValue,
                                  Optional ByVal registro_factura As Integer = Integer.MinValue, Optional ByVal registro_presupuesto As Integer = Integer.MinValue, Optional ByVal codigo_estado As Integer = 1,
                                  Optional ByVal tipo_evento_electronico As Integer = 1, Optional ByVal registro_primer_ejemplar As Integer = Integer.MinValue, Optional ByVal numero_unidad_negocio As Integer = 0,
                                  Optional ByVal numero_establecimiento As Integer = 0, Optional ByVal tipo_moneda As Integer = 1, Optional ByVal cotizacion_moneda As Decimal = 1,
                                  Optional ByVal tipo_cobranza_factura_credito As Integer = 0, Optional ByVal incobrable As Boolean = False, Optional ByVal dataset_factura As DataSetVENTAS_FACTURAS = Nothing,
                                  Optional ByVal dataset_otro As DataSet = Nothing, Optional ByVal dataset_tesoreria As DataSet = Nothing, Optional ByVal retencion_iva As mTiposGeneral.TRetencionSufridaIVA = Nothing,
                                  Optional ByVal otro As Object = Nothing, Optional ByVal version As String = "") As Integer
        ' INSERTAR with an empty prefix writes the real table and its child rows. The treasury
        ' step below runs afterwards, once the new register is known.
        Dim registro As Integer = INSERTAR("", trs, tipo_regimen, tipo_forma_emision, fecha, tipo_comprobante, letra, numero1, numero2, numero2_hasta, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais, condicion_venta, tipo_concepto, fecha_desde, fecha_hasta, fecha_vence, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva_no_categorizado, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_tasa_forestal, importe_otros_tributos, importe_total, importe_contado, redondeo_contable, redondeo_fiscal, descripcion, numero_vendedor, tipo_control_entrega, numero_almacen, numero_caei, fecha_vence_caei, importe_pagado, importe_otros_creditos, numero_caja, numero_cierre_caja, numero_local_factura, registro_factura, registro_presupuesto, codigo_estado, tipo_evento_electronico, registro_primer_ejemplar, numero_unidad_negocio, numero_establecimiento, tipo_moneda, cotizacion_moneda, tipo_cobranza_factura_credito, incobrable, dataset_factura, dataset_otro, dataset_tesoreria, retencion_iva, otro, version)
        ' TryCast gives Nothing when dataset_tesoreria is Nothing or a different DataSet type, and
        ' that skips the treasury entry.
        Dim tesoreria = TryCast(dataset_tesoreria, DataSetASIENTOS_TESORERIA)
        ' An entry is booked only when there is at least one ASIENTOS_TESORERIA_IMPUTACIONES row.
        If tesoreria IsNot Nothing AndAlso tesoreria.ASIENTOS_TESORERIA_IMPUTACIONES.Count > 0 Then
            ' The entry points back at this voucher through P_NUMERO_LOCAL, the new register and
            ' movement type VENTAS_FACTURAS. importe_pagado is passed as its amount, and the short
            ' type description is read from oTIPOS_COMPROBANTE.
            oASIENTOS_TESORERIA.INSERT(trs, mTiposGeneral.TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, CByte(P_NUMERO_LOCAL), registro, tipo_comprobante, fecha, oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(tipo_comprobante), letra, numero1, numero2, numero_cliente, Integer.MinValue, CShort(tipo_documento), numero_documento, nombre, descripcion, importe_pagado, CShort(tipo_moneda), cotizacion_moneda, CShort(numero_caja), numero_cierre_caja, tesoreria, retencion_iva)
        End If
        Return registro
    End Function

    ''' <summary>INSERT into prefijo & VENTAS_FACTURAS ("" for the vouchers, COLA_ for the queue, BORRADOR_ for drafts) and its child tables.</summary>
    Friend Shared Function INSERTAR(ByVal prefijo As String, ByVal trs As SqlClient.SqlTransaction, ByVal tipo_regimen As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date, ByVal tipo_comprobante As Short, ByVal letra As String,
                                  ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero2_hasta As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer, ByVal tipo_documento As Integer,
                                  ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                                  ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal tipo_concepto As Integer,
                                  Optional ByVal fecha_desde As Date = Nothing, Optional ByVal fecha_hasta As Date = Nothing, Optional ByVal fecha_vence As Date = Nothing, Optional ByVal porcentaje_descuento As Decimal = 0,
                                  Optional ByVal importe_descuento As Decimal = 0, Optional ByVal importe_gravado As Decimal = 0, Optional ByVal importe_exento As Decimal = 0, Optional ByVal importe_no_gravado As Decimal = 0,
                                  Optional ByVal importe_iva As Decimal = 0, Optional ByVal importe_impuestos_internos As Decimal = 0, Optional ByVal importe_impuesto_iclygn As Decimal = 0, Optional ByVal importe_impuesto_th As Decimal = 0,
                                  Optional ByVal importe_percepcion_iva_no_categorizado As Decimal = 0, Optional ByVal importe_percepcion_iva As Decimal = 0, Optional ByVal importe_percepcion_iibb As Decimal = 0,
                                  Optional ByVal importe_percepcion_municipal As Decimal = 0, Optional ByVal importe_tasa_forestal As Decimal = 0, Optional ByVal importe_otros_tributos As Decimal = 0,
                                  Optional ByVal importe_total As Decimal = 0, Optional ByVal importe_contado As Decimal = 0, Optional ByVal redondeo_contable As Decimal = 0, Optional ByVal redondeo_fiscal As Decimal = 0,
                                  Optional ByVal descripcion As String = "", Optional ByVal numero_vendedor As Integer = Integer.MinValue, Optional ByVal tipo_control_entrega As Integer = 0, Optional ByVal numero_almacen As Integer = 0,
                                  Optional ByVal numero_caei As String = "", Optional ByVal fecha_vence_caei As Date = Nothing, Optional ByVal importe_pagado As Decimal = 0, Optional ByVal importe_otros_creditos As Decimal = 0,
                                  Optional ByVal numero_caja As Integer = 0, Optional ByVal numero_cierre_caja As Integer = 0, Optional ByVal numero_local_factura As Integer = Integer.MinValue,
                                  Optional ByVal registro_factura As Integer = Integer.MinValue, Optional ByVal registro_presupuesto As Integer = Integer.MinValue, Optional ByVal codigo_estado As Integer = 1,
                                  Optional ByVal tipo_evento_electronico As Integer = 1, Optional ByVal registro_primer_ejemplar As Integer = Integer.MinValue, Optional ByVal numero_unidad_negocio As Integer = 0,
                                  Optional ByVal numero_establecimiento As Integer = 0, Optional ByVal tipo_moneda As Integer = 1, Optional ByVal cotizacion_moneda As Decimal = 1,
                                  Optional ByVal tipo_cobranza_factura_credito As Integer = 0, Optional ByVal incobrable As Boolean = False, Optional ByVal dataset_factura As DataSetVENTAS_FACTURAS = Nothing,
                                  Optional ByVal dataset_otro As DataSet = Nothing, Optional ByVal dataset_tesoreria As DataSet = Nothing, Optional ByVal retencion_iva As mTiposGeneral.TRetencionSufridaIVA = Nothing,
                                  Optional ByVal otro As Object = Nothing, Optional ByVal version As String = "") As Integer
        ' Rows are always written under this local database, whatever the prefix. INSERTAR has no
        ' parameter for another one.
        Dim numero_local As Integer = P_NUMERO_LOCAL
        ' Each prefixed table keeps its own running register, so the queue, the drafts and the
        ' vouchers can each use the same number. Taking it in trs keeps it in the same transaction
        ' as the INSERT.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, prefijo & TABLE_NAME, numero_local)
        ' A first sheet (registro_primer_ejemplar Integer.MinValue) points at its own new
        ' register: new register 57 gets REGISTRO_PRIMER_EJEMPLAR 57. A later sheet inserted with
        ' 57 gets its own register, say 58, and still points at 57.
        Dim valores As List(Of Object) = VALORES_CABECERA(tipo_regimen, tipo_forma_emision, fecha, tipo_comprobante, letra, numero1, numero2, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre,
                                                          calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais, condicion_venta, tipo_concepto, fecha_desde, fecha_hasta, fecha_vence, porcentaje_descuento,
                                                          importe_descuento, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th,
                                                          importe_percepcion_iva_no_categorizado, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_tasa_forestal, importe_otros_tributos,
                                                          importe_total, importe_contado, redondeo_contable, redondeo_fiscal, descripcion, numero_vendedor, tipo_control_entrega, numero_almacen, numero_caei, fecha_vence_caei,
                                                          importe_pagado, importe_otros_creditos, numero_caja, numero_cierre_caja, numero_local_factura, registro_factura, registro_presupuesto, codigo_estado, tipo_evento_electronico,
                                                          If(registro_primer_ejemplar = Integer.MinValue, registro, registro_primer_ejemplar), numero_unidad_negocio, numero_establecimiento, tipo_moneda, cotizacion_moneda, incobrable)
        ' Columns written only at insert, which UPDATE leaves alone: HOJA is always 1, ANULADO
        ' False, FLAG_ARCHIVAR True, and TERMINAL the machine name. NUMERO_LOCAL and REGISTRO go
        ' last. No column may appear both here and in VALORES_CABECERA, since each name becomes
        ' both a column and a parameter.
        valores.AddRange({"NUMERO2_HASTA", NUMERO_O_NULO(numero2_hasta), "TIPO_COBRANZA_FACTURA_CREDITO", tipo_cobranza_factura_credito, "HOJA", 1, "ANULADO", False, "FLAG_ARCHIVAR", True,
                          "TIPO_INTERNO", CInt(mTiposGeneral.TiposTipoInternoENUM.Factura), "VER", If(version, ""), "TERMINAL", Environment.MachineName, "F_ALTA", Date.Now,
                          "NUMERO_LOCAL", numero_local, "REGISTRO", registro})
        ' valores alternates column name and value, so the names sit at the even positions:
        ' {"FECHA", d, "LETRA", "A"} gives FECHA and LETRA. With an odd count, the last entry
        ' would be dropped.
        Dim nombres As List(Of String) = Enumerable.Range(0, valores.Count \ 2).Select(Function(k) CStr(valores(2 * k))).ToList
        Dim parametros As New List(Of Object)
        ' Builds the parameters as name/value pairs in the same order: @FECHA, d, @LETRA, "A".
        For k As Integer = 0 To nombres.Count - 1
            parametros.Add("@" & nombres(k))
            parametros.Add(valores(2 * k + 1))
        Next
        ' REGISTRO_CUIT is written from @REGISTRO_CUIT, which is not among the pairs built here.
        ' The column list and the VALUES list come from the same nombres, so they stay aligned.
        EJECUTAR_VENTAS(trs, "INSERT INTO " & prefijo & "VENTAS_FACTURAS (REGISTRO_CUIT, " & String.Join(", ", nombres) & ") VALUES (@REGISTRO_CUIT, " & String.Join(", ", nombres.Select(Function(x) "@" & x)) & ")", parametros.ToArray)
        ' Child rows are written after the header, under the same local database, register and
        ' prefix.
        GRABAR_HIJAS(trs, prefijo, numero_local, registro, dataset_factura)
        ' Returns the register taken above. The header points at it through
        ' REGISTRO_PRIMER_EJEMPLAR when it is a first sheet.
        Return registro
    End Function

    ''' <summary>Rewrites a voucher and replaces its lines, taxes and links with those of dataset_factura.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_regimen As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date,
                             ByVal tipo_comprobante As Short, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer,
                             ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String,
                             ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal tipo_concepto As Integer,
                             ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal fecha_vence As Date, ByVal porcentaje_descuento As Decimal, ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal,
                             ByVal importe_exento As Decimal, ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal, ByVal importe_impuesto_iclygn As Decimal,
                             ByVal importe_impuesto_th As Decimal, ByVal importe_percepcion_iva_no_categorizado As Decimal, ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_iibb As Decimal,
                             ByVal importe_percepcion_municipal As Decimal, ByVal importe_tasa_forestal As Decimal, ByVal importe_otros_tributos As Decimal, ByVal importe_total As Decimal, ByVal importe_contado As Decimal,
                             ByVal redondeo_contable As Decimal, ByVal redondeo_fiscal As Decimal, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal tipo_control_entrega As Integer,
                             ByVal numero_almacen As Integer, ByVal numero_caei As String, ByVal fecha_vence_caei As Date, ByVal importe_pagado As Decimal, ByVal importe_otros_creditos As Decimal,
                             ByVal numero_caja As Integer, ByVal numero_cierre_caja As Integer, ByVal numero_local_factura As Integer, ByVal registro_factura As Integer, ByVal registro_presupuesto As Integer,
                             ByVal codigo_estado As Integer, ByVal tipo_evento_electronico As Integer, ByVal registro_primer_ejemplar As Integer, ByVal numero_unidad_negocio As Integer, ByVal numero_establecimiento As Integer,
                             ByVal tipo_moneda As Integer, ByVal cotizacion_moneda As Decimal, ByVal incobrable As Boolean, ByVal dataset_factura As DataSetVENTAS_FACTURAS, ByVal dataset_otro As DataSet,
                             ByVal dataset_tesoreria As DataSet, Optional ByVal retencion_iva As mTiposGeneral.TRetencionSufridaIVA = Nothing)
        ' The same header pairs as INSERTAR, so INSERT and UPDATE write the same header columns.
        ' F_MODI and USUARIO are among them and are refreshed on every update.
        Dim valores As List(Of Object) = VALORES_CABECERA(tipo_regimen, tipo_forma_emision, fecha, tipo_comprobante, letra, numero1, numero2, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre,
                                                          calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais, condicion_venta, tipo_concepto, fecha_desde, fecha_hasta, fecha_vence, porcentaje_descuento,
                                                          importe_descuento, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th,
                                                          importe_percepcion_iva_no_categorizado, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_tasa_forestal, importe_otros_tributos,
                                                          importe_total, importe_contado, redondeo_contable, redondeo_fiscal, descripcion, numero_vendedor, tipo_control_entrega, numero_almacen, numero_caei, fecha_vence_caei,
                                                          importe_pagado, importe_otros_creditos, numero_caja, numero_cierre_caja, numero_local_factura, registro_factura, registro_presupuesto, codigo_estado, tipo_evento_electronico,
                                                          If(registro_primer_ejemplar = Integer.MinValue, registro, registro_primer_ejemplar), numero_unidad_negocio, numero_establecimiento, tipo_moneda, cotizacion_moneda, incobrable)
        Dim asignaciones As New List(Of String)
        ' NUMERO_LOCAL and REGISTRO appear only in the WHERE. VALORES_CABECERA holds neither, so
        ' their parameter names cannot clash with a SET.
        Dim parametros As New List(Of Object) From {"@NUMERO_LOCAL", numero_local, "@REGISTRO", registro}
        For k As Integer = 0 To valores.Count \ 2 - 1
            ' Each pair becomes COL = @COL: "FECHA", d gives FECHA = @FECHA, with @FECHA bound to
            ' d.
            asignaciones.Add(CStr(valores(2 * k)) & " = @" & CStr(valores(2 * k)))
            parametros.Add("@" & CStr(valores(2 * k)))
            parametros.Add(valores(2 * k + 1))
        Next
        ' The key columns are never set. Columns that only INSERTAR writes (HOJA, ANULADO, F_ALTA,
        ' TERMINAL, VER, NUMERO2_HASTA and others) keep their stored values.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS SET " & String.Join(", ", asignaciones) & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", parametros.ToArray)
        ' When dataset_factura is Nothing, only the header changes, and the child rows and
        ' delivery-note balances stay as they were.
        If dataset_factura IsNot Nothing Then
            ' The same order as DELETE: -1, then delete the child rows, then rewrite them through
            ' GRABAR_HIJAS, which passes 1 after writing the new VENTAS_FACTURAS_REMITOS rows.
            oVENTAS_FACTURAS_REMITOS.SALDAR_COMPROBANTE(trs, numero_local, registro, -1)
            For Each tabla As String In TABLAS_HIJAS
                BORRAR_FILAS(trs, tabla, numero_local, registro)
            Next
            ' An empty prefix writes the real child tables, so GRABAR_HIJAS also calls
            ' SALDAR_COMPROBANTE with 1.
            GRABAR_HIJAS(trs, "", numero_local, registro, dataset_factura)
        End If
    End Sub

    ''' <summary>Column/value pairs of the voucher's header, as INSERT and UPDATE write them.</summary>
    Private Shared Function VALORES_CABECERA(tipo_regimen As Integer, tipo_forma_emision As Integer, fecha As Date, tipo_comprobante As Short, letra As String, numero1 As Integer, numero2 As Integer,
                                             numero_cliente As Integer, condicion_iva As Integer, tipo_documento As Integer, numero_documento As String, nombre As String, calle As String, numero_casa As String,
                                             piso As String, dpto As String, localidad As String, cp As String, codigo_provincia As Integer, pais As String, condicion_venta As Integer, tipo_concepto As Integer,
                                             fecha_desde As Date, fecha_hasta As Date, fecha_vence As Date, porcentaje_descuento As Decimal, importe_descuento As Decimal, importe_gravado As Decimal,
                                             importe_exento As Decimal, importe_no_gravado As Decimal, importe_iva As Decimal, importe_impuestos_internos As Decimal, importe_impuesto_iclygn As Decimal,
                                             importe_impuesto_th As Decimal, importe_percepcion_iva_no_categorizado As Decimal, importe_percepcion_iva As Decimal, importe_percepcion_iibb As Decimal,
                                             importe_percepcion_municipal As Decimal, importe_tasa_forestal As Decimal, importe_otros_tributos As Decimal, importe_total As Decimal, importe_contado As Decimal,
                                             redondeo_contable As Decimal, redondeo_fiscal As Decimal, descripcion As String, numero_vendedor As Integer, tipo_control_entrega As Integer, numero_almacen As Integer,
                                             numero_caei As String, fecha_vence_caei As Date, importe_pagado As Decimal, importe_otros_creditos As Decimal, numero_caja As Integer, numero_cierre_caja As Integer,
                                             numero_local_factura As Integer, registro_factura As Integer, registro_presupuesto As Integer, codigo_estado As Integer, tipo_evento_electronico As Integer,
                                             registro_primer_ejemplar As Integer, numero_unidad_negocio As Integer, numero_establecimiento As Integer, tipo_moneda As Integer, cotizacion_moneda As Decimal,
                                             incobrable As Boolean) As List(Of Object)
        ' Column name and value pairs, in the fixed layout INSERTAR and UPDATE read. CObj types
        ' each If as Object so that Nothing stays a null reference; without it, If(cond, Nothing,
        ' number) would give 0. A business unit of 0, and an establishment of 0 or Short.MinValue,
        ' are therefore passed as Nothing, and a rate of 0 is stored as 1. Nothing text becomes
        ' "". Only the customer, seller, referred voucher and quote numbers go through
        ' NUMERO_O_NULO.
        Return New List(Of Object) From {
            "TIPO_REGIMEN_FACTURACION", tipo_regimen, "TIPO_FORMA_EMISION", tipo_forma_emision, "FECHA", fecha, "TIPO_COMPROBANTE", tipo_comprobante, "LETRA", If(letra, ""),
            "NUMERO1", numero1, "NUMERO2", numero2, "NUMERO_CLIENTE", NUMERO_O_NULO(numero_cliente), "CONDICION_IVA", condicion_iva, "TIPO_DOCUMENTO", tipo_documento,
            "NUMERO_DOCUMENTO", If(numero_documento, ""), "NOMBRE", If(nombre, ""), "CALLE", If(calle, ""), "NUMERO_CASA", If(numero_casa, ""), "PISO", If(piso, ""), "DPTO", If(dpto, ""),
            "LOCALIDAD", If(localidad, ""), "CP", If(cp, ""), "CODIGO_PROVINCIA", codigo_provincia, "PAIS", If(pais, ""), "CONDICION_VENTA", condicion_venta, "TIPO_CONCEPTO_FE", tipo_concepto,
            "FECHA_DESDE", FECHA_O_NULO(fecha_desde), "FECHA_HASTA", FECHA_O_NULO(fecha_hasta), "FECHA_VENCE", FECHA_O_NULO(fecha_vence), "PORCENTAJE_DESCUENTO", porcentaje_descuento,
            "IMPORTE_DESCUENTO", importe_descuento, "IMPORTE_GRAVADO", importe_gravado, "IMPORTE_EXENTO", importe_exento, "IMPORTE_NO_GRAVADO", importe_no_gravado, "IMPORTE_IVA", importe_iva,
            "IMPORTE_IMPUESTOS_INTERNOS", importe_impuestos_internos, "IMPORTE_IMPUESTO_ICLYGN", importe_impuesto_iclygn, "IMPORTE_IMPUESTO_TH", importe_impuesto_th,
            "IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO", importe_percepcion_iva_no_categorizado, "IMPORTE_PERCEPCION_IVA", importe_percepcion_iva, "IMPORTE_PERCEPCION_IIBB", importe_percepcion_iibb,
            "IMPORTE_PERCEPCION_MUNICIPAL", importe_percepcion_municipal, "IMPORTE_TASA_FORESTAL", importe_tasa_forestal, "IMPORTE_OTROS_TRIBUTOS", importe_otros_tributos, "IMPORTE_TOTAL", importe_total,
            "IMPORTE_CONTADO", importe_contado, "REDONDEO_CONTABLE", redondeo_contable, "REDONDEO_FISCAL", redondeo_fiscal, "DESCRIPCION", If(descripcion, ""),
            "NUMERO_VENDEDOR", NUMERO_O_NULO(numero_vendedor), "TIPO_CONTROL_ENTREGA", tipo_control_entrega, "NUMERO_ALMACEN", numero_almacen, "NUMERO_CAEI", If(numero_caei, ""),
            "FECHA_VENCE_CAEI", FECHA_O_NULO(fecha_vence_caei), "IMPORTE_PAGADO", importe_pagado, "IMPORTE_OTROS_CREDITOS", importe_otros_creditos, "NUMERO_CAJA", numero_caja,
            "NUMERO_CIERRE_CAJA", numero_cierre_caja, "NUMERO_LOCAL_FACTURA", NUMERO_O_NULO(numero_local_factura), "REGISTRO_FACTURA", NUMERO_O_NULO(registro_factura),
            "REGISTRO_PRESUPUESTO", NUMERO_O_NULO(registro_presupuesto), "CODIGO_ESTADO", codigo_estado, "TIPO_EVENTO_ELECTRONICO", tipo_evento_electronico,
            "REGISTRO_PRIMER_EJEMPLAR", registro_primer_ejemplar, "NUMERO_UNIDAD_NEGOCIO", If(numero_unidad_negocio = 0, Nothing, CObj(numero_unidad_negocio)),
            "NUMERO_ESTABLECIMIENTO", If(numero_establecimiento = 0 OrElse numero_establecimiento = Short.MinValue, Nothing, CObj(numero_establecimiento)), "TIPO_MONEDA", tipo_moneda,
            "COTIZACION_MONEDA", If(cotizacion_moneda = 0, 1D, cotizacion_moneda), "INCOBRABLE", incobrable, "F_MODI", Date.Now, "USUARIO", If(USUARIO, "")}
    End Function

    ''' <summary>Writes the lines, taxes and links of a voucher.</summary>
    Friend Shared Sub GRABAR_HIJAS(ByVal trs As SqlClient.SqlTransaction, ByVal prefijo As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal dataset_factura As DataSetVENTAS_FACTURAS)
        ' With no dataset, no child rows are written, and INSERTAR leaves only the header.
        If dataset_factura Is Nothing Then Return
        ' Each table's rows are inserted under this local database and register by INSERTAR_FILAS.
        ' The queue and draft child tables are reached through the same prefix as their header.
        INSERTAR_FILAS(trs, prefijo & "VENTAS_FACTURAS_ITEMS", numero_local, registro, dataset_factura.VENTAS_FACTURAS_ITEMS)
        INSERTAR_FILAS(trs, prefijo & "VENTAS_FACTURAS_IMPUESTOS", numero_local, registro, dataset_factura.VENTAS_FACTURAS_IMPUESTOS)
        INSERTAR_FILAS(trs, prefijo & "VENTAS_FACTURAS_REMITOS", numero_local, registro, dataset_factura.VENTAS_FACTURAS_REMITOS)
        ' Sits right after the VENTAS_FACTURAS_REMITOS rows and runs only for the real tables.
        ' Queued and draft vouchers leave delivery-note balances alone until COPIAR_DESDE issues
        ' them into the real tables.
        If prefijo = "" Then oVENTAS_FACTURAS_REMITOS.SALDAR_COMPROBANTE(trs, numero_local, registro, 1)
        INSERTAR_FILAS(trs, prefijo & "VENTAS_FACTURAS_PEDIDOS", numero_local, registro, dataset_factura.VENTAS_FACTURAS_PEDIDOS)
        ' VENTAS_FACTURAS_FACTURAS and VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS follow the same
        ' pattern and have no balance step.
        INSERTAR_FILAS(trs, prefijo & "VENTAS_FACTURAS_FACTURAS", numero_local, registro, dataset_factura.VENTAS_FACTURAS_FACTURAS)
        INSERTAR_FILAS(trs, prefijo & "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS", numero_local, registro, dataset_factura.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS)
    End Sub

    ''' <summary>
    ''' Copies a queued voucher (COLA_VENTAS_FACTURAS, written while waiting for its electronic
    ''' authorisation) with its lines, taxes and links into VENTAS_FACTURAS under the next register
    ''' of numero_local, stamped with the CAE and its expiry, and returns that register. The queue
    ''' rows stay; the caller removes them.
    ''' </summary>
    Public Shared Function INSERT_FROM_COLA_VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro_cola As Integer, ByVal numero_caei As String,
                                                            ByVal fecha_vence_caei As Date, ByVal version As String) As Integer
        ' The same local database is source and destination, and the caller's transaction is used.
        ' Because numero_caei is not Nothing, COPIAR_DESDE also rewrites FECHA_VENCE_CAEI, VER,
        ' F_ALTA and F_MODI.
        Return COPIAR_DESDE(trs, "COLA_", "", numero_local, registro_cola, numero_local, numero_caei, fecha_vence_caei, version)
    End Function

    ''' <summary>
    ''' Issues a draft (BORRADOR_VENTAS_FACTURAS of this local database) as a voucher of point of sale
    ''' punto_venta with number numero_comprobante, in a transaction of its own; the draft stays.
    ''' tipo_actividad sets the lines' activity code from their items when they have none.
    ''' </summary>
    Public Shared Function INSERT_FROM_BORRADOR_VENTAS_FACTURAS(ByVal registro_borrador As Integer, ByVal punto_venta As Integer, ByVal numero_comprobante As Integer, ByVal tipo_actividad As mTiposGeneral.TiposActividadENUM) As Integer
        ' An empty prefix issues into the real VENTAS_FACTURAS tables.
        Return EMITIR_BORRADOR("", registro_borrador, punto_venta, numero_comprobante, tipo_actividad)
    End Function

    ''' <summary>INSERT_FROM_BORRADOR_VENTAS_FACTURAS into prefijo_destino & VENTAS_FACTURAS.</summary>
    Friend Shared Function EMITIR_BORRADOR(ByVal prefijo_destino As String, ByVal registro_borrador As Integer, ByVal punto_venta As Integer, ByVal numero_comprobante As Integer, ByVal tipo_actividad As mTiposGeneral.TiposActividadENUM) As Integer
        ' Opens its own connection and transaction, so this call commits independently of any
        ' transaction the caller holds.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' If any step throws before Commit, disposing the uncommitted transaction rolls it
            ' back, so neither the copy nor the renumbering is kept.
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                ' Nothing as the CAE skips COPIAR_DESDE's CAE update, so F_ALTA and F_MODI keep
                ' the draft's values. With the BORRADOR_ prefix, no treasury entry is copied.
                Dim registro As Integer = COPIAR_DESDE(trs, "BORRADOR_", prefijo_destino, P_NUMERO_LOCAL, registro_borrador, P_NUMERO_LOCAL, Nothing, Nothing, Nothing)
                ' NUMERO2_HASTA gets the same number, so the range covers one voucher: a draft
                ' issued as point of sale 3, number 1500, gets NUMERO1 3, NUMERO2 1500 and
                ' NUMERO2_HASTA 1500.
                EJECUTAR_VENTAS(trs, "UPDATE " & prefijo_destino & "VENTAS_FACTURAS SET NUMERO1 = @NUMERO1, NUMERO2 = @NUMERO2, NUMERO2_HASTA = @NUMERO2 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                         "@NUMERO1", punto_venta, "@NUMERO2", numero_comprobante, "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@REGISTRO", registro)
                Dim sin_actividad As New DataTable
                ' The SqlCommand is built on cn with trs, because SqlClient refuses to run a
                ' command without its connection's pending transaction. The lines selected are
                ' those whose CODIGO_ACTIVIDAD is NULL or empty.
                Using da As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT RENGLON, CODIGO FROM " & prefijo_destino & "VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO " &
                                                                                  "AND (CODIGO_ACTIVIDAD IS NULL OR CODIGO_ACTIVIDAD = '')", cn, trs))
                    ' PARAMETROS_VENTAS binds these pairs to the adapter's command; @REGISTRO_CUIT
                    ' is not among them.
                    PARAMETROS_VENTAS(da.SelectCommand, {"@NUMERO_LOCAL", P_NUMERO_LOCAL, "@REGISTRO", registro})
                    da.Fill(sin_actividad)
                End Using
                ' Each selected line gets the activity that SELECT_CODIGO_ACTIVIDAD returns for
                ' its item code and tipo_actividad, read inside trs. Lines that already had an
                ' activity keep it.
                For Each fila As DataRow In sin_actividad.Rows
                    EJECUTAR_VENTAS(trs, "UPDATE " & prefijo_destino & "VENTAS_FACTURAS_ITEMS SET CODIGO_ACTIVIDAD = @ACTIVIDAD WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                             "@ACTIVIDAD", oTABLA_ITEMS_VENTA.SELECT_CODIGO_ACTIVIDAD(fila("CODIGO").ToString, tipo_actividad, trs), "@NUMERO_LOCAL", P_NUMERO_LOCAL, "@REGISTRO", registro, "@RENGLON", fila("RENGLON"))
                Next
                ' The register is returned only after Commit succeeds.
                trs.Commit()
                Return registro
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Copies a voucher held in prefijo & VENTAS_FACTURAS (queue or draft) and its child rows into
    ''' VENTAS_FACTURAS with the next register of numero_local_destino; the columns both tables have
    ''' are copied. A CAE given replaces the stored one. A queued voucher's payments (its entry in
    ''' COLA_ASIENTOS_TESORERIA) become the voucher's treasury entry.
    ''' </summary>
    Friend Shared Function COPIAR_DESDE(ByVal trs As SqlClient.SqlTransaction, ByVal prefijo As String, ByVal prefijo_destino As String, ByVal numero_local_origen As Integer, ByVal registro_origen As Integer, ByVal numero_local_destino As Integer,
                                         ByVal numero_caei As String, ByVal fecha_vence_caei As Object, ByVal version As String) As Integer
        ' The source table. The callers in this class pass COLA_ or BORRADOR_ as prefijo.
        Dim origen As String = prefijo & TABLE_NAME
        ' Checks the source header inside trs before taking a register, so a missing row raises
        ' InvalidOperationException before anything is written.
        If CInt(VALOR_DOCUMENTO(origen, "COUNT(*)", numero_local_origen, registro_origen, trs)) = 0 Then
            Throw New InvalidOperationException("No existe el comprobante " & registro_origen & " en " & origen & ".")
        End If
        ' The destination register is taken once and shared by the header and every child row.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, prefijo_destino & TABLE_NAME, numero_local_destino)
        ' The header is copied first, then each child table in TABLAS_HIJAS order.
        For Each hija As String In {TABLE_NAME}.Concat(TABLAS_HIJAS)
            Dim tabla_origen As String = prefijo & hija
            Dim tabla As String = prefijo_destino & hija
            ' A table missing on either side is skipped without error, so a child table that does
            ' not exist for the queue or the drafts copies nothing.
            If Not EXISTE_TABLA(trs, tabla_origen) OrElse Not EXISTE_TABLA(trs, tabla) Then Continue For
            Dim destino As List(Of String) = COLUMNAS_TABLA(trs, tabla)
            ' Only columns present in both tables are copied, so a column that exists on one side
            ' only is left out instead of failing. NUMERO_LOCAL and REGISTRO are replaced by the
            ' new key. REGISTRO_PRIMER_EJEMPLAR is excluded because the source value names a
            ' source register. REGISTRO_CUIT is copied as it is.
            Dim comunes As List(Of String) = COLUMNAS_TABLA(trs, tabla_origen).Where(Function(c) destino.Contains(c) AndAlso c <> "NUMERO_LOCAL" AndAlso c <> "REGISTRO" AndAlso c <> "REGISTRO_PRIMER_EJEMPLAR").ToList
            ' For the header only, REGISTRO_PRIMER_EJEMPLAR is set to the new register when the
            ' destination has that column, which makes the copy its own first sheet.
            Dim extra_destino As String = If(hija = TABLE_NAME AndAlso destino.Contains("REGISTRO_PRIMER_EJEMPLAR"), ", REGISTRO_PRIMER_EJEMPLAR", "")
            Dim extra_origen As String = If(extra_destino <> "", ", @REGISTRO_NUEVO", "")
            ' INSERT ... SELECT copies every source row under the key in one statement. A queued
            ' voucher at local 1, register 8, with three lines becomes a header and three lines
            ' under local 1 and the new register, say 120.
            EJECUTAR_VENTAS(trs, "INSERT INTO " & tabla & " (" & String.Join(", ", comunes) & ", NUMERO_LOCAL, REGISTRO" & extra_destino & ") SELECT " & String.Join(", ", comunes) & ", @NUMERO_LOCAL_NUEVO, @REGISTRO_NUEVO" & extra_origen &
                     " FROM " & tabla_origen & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                     "@NUMERO_LOCAL_NUEVO", numero_local_destino, "@REGISTRO_NUEVO", registro, "@NUMERO_LOCAL", numero_local_origen, "@REGISTRO", registro_origen)
        Next
        ' Only queued vouchers have a COLA_ treasury entry to move; drafts (prefix BORRADOR_) skip
        ' this step.
        If prefijo = "COLA_" AndAlso EXISTE_TABLA(trs, "COLA_ASIENTOS_TESORERIA") Then
            ' The entry is found by movement type TABLA_COLA_FACTURAS and the source key. When
            ' several match, MAX takes the highest register.
            Dim asiento As Object = ESCALAR_VENTAS("SELECT MAX(REGISTRO) FROM COLA_ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_MOVIMIENTO = @TIPO AND NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL AND REGISTRO_MOVIMIENTO = @REGISTRO", trs,
                                                "@TIPO", CByte(mTiposGeneral.TiposMovimientosTesoreriaENUM.TABLA_COLA_FACTURAS), "@NUMERO_LOCAL", numero_local_origen, "@REGISTRO", registro_origen)
            ' The copy is retyped as a VENTAS_FACTURAS movement that points at the new register.
            ' The COLA_ entry itself stays where it is.
            If asiento IsNot Nothing Then COPIAR_ASIENTO(trs, "COLA_", prefijo_destino, numero_local_origen, CInt(asiento), numero_local_destino, mTiposGeneral.TiposMovimientosTesoreriaENUM.VENTAS_FACTURAS, registro)
        End If
        ' Delivery-note balances are adjusted only when the copy lands in the real tables.
        If prefijo_destino = "" Then oVENTAS_FACTURAS_REMITOS.SALDAR_COMPROBANTE(trs, numero_local_destino, registro, 1)
        ' With a CAE (the queue path), the copy receives it, its expiry and VER, and F_ALTA and
        ' F_MODI are set to now. Without one (the draft path), the values copied from the source
        ' stand.
        If numero_caei IsNot Nothing Then
            ' fecha_vence_caei is an Object so callers can pass Nothing. Only a Date reaches
            ' FECHA_O_NULO; anything else is passed as Nothing.
            EJECUTAR_VENTAS(trs, "UPDATE " & prefijo_destino & "VENTAS_FACTURAS SET NUMERO_CAEI = @CAE, FECHA_VENCE_CAEI = @VENCE, VER = @VER, F_ALTA = @F, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                     "@CAE", numero_caei, "@VENCE", If(TypeOf fecha_vence_caei Is Date, FECHA_O_NULO(CDate(fecha_vence_caei)), Nothing), "@VER", If(version, ""), "@F", Date.Now,
                     "@NUMERO_LOCAL", numero_local_destino, "@REGISTRO", registro)
        End If
        ' Returns the new register of the destination header, which the draft path then renumbers.
        Return registro
    End Function

    ''' <summary>Tables of a treasury entry that the invoice queue keeps under the prefix COLA_.</summary>
    Friend Shared ReadOnly TABLAS_ASIENTO As String() = {"ASIENTOS_TESORERIA", "ASIENTOS_TESORERIA_IMPUTACIONES", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", "ASIENTOS_TESORERIA_TARJETAS_DEBITO", "ASIENTOS_TESORERIA_TARJETAS_CREDITO", "ASIENTOS_TESORERIA_VALES_COMPRA"}

    ''' <summary>
    ''' Copies a treasury entry and its rows from prefijo & ASIENTOS_TESORERIA to prefijo_destino &
    ''' ASIENTOS_TESORERIA (the columns both tables have) under the next register of
    ''' numero_local_destino, pointing at the movement given; returns the new register.
    ''' </summary>
    Friend Shared Function COPIAR_ASIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal prefijo As String, ByVal prefijo_destino As String, ByVal numero_local_origen As Integer, ByVal registro_origen As Integer, ByVal numero_local_destino As Integer,
                                          ByVal tipo_movimiento As mTiposGeneral.TiposMovimientosTesoreriaENUM, ByVal registro_movimiento As Integer) As Integer
        ' A new register in the destination ASIENTOS_TESORERIA of numero_local_destino, shared by
        ' the header and every child row copied below.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, prefijo_destino & "ASIENTOS_TESORERIA", numero_local_destino)
        For Each hija As String In TABLAS_ASIENTO
            ' A table absent on either side is skipped.
            If Not EXISTE_TABLA(trs, prefijo & hija) OrElse Not EXISTE_TABLA(trs, prefijo_destino & hija) Then Continue For
            Dim destino As List(Of String) = COLUMNAS_TABLA(trs, prefijo_destino & hija)
            ' Columns present in both tables, minus NUMERO_LOCAL and REGISTRO, which the new key
            ' replaces.
            Dim comunes As String = String.Join(", ", COLUMNAS_TABLA(trs, prefijo & hija).Where(Function(c) destino.Contains(c) AndAlso c <> "NUMERO_LOCAL" AndAlso c <> "REGISTRO"))
            ' Copies every row of the source entry in each table, so imputations, cheques, cards
            ' and purchase vouchers follow their header under the new key.
            EJECUTAR_VENTAS(trs, "INSERT INTO " & prefijo_destino & hija & " (" & comunes & ", NUMERO_LOCAL, REGISTRO) SELECT " & comunes & ", @NUMERO_LOCAL_NUEVO, @REGISTRO_NUEVO FROM " & prefijo & hija &
                     " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                     "@NUMERO_LOCAL_NUEVO", numero_local_destino, "@REGISTRO_NUEVO", registro, "@NUMERO_LOCAL", numero_local_origen, "@REGISTRO", registro_origen)
        Next
        ' After the copy, the header is repointed: TIPO_MOVIMIENTO, NUMERO_LOCAL_MOVIMIENTO and
        ' REGISTRO_MOVIMIENTO take the destination local database and registro_movimiento,
        ' replacing the copied link to the queued voucher.
        EJECUTAR_VENTAS(trs, "UPDATE " & prefijo_destino & "ASIENTOS_TESORERIA SET TIPO_MOVIMIENTO = @TIPO, NUMERO_LOCAL_MOVIMIENTO = @NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO = @REGISTRO_MOVIMIENTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                 "@TIPO", CByte(tipo_movimiento), "@NUMERO_LOCAL_MOVIMIENTO", numero_local_destino, "@REGISTRO_MOVIMIENTO", registro_movimiento, "@NUMERO_LOCAL", numero_local_destino, "@REGISTRO", registro)
        ' Returns the register of the new entry; the source entry is left in place.
        Return registro
    End Function

    '----------------------------------------------------------------------------------------------
    ' Cost of goods sold
    '----------------------------------------------------------------------------------------------

    ''' <summary>First day of the month and first day of the next (the period's half-open date range).</summary>
    Private Shared Function PERIODO(ByVal anio As Integer, ByVal mes As Integer) As Date()
        ' New Date throws ArgumentOutOfRangeException for a month outside 1 to 12.
        Dim desde As New Date(anio, mes, 1)
        ' AddMonths handles the change of year: month 12 gives the first of December and the first
        ' of January of the next year. The queries use FECHA >= desde AND FECHA < hasta, so any
        ' time on the month's last day is included.
        Return {desde, desde.AddMonths(1)}
    End Function

    ''' <summary>
    ''' Books the cost of the goods sold by the point of sale (NUMERO1) in the month: one cost entry of
    ''' type Factura_ventas per line with an item of each voucher not voided, pointing back at the voucher
    ''' (NUMERO_LOCAL_MOVIMIENTO / REGISTRO_MOVIMIENTO), its quantity times the line's purchase price,
    ''' signed as the voucher type signs it (credit notes take the cost back), charged to registro_cuenta_costo.
    ''' DELETE_ASIENTOS_COSTOS first, so that a month booked again is not counted twice.
    ''' </summary>
    Public Shared Sub INSERT_ASIENTOS_COSTOS(ByVal trs As SqlClient.SqlTransaction, ByVal punto_venta As Integer, ByVal anio As Integer, ByVal mes As Integer, ByVal registro_cuenta_costo As Integer)
        Dim p() As Date = PERIODO(anio, mes)
        ' One row per voucher line of the point of sale (NUMERO1) in the month, from every sheet
        ' and voucher type. Voided vouchers, lines without an item code and lines with a zero or
        ' NULL quantity are left out. Rows come ordered by date, voucher and line, so entries are
        ' booked in that order. @REGISTRO_CUIT is passed to mDatosSQL.TABLA explicitly.
        Dim filas As DataTable = mDatosSQL.TABLA(trs, "SELECT VENTAS_FACTURAS.NUMERO_LOCAL, VENTAS_FACTURAS.REGISTRO, VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.LETRA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2, " &
                                                 "TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) AS SIGNO, VENTAS_FACTURAS_ITEMS.CODIGO, VENTAS_FACTURAS_ITEMS.DESCRIPCION, VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, " &
                                                 "VENTAS_FACTURAS_ITEMS.CANTIDAD, VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA FROM VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT " &
                                                 "AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE " &
                                                 "WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO1 = @PUNTO_VENTA AND VENTAS_FACTURAS.FECHA >= @DESDE AND VENTAS_FACTURAS.FECHA < @HASTA " &
                                                 "AND ISNULL(VENTAS_FACTURAS.ANULADO, 0) = 0 AND ISNULL(VENTAS_FACTURAS_ITEMS.CODIGO, '') <> '' AND ISNULL(VENTAS_FACTURAS_ITEMS.CANTIDAD, 0) <> 0 " &
                                                 "ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO_LOCAL, VENTAS_FACTURAS.REGISTRO, VENTAS_FACTURAS_ITEMS.RENGLON",
                                                 "@REGISTRO_CUIT", REGISTRO_CUIT, "@PUNTO_VENTA", punto_venta, "@DESDE", p(0), "@HASTA", p(1))
        For Each f As DataRow In filas.Rows
            ' The sign of the voucher type goes into the quantity, and the amount below inherits
            ' it: a credit note (SIGNO -1) for 3 units gives -3.
            Dim cantidad As Decimal = mDatosSQL.A_DECIMAL(f("SIGNO")) * mDatosSQL.A_DECIMAL(f("CANTIDAD"))
            ' The amount is the quantity times PRECIO_COMPRA, rounded to 2 decimals with
            ' Math.Round's default banker's rounding: -3 × 10.555 = -31.665 gives -31.66. Each
            ' entry carries the voucher's key, date, letter, numbers and type description.
            oASIENTOS_COSTOS_CONCEPTOS.INSERT_MOVIMIENTO(trs, TiposMovimientosAsientosCostosConceptosENUM.Factura_ventas, mDatosSQL.A_ENTERO(f("NUMERO_LOCAL")), mDatosSQL.A_ENTERO(f("REGISTRO")), mDatosSQL.A_FECHA(f("FECHA")),
                                                         mDatosSQL.A_TEXTO(f("LETRA")), mDatosSQL.A_ENTERO(f("NUMERO1")), mDatosSQL.A_ENTERO(f("NUMERO2")), mDatosSQL.A_TEXTO(f("DESCRIPCION_TIPO_COMPROBANTE")), Integer.MinValue, "",
                                                         registro_cuenta_costo, TiposConceptoCostoENUM.Sin_concepto, mDatosSQL.A_TEXTO(f("CODIGO")), mDatosSQL.A_TEXTO(f("DESCRIPCION")), mDatosSQL.A_TEXTO(f("UNIDAD_MEDIDA")),
                                                         cantidad, Math.Round(cantidad * mDatosSQL.A_DECIMAL(f("PRECIO_COMPRA")), 2))
        Next
    End Sub

    ''' <summary>Removes the cost-of-goods-sold entries (and their distributions) of the vouchers of the point of sale in the month, voided ones included.</summary>
    Public Shared Sub DELETE_ASIENTOS_COSTOS(ByVal trs As SqlClient.SqlTransaction, ByVal punto_venta As Integer, ByVal anio As Integer, ByVal mes As Integer)
        Dim p() As Date = PERIODO(anio, mes)
        ' Finds entries by the voucher they point at (NUMERO_LOCAL_MOVIMIENTO,
        ' REGISTRO_MOVIMIENTO), with movement type Factura_ventas and the voucher's current
        ' NUMERO1 and FECHA. There is no ANULADO filter. A voucher whose date changed after
        ' booking is found under its new month.
        Dim filas As DataTable = mDatosSQL.TABLA(trs, "SELECT ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL, ASIENTOS_COSTOS_CONCEPTOS.REGISTRO FROM ASIENTOS_COSTOS_CONCEPTOS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT " &
                                                 "AND VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL_MOVIMIENTO AND VENTAS_FACTURAS.REGISTRO = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_MOVIMIENTO " &
                                                 "WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_CONCEPTOS.TIPO_MOVIMIENTO = @TIPO AND VENTAS_FACTURAS.NUMERO1 = @PUNTO_VENTA AND VENTAS_FACTURAS.FECHA >= @DESDE AND VENTAS_FACTURAS.FECHA < @HASTA",
                                                 "@REGISTRO_CUIT", REGISTRO_CUIT, "@TIPO", CByte(TiposMovimientosAsientosCostosConceptosENUM.Factura_ventas), "@PUNTO_VENTA", punto_venta, "@DESDE", p(0), "@HASTA", p(1))
        For Each f As DataRow In filas.Rows
            ' Each entry is removed by its own key through oASIENTOS_COSTOS_CONCEPTOS.DELETE, one
            ' call per entry.
            oASIENTOS_COSTOS_CONCEPTOS.DELETE(trs, CByte(f("NUMERO_LOCAL")), CInt(f("REGISTRO")))
        Next
    End Sub

    ''' <summary>The item code of one line (VENTAS_FACTURAS_ITEMS) of the voucher; "" when the line or its code is missing.</summary>
    Public Shared Function SELECT_ITEMS_CODIGO(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        ' A line is named by local database, register and RENGLON. A Nothing result gives "".
        Dim o As Object = ESCALAR_VENTAS("SELECT CODIGO FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>The description of one line (VENTAS_FACTURAS_ITEMS) of the voucher; "" when the line is missing.</summary>
    Public Shared Function SELECT_ITEMS_DESCRIPCION(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        Dim o As Object = ESCALAR_VENTAS("SELECT DESCRIPCION FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>The unit-of-measure type of one line of the voucher; 0 when the line or its unit is missing.</summary>
    Public Shared Function SELECT_ITEMS_TIPO_UNIDAD_MEDIDA(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As Short
        ' CShort fits the SMALLINT type; a Nothing result gives 0.
        Dim o As Object = ESCALAR_VENTAS("SELECT TIPO_UNIDAD_MEDIDA FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        Return If(o Is Nothing, 0S, CShort(o))
    End Function

    ''' <summary>
    ''' The name of the unit of measure of one line of the voucher (TIPOS_UNIDAD_MEDIDA.DESCRIPCION of its
    ''' TIPO_UNIDAD_MEDIDA, else the UNIDAD_MEDIDA text stored on the line); "" when there is none.
    ''' </summary>
    Public Shared Function SELECT_ITEMS_DESCRIPCION_UNIDAD_MEDIDA(ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer) As String
        ' Thanks to the LEFT JOIN, ISNULL falls back to the line's own UNIDAD_MEDIDA text when
        ' TIPO_UNIDAD_MEDIDA is NULL or has no row in TIPOS_UNIDAD_MEDIDA.
        Dim o As Object = ESCALAR_VENTAS("SELECT ISNULL(TIPOS_UNIDAD_MEDIDA.DESCRIPCION, VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA) FROM VENTAS_FACTURAS_ITEMS " &
                                         "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = VENTAS_FACTURAS_ITEMS.TIPO_UNIDAD_MEDIDA " &
                                         "WHERE VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO AND VENTAS_FACTURAS_ITEMS.RENGLON = @RENGLON", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon)
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>Open balance of the voucher in its own currency: total less paid less other credits; 0 when it is missing.</summary>
    Public Shared Function SELECT_SALDO(ByVal numero_local As Integer, ByVal registro As Integer) As Decimal
        ' The balance is computed in SQL through V, unsigned and in the voucher's currency, with
        ' NULL amounts counted as 0: total 1000, paid 600 and other credits 100 give 300. SQL's
        ' MONTO_SALDO is the same difference times the sign and, for local-currency conversions,
        ' times the rate.
        Dim o As Object = V("ISNULL(IMPORTE_TOTAL, 0) - ISNULL(IMPORTE_PAGADO, 0) - ISNULL(IMPORTE_OTROS_CREDITOS, 0)", numero_local, registro)
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function
End Class
