''' <summary>
''' Customer receipts (RECIBOS, key REGISTRO_CUIT + REGISTRO). A receipt pays invoices
''' (RECIBOS_FACTURAS), purchase vouchers (RECIBOS_VALES_COMPRA) and other concepts, may leave an
''' advance on account (IMPORTE_PAGO_A_CUENTA) and may use earlier advances
''' (RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA). Saving, changing, voiding and deleting a receipt keep the
''' paid amounts of what it pays in step: VENTAS_FACTURAS.IMPORTE_PAGADO, VALES_COMPRA.IMPORTE_PAGADO
''' and the used part of the advances (RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADO).
''' </summary>
Public Class oRECIBOS

    ''' <summary>
    ''' Table name of the receipts header; the child tables are listed in HIJAS.
    ''' </summary>
    Public Const TABLE_NAME As String = "RECIBOS"

    ''' <summary>
    ''' Unlike the Z closings, the key has no NUMERO_LOCAL: registers are numbered per company
    ''' (REGISTRO_CUIT), as INSERT's MAX+1 shows. Most amount columns allow NULL, which is why SQL
    ''' and the readers wrap them in ISNULL or default them to 0.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The whole table definition is one multi-line literal run inside trs.
        EJECUTAR_VENTAS(trs, "
         CREATE TABLE RECIBOS (
         REGISTRO_CUIT INT NOT NULL,
         REGISTRO INT NOT NULL,
         TIPO_FORMA_EMISION TINYINT,
         FECHA DATETIME,
         NUMERO1 INT,
         NUMERO2 INT,
         CODIGO_IMPUTACION NVARCHAR(14),
         NUMERO_CLIENTE INT,
         NOMBRE NVARCHAR(100),
         TIPO_DOCUMENTO SMALLINT,
         NUMERO_DOCUMENTO NVARCHAR(20),
         CALLE NVARCHAR(50),
         NUMERO_CASA NVARCHAR(10),
         PISO NVARCHAR(10),
         DPTO NVARCHAR(10),
         LOCALIDAD NVARCHAR(50),
         CP NVARCHAR(10),
         CODIGO_PROVINCIA SMALLINT,
         DESCRIPCION NVARCHAR(200),
         IMPORTE_FACTURAS MONEY,
         IMPORTE_TIQUES MONEY,
         IMPORTE_VALES_COMPRA MONEY,
         IMPORTE_OTROS MONEY,
         IMPORTE_PAGO_A_CUENTA MONEY,
         IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA MONEY,
         IMPORTE_TOTAL MONEY,
         IMPORTE_PAGO_A_CUENTA_IMPUTADO MONEY,
         IMPORTE_RETENCIONES MONEY,
         IMPORTE_ADELANTO_CTACTE MONEY,
         IMPORTE_ADELANTO_DIFERENCIA_CAMBIO MONEY,
         TIPO_MONEDA TINYINT,
         COTIZACION_MONEDA MONEY,
         NUMERO_CAJA SMALLINT,
         NUMERO_CIERRE_CAJA INT,
         REGISTRO_CIERRES_CAJA INT,
         NUMERO_UNIDAD_NEGOCIO TINYINT,
         MAIL NVARCHAR(255),
         FECHA_MAIL DATETIME,
         ANULADO BIT,
         FECHA_ANULADO DATETIME,
         VENDEDOR_NUMERO_PROVEEDOR INT,
         VENDEDOR_COMISION_ADELANTO MONEY,
         VENDEDOR_COMISION_FACTURAS MONEY,
         VENDEDOR_COMISION_IMPUTACION_ADELANTOS MONEY,
         FLAG_ARCHIVAR BIT,
         VER NVARCHAR(20),
         BORRADO BIT,
         F_BORR DATETIME,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_RECIBOS PRIMARY KEY (REGISTRO_CUIT, REGISTRO))")
        ' Index on company and date, which serves lookups that filter receipts of one company by
        ' FECHA.
        EJECUTAR_VENTAS(trs, "CREATE INDEX IX_RECIBOS_FECHA ON RECIBOS (REGISTRO_CUIT, FECHA)")
    End Sub

    ''' <summary>
    ''' Receipts with their columns plus the advance's balance (SALDO_ADELANTO), the number as 00001-00000001 (NUMERO_RECIBO), the descriptions of the
    ''' cash box, business unit, account and commission supplier, DESCRIPCION_TIPO_DOCUMENTO and SIGNO_MONEDA. A conversion that
    ''' names the local currency (Pesos, A_PESOS ...) gives the amounts times COTIZACION_MONEDA; the
    ''' others (IMPORTE_ORIGINAL ...) keep the receipt's currency.
    ''' </summary>
    Public Shared Function SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.IMPORTE_ORIGINAL) As String
        ' For a local-currency conversion every amount gets the prefix
        ' "ISNULL(RECIBOS.COTIZACION_MONEDA, 1) * ". A receipt of 100 at rate 950 then reads
        ' 95000, and a NULL rate counts as 1. For other conversions the prefix is "", so stored
        ' amounts pass unchanged.
        Dim factor As String = If(A_MONEDA_LOCAL(tipo_conversion), "ISNULL(RECIBOS.COTIZACION_MONEDA, 1) * ", "")
        Dim columnas As New List(Of String)
        ' These columns are copied as stored and never scaled, including COTIZACION_MONEDA itself
        ' and TIPO_MONEDA.
        For Each c As String In {"REGISTRO_CUIT", "REGISTRO", "TIPO_FORMA_EMISION", "FECHA", "NUMERO1", "NUMERO2", "CODIGO_IMPUTACION", "NUMERO_CLIENTE", "NOMBRE", "TIPO_DOCUMENTO", "NUMERO_DOCUMENTO",
                                 "CALLE", "NUMERO_CASA", "PISO", "DPTO", "LOCALIDAD", "CP", "CODIGO_PROVINCIA", "DESCRIPCION", "TIPO_MONEDA", "COTIZACION_MONEDA", "NUMERO_CAJA", "NUMERO_CIERRE_CAJA",
                                 "REGISTRO_CIERRES_CAJA", "NUMERO_UNIDAD_NEGOCIO", "MAIL", "FECHA_MAIL", "ANULADO", "FECHA_ANULADO", "VENDEDOR_NUMERO_PROVEEDOR", "FLAG_ARCHIVAR", "VER", "BORRADO",
                                 "F_BORR", "F_ALTA", "F_MODI", "USUARIO"}
            ' Table-qualified, because the final SELECT also joins TIPOS_DOCUMENTO and
            ' TIPOS_MONEDA, which could share column names.
            columnas.Add("RECIBOS." & c)
        Next
        ' The amounts that take the conversion factor.
        For Each c As String In {"IMPORTE_FACTURAS", "IMPORTE_TIQUES", "IMPORTE_VALES_COMPRA", "IMPORTE_OTROS", "IMPORTE_PAGO_A_CUENTA", "IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", "IMPORTE_TOTAL",
                                 "IMPORTE_PAGO_A_CUENTA_IMPUTADO", "IMPORTE_RETENCIONES", "IMPORTE_ADELANTO_CTACTE", "IMPORTE_ADELANTO_DIFERENCIA_CAMBIO", "VENDEDOR_COMISION_ADELANTO",
                                 "VENDEDOR_COMISION_FACTURAS", "VENDEDOR_COMISION_IMPUTACION_ADELANTOS"}
            ' NULL becomes 0 before the factor is applied. Each result keeps its own column name
            ' as alias, so readers find IMPORTE_TOTAL and the rest under the same name in either
            ' conversion.
            columnas.Add(factor & "ISNULL(RECIBOS." & c & ", 0) AS " & c)
        Next
        ' Unused part of the receipt's own advance. IMPORTE_PAGO_A_CUENTA 500 with 320 already
        ' used by later receipts gives 180, scaled by the same factor.
        columnas.Add(factor & "(ISNULL(RECIBOS.IMPORTE_PAGO_A_CUENTA, 0) - ISNULL(RECIBOS.IMPORTE_PAGO_A_CUENTA_IMPUTADO, 0)) AS SALDO_ADELANTO")
        ' Pads to 5 and 8 digits: NUMERO1 3 and NUMERO2 45 give "00003-00000045". RIGHT keeps only
        ' the rightmost 5 or 8 digits of longer numbers.
        columnas.Add("RIGHT('00000' + LTRIM(STR(RECIBOS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(RECIBOS.NUMERO2)), 8) AS NUMERO_RECIBO")
        ' Correlated lookups scoped to the receipt's company. They give NULL when the code has no
        ' match, and a code matching two rows of the same company would make the query fail.
        columnas.Add("(SELECT TABLA_CAJAS.DESCRIPCION FROM TABLA_CAJAS WHERE TABLA_CAJAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = RECIBOS.NUMERO_CAJA) AS DESCRIPCION_CAJA")
        columnas.Add("(SELECT TABLA_UNIDADES_NEGOCIO.DESCRIPCION FROM TABLA_UNIDADES_NEGOCIO WHERE TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = RECIBOS.NUMERO_UNIDAD_NEGOCIO) AS DESCRIPCION_UNIDAD_NEGOCIO")
        columnas.Add("(SELECT TABLA_CUENTAS_CONTABLES.DESCRIPCION FROM TABLA_CUENTAS_CONTABLES WHERE TABLA_CUENTAS_CONTABLES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND TABLA_CUENTAS_CONTABLES.CODIGO = RECIBOS.CODIGO_IMPUTACION) AS DESCRIPCION_IMPUTACION_CONTABLE")
        columnas.Add("(SELECT TABLA_PROVEEDORES.NOMBRE FROM TABLA_PROVEEDORES WHERE TABLA_PROVEEDORES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = RECIBOS.VENDEDOR_NUMERO_PROVEEDOR) AS VENDEDOR_NOMBRE_PROVEEDOR")
        ' LEFT JOINs keep receipts whose document type or currency has no match, with a NULL
        ' description. These two lookup tables are joined on TIPO alone, without REGISTRO_CUIT.
        Return "SELECT " & String.Join(", ", columnas) & ", TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TIPOS_MONEDA.SIGNO AS SIGNO_MONEDA " &
               "FROM RECIBOS LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = RECIBOS.TIPO_DOCUMENTO LEFT JOIN TIPOS_MONEDA ON TIPOS_MONEDA.TIPO = RECIBOS.TIPO_MONEDA"
    End Function

    ''' <summary>
    ''' Returns exactly the text of SQL with the same conversion.
    ''' </summary>
    Public Shared Function get_SQL(Optional ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM = mTiposGeneral.TiposConversionMonetariaENUM.IMPORTE_ORIGINAL) As String
        Return SQL(tipo_conversion)
    End Function

    ''' <summary>True for the conversions that name the local currency.</summary>
    Friend Shared Function A_MONEDA_LOCAL(ByVal tipo_conversion As mTiposGeneral.TiposConversionMonetariaENUM) As Boolean
        ' Decides by the member's name, not its number. GetName returns Nothing for a value the
        ' enum does not define, which then counts as no conversion.
        Dim nombre As String = [Enum].GetName(GetType(mTiposGeneral.TiposConversionMonetariaENUM), tipo_conversion)
        ' The name is upper-cased first, so any casing of a listed name matches. Any member whose
        ' name is not listed keeps the receipt's currency.
        Return nombre IsNot Nothing AndAlso {"A_PESOS", "MONEDA_LOCAL", "MONEDALOCAL", "DESDELABASEAPESO", "DOLARES_ESTADOUNIDENSES_A_PESOS", "CONVERSIONLOCAL", "MONEDAPRINCIPAL", "PESOS"}.Contains(nombre.ToUpperInvariant)
    End Function

    '----------------------------------------------------------------------------------------------
    ' Reading
    '----------------------------------------------------------------------------------------------

    Private Shared Function V(ByVal columna As String, ByVal registro As Integer) As Object
        ' columna goes into the SQL text as is, which lets SELECT_SALDO_PAGO_A_CUENTA pass an
        ' expression instead of a column. It reads outside any transaction, so changes not yet
        ' committed in a caller's trs are not seen.
        Return ESCALAR_VENTAS("SELECT " & columna & " FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", Nothing, "@REGISTRO", registro)
    End Function

    ''' <summary>
    ''' Text reader; no value gives "".
    ''' </summary>
    Private Shared Function T(ByVal columna As String, ByVal registro As Integer) As String
        Dim o As Object = V(columna, registro)
        ' Any non-null value is turned into text with ToString.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    ''' <summary>
    ''' Numeric reader; no value gives 0, which several getters below convert to Short, Integer or
    ''' Byte.
    ''' </summary>
    Private Shared Function N(ByVal columna As String, ByVal registro As Integer) As Decimal
        Dim o As Object = V(columna, registro)
        ' Convert.ToDecimal handles the SMALLINT, INT, TINYINT and MONEY columns alike.
        Return If(o Is Nothing, 0D, Convert.ToDecimal(o))
    End Function

    ''' <summary>
    ''' Counts every receipt of the customer, including void (ANULADO) and BORRADO ones, since
    ''' nothing filters them out.
    ''' </summary>
    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    ''' <summary>Register of the receipt with that point of sale and number; 0 when none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal numero1 As Integer, ByVal numero2 As Integer) As Integer
        ' When several receipts share the same point of sale and number, MIN returns the lowest
        ' register.
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(REGISTRO) FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2", Nothing, "@NUMERO1", numero1, "@NUMERO2", numero2)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>
    ''' Reads outside the transaction; within a transaction the class uses SELECT_ANULADO_EN
    ''' instead.
    ''' </summary>
    Public Shared Function SELECT_ANULADO(ByVal registro As Integer) As Boolean
        Dim o As Object = V("ANULADO", registro)
        ' No value counts as not void.
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    ''' <summary>
    ''' No value gives Date.MinValue, the Date form of Nothing.
    ''' </summary>
    Public Shared Function SELECT_FECHA(ByVal registro As Integer) As Date
        Dim o As Object = V("FECHA", registro)
        ' The literal Nothing in this If takes the Date type.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_NOMBRE(ByVal registro As Integer) As String
        Return T("NOMBRE", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_CALLE(ByVal registro As Integer) As String
        Return T("CALLE", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_CASA(ByVal registro As Integer) As String
        Return T("NUMERO_CASA", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_PISO(ByVal registro As Integer) As String
        Return T("PISO", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_DPTO(ByVal registro As Integer) As String
        Return T("DPTO", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_DESCRIPCION(ByVal registro As Integer) As String
        Return T("DESCRIPCION", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_MAIL(ByVal registro As Integer) As String
        Return T("MAIL", registro)
    End Function

    ''' <summary>
    ''' Returns "" when empty.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_DOCUMENTO(ByVal registro As Integer) As String
        Return T("NUMERO_DOCUMENTO", registro)
    End Function

    ''' <summary>
    ''' Goes through the decimal reader, so no value gives 0.
    ''' </summary>
    Public Shared Function SELECT_TIPO_DOCUMENTO(ByVal registro As Integer) As Short
        ' Narrowed with CShort to match the SMALLINT column.
        Return CShort(N("TIPO_DOCUMENTO", registro))
    End Function

    ''' <summary>
    ''' No value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_NUMERO1(ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO1", registro))
    End Function

    ''' <summary>
    ''' No value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_NUMERO2(ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO2", registro))
    End Function

    ''' <summary>Integer.MinValue when the receipt has no customer.</summary>
    Public Shared Function SELECT_NUMERO_CLIENTE(ByVal registro As Integer) As Integer
        ' Read directly rather than through N, so an empty customer can be told apart from a
        ' customer numbered 0.
        Dim o As Object = V("NUMERO_CLIENTE", registro)
        ' The Integer.MinValue result for no customer is the same value
        ' UPDATE_VENDEDOR_NUMERO_PROVEEDOR and the writers pass through NUMERO_O_NULO.
        Return If(o Is Nothing, Integer.MinValue, CInt(o))
    End Function

    ''' <summary>
    ''' No value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_CAJA(ByVal registro As Integer) As Short
        Return CShort(N("NUMERO_CAJA", registro))
    End Function

    ''' <summary>
    ''' No value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_CIERRE_CAJA(ByVal registro As Integer) As Integer
        Return CInt(N("NUMERO_CIERRE_CAJA", registro))
    End Function

    ''' <summary>
    ''' Narrowed to Byte for the TINYINT column.
    ''' </summary>
    Public Shared Function SELECT_NUMERO_UNIDAD_NEGOCIO(ByVal registro As Integer) As Byte
        Return CByte(N("NUMERO_UNIDAD_NEGOCIO", registro))
    End Function

    ''' <summary>
    ''' With no currency stored, the receipt counts as PESOS.
    ''' </summary>
    Public Shared Function SELECT_TIPO_MONEDA(ByVal registro As Integer) As Byte
        Dim o As Object = V("TIPO_MONEDA", registro)
        ' Narrowed to Byte for the TINYINT column.
        Return If(o Is Nothing, CByte(mTiposGeneral.TiposMonedaENUM.PESOS), CByte(o))
    End Function

    ''' <summary>1 when the receipt stored no rate.</summary>
    Public Shared Function SELECT_COTIZACION_MONEDA(ByVal registro As Integer) As Decimal
        ' A missing or 0 rate reads as 1, so callers can multiply or divide by it without
        ' checking. VALORES_RECIBO also stores 1 in place of 0.
        Dim c As Decimal = N("COTIZACION_MONEDA", registro)
        Return If(c = 0, 1D, c)
    End Function

    ''' <summary>
    ''' Amount in the receipt's own currency, unconverted.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_TOTAL(ByVal registro As Integer) As Decimal
        Return N("IMPORTE_TOTAL", registro)
    End Function

    ''' <summary>
    ''' No value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_ADELANTO_CTACTE(ByVal registro As Integer) As Decimal
        Return N("IMPORTE_ADELANTO_CTACTE", registro)
    End Function

    ''' <summary>
    ''' The total this receipt applied from earlier advances.
    ''' </summary>
    Public Shared Function SELECT_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA(ByVal registro As Integer) As Decimal
        Return N("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", registro)
    End Function

    ''' <summary>Part of the receipt's advance not used yet by later receipts.</summary>
    Public Shared Function SELECT_SALDO_PAGO_A_CUENTA(ByVal registro As Integer) As Decimal
        ' Passes an expression as the column. With advance 500 and used 320 it returns 180; a NULL
        ' on either side counts as 0.
        Return N("ISNULL(IMPORTE_PAGO_A_CUENTA, 0) - ISNULL(IMPORTE_PAGO_A_CUENTA_IMPUTADO, 0)", registro)
    End Function

    ''' <summary>
    ''' No value reads as 0.
    ''' </summary>
    Public Shared Function SELECT_VENDEDOR_COMISION_ADELANTO(ByVal registro As Integer) As Decimal
        Return N("VENDEDOR_COMISION_ADELANTO", registro)
    End Function

    ''' <summary>
    ''' An empty agent reads as 0 here, not Integer.MinValue as for NUMERO_CLIENTE.
    ''' </summary>
    Public Shared Function SELECT_VENDEDOR_NUMERO_PROVEEDOR(ByVal registro As Integer) As Integer
        Return CInt(N("VENDEDOR_NUMERO_PROVEEDOR", registro))
    End Function

    '----------------------------------------------------------------------------------------------
    ' Changing
    '----------------------------------------------------------------------------------------------

    Private Shared Sub A(ByVal trs As SqlClient.SqlTransaction, ByVal columna As String, ByVal registro As Integer, ByVal valor As Object)
        ' One-column setter for the writers below. columna is placed in the SQL text as is. F_MODI
        ' and USUARIO are not stamped by this path.
        EJECUTAR_VENTAS(trs, "UPDATE RECIBOS SET " & columna & " = @VALOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@VALOR", valor, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_FECHA_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha As Date)
        ' Stores the date the receipt was mailed.
        A(trs, "FECHA_MAIL", registro, fecha)
    End Sub

    Public Shared Sub UPDATE_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal mail As String)
        ' A Nothing address is stored as "".
        A(trs, "MAIL", registro, If(mail, ""))
    End Sub

    Public Shared Sub UPDATE_IMPUTACION_CONTABLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal codigo_imputacion As String)
        ' A Nothing code is stored as "".
        A(trs, "CODIGO_IMPUTACION", registro, If(codigo_imputacion, ""))
    End Sub

    Public Shared Sub UPDATE_NUMERO_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_caja As Integer)
        ' Sets NUMERO_CAJA through the one-column setter.
        A(trs, "NUMERO_CAJA", registro, numero_caja)
    End Sub

    Public Shared Sub UPDATE_NUMERO_CIERRE_CAJA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_cierre_caja As Integer)
        ' Sets NUMERO_CIERRE_CAJA through the one-column setter.
        A(trs, "NUMERO_CIERRE_CAJA", registro, numero_cierre_caja)
    End Sub

    Public Shared Sub UPDATE_NUMERO_UNIDAD_NEGOCIO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_unidad_negocio As Integer)
        ' 0 is stored as 0 here, whereas VALORES_RECIBO turns 0 into Nothing.
        A(trs, "NUMERO_UNIDAD_NEGOCIO", registro, numero_unidad_negocio)
    End Sub

    Public Shared Sub UPDATE_NUMERO_CLIENTE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_cliente As Integer, ByVal nombre As String)
        ' Customer number and name change in one statement so they stay together. Here the number
        ' is not passed through NUMERO_O_NULO.
        EJECUTAR_VENTAS(trs, "UPDATE RECIBOS SET NUMERO_CLIENTE = @NUMERO_CLIENTE, NOMBRE = @NOMBRE WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                        "@NUMERO_CLIENTE", numero_cliente, "@NOMBRE", If(nombre, ""), "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_VENDEDOR_COMISION_ADELANTO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal importe As Decimal)
        ' Sets VENDEDOR_COMISION_ADELANTO through the one-column setter.
        A(trs, "VENDEDOR_COMISION_ADELANTO", registro, importe)
    End Sub

    Public Shared Sub UPDATE_VENDEDOR_COMISION_FACTURAS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal importe As Decimal)
        ' Sets VENDEDOR_COMISION_FACTURAS through the one-column setter.
        A(trs, "VENDEDOR_COMISION_FACTURAS", registro, importe)
    End Sub

    Public Shared Sub UPDATE_VENDEDOR_COMISION_IMPUTACION_ADELANTOS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal importe As Decimal)
        ' Sets VENDEDOR_COMISION_IMPUTACION_ADELANTOS through the one-column setter.
        A(trs, "VENDEDOR_COMISION_IMPUTACION_ADELANTOS", registro, importe)
    End Sub

    ''' <summary>Integer.MinValue removes the agent.</summary>
    Public Shared Sub UPDATE_VENDEDOR_NUMERO_PROVEEDOR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_proveedor As Integer)
        ' Passes the number through NUMERO_O_NULO before storing it.
        A(trs, "VENDEDOR_NUMERO_PROVEEDOR", registro, NUMERO_O_NULO(numero_proveedor))
    End Sub

    ''' <summary>Voids the receipt: what it paid is unpaid again and the advances it used are free again.</summary>
    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' The flag is read inside trs. A receipt already void returns here, so calling this twice
        ' does not take its amounts back twice. For example, a receipt paying 1000 of an invoice
        ' lowers that invoice's IMPORTE_PAGADO by 1000 once.
        If SELECT_ANULADO_EN(trs, registro) Then Return
        ' Runs while the receipt's rows are still stored, since APLICAR reads them to know what to
        ' take back.
        APLICAR(trs, registro, -1)
        ' One timestamp @F serves both FECHA_ANULADO and F_MODI.
        EJECUTAR_VENTAS(trs, "UPDATE RECIBOS SET ANULADO = 1, FECHA_ANULADO = @F, F_MODI = @F, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@USUARIO", If(USUARIO, ""), "@REGISTRO", registro)
    End Sub

    ''' <summary>Undoes UPDATE_ANULAR: the receipt pays again what it paid.</summary>
    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Only a void receipt is re-applied, so a second call does not add the amounts twice.
        If Not SELECT_ANULADO_EN(trs, registro) Then Return
        ' Re-applies the amounts from the rows still on file.
        APLICAR(trs, registro, 1)
        ' Clears FECHA_ANULADO together with the flag.
        EJECUTAR_VENTAS(trs, "UPDATE RECIBOS SET ANULADO = 0, FECHA_ANULADO = NULL, F_MODI = @F, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@USUARIO", If(USUARIO, ""), "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' Unlike SELECT_ANULADO, this reads through trs, so it sees changes made earlier in the same
    ''' transaction.
    ''' </summary>
    Private Shared Function SELECT_ANULADO_EN(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer) As Boolean
        ' Reads the flag through the caller's transaction.
        Dim o As Object = ESCALAR_VENTAS("SELECT ANULADO FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs, "@REGISTRO", registro)
        ' No value counts as not void.
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    ''' <summary>Deletes the receipt with its rows; what it paid is unpaid again (unless it was void).</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' A void receipt already had its amounts taken back by UPDATE_ANULAR, so only a live one
        ' is reversed. This must come before BORRAR_HIJAS, because APLICAR reads the child rows.
        If Not SELECT_ANULADO_EN(trs, registro) Then APLICAR(trs, registro, -1)
        ' Child rows go before the header.
        BORRAR_HIJAS(trs, registro)
        ' Removes the header row last.
        EJECUTAR_VENTAS(trs, "DELETE FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' The same four child tables GRABAR_HIJAS writes. Any new child table must be added to both
    ''' for delete and rewrite to stay in step.
    ''' </summary>
    Private Shared ReadOnly HIJAS As String() = {"RECIBOS_FACTURAS", "RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA", "RECIBOS_OTROS_CONCEPTOS", "RECIBOS_VALES_COMPRA"}

    ''' <summary>
    ''' Deletes all rows of every child table for this receipt.
    ''' </summary>
    Private Shared Sub BORRAR_HIJAS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Walks the four tables in HIJAS.
        For Each tabla As String In HIJAS
            ' Deletes by company and receipt register, the columns GRABAR_HIJAS fills from the
            ' key.
            EJECUTAR_VENTAS(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO", registro)
        Next
    End Sub

    ''' <summary>
    ''' Adds (signo 1) or takes back (signo -1) what the stored rows of the receipt pay: the invoices'
    ''' IMPORTE_PAGADO (the receipt's amount in the invoice's currency), the vouchers' IMPORTE_PAGADO
    ''' and the used part of the advances it applies.
    ''' </summary>
    Private Shared Sub APLICAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal signo As Integer)
        ' Invoice rows are loaded first, because each amount needs a currency conversion in .NET
        ' before it is added.
        Dim facturas As New DataTable
        ' The command runs on trs's connection and transaction, so it sees rows GRABAR_HIJAS has
        ' just written.
        Using da As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, IMPORTE, COTIZACION_MONEDA_FACTURA, COTIZACION_MONEDA_RECIBO FROM RECIBOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs.Connection, trs))
            ' Binds @REGISTRO on the select command; @REGISTRO_CUIT appears in its text without
            ' being in this list.
            PARAMETROS_VENTAS(da.SelectCommand, {"@REGISTRO", registro})
            ' Fills the table with this receipt's invoice rows.
            da.Fill(facturas)
        End Using
        ' One UPDATE per invoice row.
        For Each f As DataRow In facturas.Rows
            ' A NULL IMPORTE counts as 0. A receipt row of 100 at receipt rate 950 against an
            ' invoice at rate 1 becomes 95000.00.
            Dim importe As Decimal = IMPORTE_EN_MONEDA_FACTURA(CDec(If(IsDBNull(f("IMPORTE")), 0D, f("IMPORTE"))), f("COTIZACION_MONEDA_RECIBO"), f("COTIZACION_MONEDA_FACTURA"))
            ' ISNULL lets an invoice with no paid amount yet start from 0. With signo -1 the same
            ' 95000.00 is subtracted, so apply and take-back cancel while the rows are unchanged.
            EJECUTAR_VENTAS(trs, "UPDATE VENTAS_FACTURAS SET IMPORTE_PAGADO = ISNULL(IMPORTE_PAGADO, 0) + @IMPORTE WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                            "@IMPORTE", signo * importe, "@NUMERO_LOCAL", f("NUMERO_LOCAL_FACTURA"), "@REGISTRO", f("REGISTRO_FACTURA"))
        Next
        ' Vouchers are updated in one set-based statement with no currency conversion. The SUM
        ' collects every row of this receipt for the same voucher. The IN list limits the update
        ' to vouchers this receipt pays, so the SUM is never NULL for the rows it touches.
        EJECUTAR_VENTAS(trs, "UPDATE VALES_COMPRA SET IMPORTE_PAGADO = ISNULL(IMPORTE_PAGADO, 0) + @SIGNO * (SELECT SUM(RECIBOS_VALES_COMPRA.IMPORTE) FROM RECIBOS_VALES_COMPRA WHERE RECIBOS_VALES_COMPRA.REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT " &
                        "AND RECIBOS_VALES_COMPRA.REGISTRO_VALES_COMPRA = VALES_COMPRA.REGISTRO AND RECIBOS_VALES_COMPRA.REGISTRO = @REGISTRO) WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO IN " &
                        "(SELECT REGISTRO_VALES_COMPRA FROM RECIBOS_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO)", "@SIGNO", signo, "@REGISTRO", registro)
        ' Updates the other receipts whose advances this one uses (REGISTRO_RECIBO), not this
        ' receipt. If receipt 12 uses 300 of receipt 7's 500 advance, receipt 7's
        ' IMPORTE_PAGO_A_CUENTA_IMPUTADO rises by 300 and its SALDO_ADELANTO drops to 200; signo
        ' -1 restores it.
        EJECUTAR_VENTAS(trs, "UPDATE RECIBOS SET IMPORTE_PAGO_A_CUENTA_IMPUTADO = ISNULL(IMPORTE_PAGO_A_CUENTA_IMPUTADO, 0) + @SIGNO * (SELECT SUM(I.IMPORTE) FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA I " &
                        "WHERE I.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND I.REGISTRO_RECIBO = RECIBOS.REGISTRO AND I.REGISTRO = @REGISTRO) WHERE RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS.REGISTRO IN " &
                        "(SELECT REGISTRO_RECIBO FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO)", "@SIGNO", signo, "@REGISTRO", registro)
    End Sub

    ''' <summary>An amount of the receipt in the invoice's currency: times the receipt's rate, divided by the invoice's (a missing rate counts 1).</summary>
    Friend Shared Function IMPORTE_EN_MONEDA_FACTURA(ByVal importe As Decimal, ByVal cotizacion_recibo As Object, ByVal cotizacion_factura As Object) As Decimal
        ' Nothing, DBNull or 0 count as 1, so a missing rate leaves the amount unchanged rather
        ' than dividing by zero.
        Dim cr As Decimal = If(cotizacion_recibo Is Nothing OrElse IsDBNull(cotizacion_recibo) OrElse CDec(cotizacion_recibo) = 0, 1D, CDec(cotizacion_recibo))
        ' The invoice's rate is defaulted the same way.
        Dim cf As Decimal = If(cotizacion_factura Is Nothing OrElse IsDBNull(cotizacion_factura) OrElse CDec(cotizacion_factura) = 0, 1D, CDec(cotizacion_factura))
        ' Rounded to cents. Receipt 1000 at rate 1 against an invoice at 950 gives 1.0526…, stored
        ' as 1.05.
        Return Math.Round(importe * cr / cf, 2)
    End Function

    ''' <summary>
    ''' Saves a new receipt with the next register of the company, which it returns, writes the rows
    ''' of dataset_recibo under it and applies what it pays (see the class). The payments of
    ''' dataset_tesoreria and the IVA retention, when given, are written as its treasury entry (movement RECIBOS).
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_forma_emision As Integer, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal codigo_imputacion As String,
                                  ByVal numero_cliente As Integer, ByVal nombre As String, ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal calle As String, ByVal numero_casa As String,
                                  ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal descripcion As String,
                                  ByVal importe_facturas As Decimal, ByVal importe_tiques As Decimal, ByVal importe_vales_compra As Decimal, ByVal importe_otros As Decimal, ByVal importe_pago_a_cuenta As Decimal,
                                  ByVal importe_imputaciones_pagos_a_cuenta As Decimal, ByVal importe_total As Decimal, ByVal importe_retenciones As Decimal, ByVal importe_adelanto_ctacte As Decimal,
                                  ByVal importe_adelanto_diferencia_cambio As Decimal, ByVal tipo_moneda As Integer, ByVal cotizacion_moneda As Decimal, ByVal numero_caja As Integer, ByVal numero_cierre_caja As Integer,
                                  ByVal numero_unidad_negocio As Integer, ByVal mail As String, ByVal dataset_recibo As DataSetVENTAS_RECIBOS, ByVal dataset_tesoreria As DataSet,
                                  Optional ByVal retencion_iva As mTiposGeneral.TRetencionSufridaIVA = Nothing, Optional ByVal version As String = "") As Integer
        ' Next register for the company: MAX + 1 read inside trs, so the first receipt is 1.
        Dim registro As Integer = CInt(ESCALAR_VENTAS("SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", trs))
        ' Same pairs as UPDATE, so both write the same header columns.
        Dim valores As List(Of Object) = VALORES_RECIBO(tipo_forma_emision, fecha, numero1, numero2, codigo_imputacion, numero_cliente, nombre, tipo_documento, numero_documento, calle, numero_casa, piso, dpto, localidad, cp,
                                                 codigo_provincia, descripcion, importe_facturas, importe_tiques, importe_vales_compra, importe_otros, importe_pago_a_cuenta, importe_imputaciones_pagos_a_cuenta,
                                                 importe_total, importe_retenciones, importe_adelanto_ctacte, importe_adelanto_diferencia_cambio, tipo_moneda, cotizacion_moneda, numero_unidad_negocio)
        ' Fields set only at creation. The new receipt's own advance is unused (0), it is not
        ' void, and caja, cierre, mail and version are written here and not by UPDATE.
        valores.AddRange({"REGISTRO", registro, "IMPORTE_PAGO_A_CUENTA_IMPUTADO", 0D, "NUMERO_CAJA", numero_caja, "NUMERO_CIERRE_CAJA", numero_cierre_caja, "MAIL", If(mail, ""), "ANULADO", False,
                          "FLAG_ARCHIVAR", False, "VER", If(version, ""), "F_ALTA", Date.Now})
        ' Takes the names from the even positions of valores.
        Dim nombres As List(Of String) = Enumerable.Range(0, valores.Count \ 2).Select(Function(k) CStr(valores(2 * k))).ToList
        ' Column list and parameter list come from the same pair list, so they stay aligned.
        EJECUTAR_VENTAS(trs, "INSERT INTO RECIBOS (REGISTRO_CUIT, " & String.Join(", ", nombres) & ") VALUES (@REGISTRO_CUIT, " & String.Join(", ", nombres.Select(Function(x) "@" & x)) & ")", PARES(valores))
        ' Child rows are written before APLICAR because APLICAR reads them from the database; in
        ' the other order nothing would be applied.
        GRABAR_HIJAS(trs, registro, dataset_recibo)
        ' Applies what the receipt pays, using the child rows just written.
        APLICAR(trs, registro, 1)
        ' A treasury entry is written only when dataset_tesoreria is given. TryCast yields Nothing
        ' when the DataSet is not a DataSetASIENTOS_TESORERIA.
        If dataset_tesoreria IsNot Nothing Then oASIENTOS_TESORERIA.INSERT(trs, mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, CByte(P_NUMERO_LOCAL), registro, Short.MinValue, fecha, "REC", "X", numero1, numero2, numero_cliente, Integer.MinValue,
                                   CShort(tipo_documento), numero_documento, nombre, descripcion, importe_total, CShort(tipo_moneda), cotizacion_moneda, CShort(numero_caja), numero_cierre_caja, TryCast(dataset_tesoreria, DataSetASIENTOS_TESORERIA), retencion_iva)
        ' Returns the register computed at the start.
        Return registro
    End Function

    ''' <summary>
    ''' Rewrites a receipt: what its old rows paid is taken back, its rows are replaced with those of
    ''' dataset_recibo and applied again. IMPORTE_PAGO_A_CUENTA_IMPUTADO is the part of its own advance
    ''' that later receipts already used. Its treasury entry takes the payments of dataset_tesoreria.
    ''' </summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer,
                             ByVal codigo_imputacion As String, ByVal numero_cliente As Integer, ByVal nombre As String, ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal calle As String,
                             ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal descripcion As String,
                             ByVal importe_facturas As Decimal, ByVal importe_tiques As Decimal, ByVal importe_vales_compra As Decimal, ByVal importe_otros As Decimal, ByVal importe_pago_a_cuenta As Decimal,
                             ByVal importe_imputaciones_pagos_a_cuenta As Decimal, ByVal importe_total As Decimal, ByVal importe_pago_a_cuenta_imputado As Decimal, ByVal importe_retenciones As Decimal,
                             ByVal importe_adelanto_ctacte As Decimal, ByVal importe_adelanto_diferencia_cambio As Decimal, ByVal tipo_moneda As Integer, ByVal cotizacion_moneda As Decimal,
                             ByVal numero_unidad_negocio As Integer, ByVal dataset_recibo As DataSetVENTAS_RECIBOS, ByVal dataset_tesoreria As DataSet,
                             Optional ByVal retencion_iva As mTiposGeneral.TRetencionSufridaIVA = Nothing)
        ' The flag is read inside trs before anything changes, and governs both the take-back and
        ' the re-apply.
        Dim anulado As Boolean = SELECT_ANULADO_EN(trs, registro)
        ' Old amounts are taken back from the rows still stored. A void receipt skips this here
        ' and skips the re-apply below, so it stays unapplied.
        If Not anulado Then APLICAR(trs, registro, -1)
        ' Same pairs as INSERT.
        Dim valores As List(Of Object) = VALORES_RECIBO(tipo_forma_emision, fecha, numero1, numero2, codigo_imputacion, numero_cliente, nombre, tipo_documento, numero_documento, calle, numero_casa, piso, dpto, localidad, cp,
                                                 codigo_provincia, descripcion, importe_facturas, importe_tiques, importe_vales_compra, importe_otros, importe_pago_a_cuenta, importe_imputaciones_pagos_a_cuenta,
                                                 importe_total, importe_retenciones, importe_adelanto_ctacte, importe_adelanto_diferencia_cambio, tipo_moneda, cotizacion_moneda, numero_unidad_negocio)
        ' The used part of the receipt's own advance is written as passed in, not reset, so later
        ' receipts' use of it is kept.
        valores.AddRange({"IMPORTE_PAGO_A_CUENTA_IMPUTADO", importe_pago_a_cuenta_imputado})
        ' Builds "COL = @COL" for each pair, so the SET list and the parameters come from the same
        ' names.
        Dim asignaciones As IEnumerable(Of String) = Enumerable.Range(0, valores.Count \ 2).Select(Function(k) CStr(valores(2 * k)) & " = @" & CStr(valores(2 * k)))
        ' Turns the pairs into "@COL", value.
        Dim parametros As List(Of Object) = PARES(valores).ToList
        ' Adds the register that the WHERE clause addresses.
        parametros.AddRange({"@REGISTRO", registro})
        ' Rewrites the header row in one statement.
        EJECUTAR_VENTAS(trs, "UPDATE RECIBOS SET " & String.Join(", ", asignaciones) & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", parametros.ToArray)
        ' When dataset_recibo is Nothing the old rows stay and are re-applied unchanged, which
        ' nets to no change in what they pay.
        If dataset_recibo IsNot Nothing Then
            ' Old rows are removed before the new ones are written.
            BORRAR_HIJAS(trs, registro)
            ' Writes the new child rows under the same register.
            GRABAR_HIJAS(trs, registro, dataset_recibo)
        End If
        ' Applies what the new rows pay.
        If Not anulado Then APLICAR(trs, registro, 1)
        ' 0 when no dataset is given or no entry exists. UPDATE then leaves treasury untouched and
        ' never creates an entry.
        Dim asiento As Integer = If(dataset_tesoreria Is Nothing, 0, oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, CByte(P_NUMERO_LOCAL), registro))
        ' Only an existing treasury entry is updated.
        If asiento <> 0 Then
            ' Passes the same receipt data as INSERT does, addressed by the entry found above.
            oASIENTOS_TESORERIA.UPDATE(trs, CByte(P_NUMERO_LOCAL), asiento, mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, CByte(P_NUMERO_LOCAL), registro, Short.MinValue, fecha, "REC", "X", numero1, numero2, numero_cliente, Integer.MinValue,
                                       CShort(tipo_documento), numero_documento, nombre, descripcion, importe_total, CShort(tipo_moneda), cotizacion_moneda, TryCast(dataset_tesoreria, DataSetASIENTOS_TESORERIA), retencion_iva)
        End If
    End Sub

    Private Shared Function PARES(ByVal valores As List(Of Object)) As Object()
        ' Collects the parameter list as it is built.
        Dim p As New List(Of Object)
        ' Runs once per name/value pair.
        For k As Integer = 0 To valores.Count \ 2 - 1
            ' The name at an even position, with @ in front.
            p.Add("@" & CStr(valores(2 * k)))
            ' The value that follows its name.
            p.Add(valores(2 * k + 1))
        Next
        ' Returned as an array.
        Return p.ToArray
    End Function

    ''' <summary>
    ''' Header pairs shared by INSERT and UPDATE. Null strings become "", a 0 rate becomes 1, a
    ''' business unit of 0 becomes Nothing, the customer goes through NUMERO_O_NULO, and F_MODI and
    ''' USUARIO are stamped on every write.
    ''' </summary>
    Private Shared Function VALORES_RECIBO(tipo_forma_emision As Integer, fecha As Date, numero1 As Integer, numero2 As Integer, codigo_imputacion As String, numero_cliente As Integer, nombre As String,
                                    tipo_documento As Integer, numero_documento As String, calle As String, numero_casa As String, piso As String, dpto As String, localidad As String, cp As String,
                                    codigo_provincia As Integer, descripcion As String, importe_facturas As Decimal, importe_tiques As Decimal, importe_vales_compra As Decimal, importe_otros As Decimal,
                                    importe_pago_a_cuenta As Decimal, importe_imputaciones_pagos_a_cuenta As Decimal, importe_total As Decimal, importe_retenciones As Decimal, importe_adelanto_ctacte As Decimal,
                                    importe_adelanto_diferencia_cambio As Decimal, tipo_moneda As Integer, cotizacion_moneda As Decimal, numero_unidad_negocio As Integer) As List(Of Object)
        ' Name/value pairs in a flat list; the pairing, not the order, is what INSERT and UPDATE
        ' rely on.
        Return New List(Of Object) From {
            "TIPO_FORMA_EMISION", tipo_forma_emision, "FECHA", fecha, "NUMERO1", numero1, "NUMERO2", numero2, "CODIGO_IMPUTACION", If(codigo_imputacion, ""),
            "NUMERO_CLIENTE", NUMERO_O_NULO(numero_cliente), "NOMBRE", If(nombre, ""), "TIPO_DOCUMENTO", tipo_documento, "NUMERO_DOCUMENTO", If(numero_documento, ""), "CALLE", If(calle, ""),
            "NUMERO_CASA", If(numero_casa, ""), "PISO", If(piso, ""), "DPTO", If(dpto, ""), "LOCALIDAD", If(localidad, ""), "CP", If(cp, ""), "CODIGO_PROVINCIA", codigo_provincia,
            "DESCRIPCION", If(descripcion, ""), "IMPORTE_FACTURAS", importe_facturas, "IMPORTE_TIQUES", importe_tiques, "IMPORTE_VALES_COMPRA", importe_vales_compra, "IMPORTE_OTROS", importe_otros,
            "IMPORTE_PAGO_A_CUENTA", importe_pago_a_cuenta, "IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", importe_imputaciones_pagos_a_cuenta, "IMPORTE_TOTAL", importe_total,
            "IMPORTE_RETENCIONES", importe_retenciones, "IMPORTE_ADELANTO_CTACTE", importe_adelanto_ctacte, "IMPORTE_ADELANTO_DIFERENCIA_CAMBIO", importe_adelanto_diferencia_cambio,
            "TIPO_MONEDA", tipo_moneda, "COTIZACION_MONEDA", If(cotizacion_moneda = 0, 1D, cotizacion_moneda),
            "NUMERO_UNIDAD_NEGOCIO", If(numero_unidad_negocio = 0, Nothing, CObj(numero_unidad_negocio)), "F_MODI", Date.Now, "USUARIO", If(USUARIO, "")}
    End Function

    ''' <summary>Writes the rows of the receipt's typed DataSet (numbering lines without RENGLON).</summary>
    Private Shared Sub GRABAR_HIJAS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal ds As DataSetVENTAS_RECIBOS)
        ' Nothing written when no DataSet is given.
        If ds Is Nothing Then Return
        ' The four child tables, in a fixed order. The first is cast to DataTable so the array is
        ' typed as DataTable.
        For Each tabla As DataTable In {CType(ds.RECIBOS_FACTURAS, DataTable), ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA, ds.RECIBOS_OTROS_CONCEPTOS, ds.RECIBOS_VALES_COMPRA}
            ' Reads the destination table's columns inside trs.
            Dim destino As List(Of String) = COLUMNAS_TABLA(trs, tabla.TableName)
            ' Only columns present in both the DataSet and the table are written, matched in upper
            ' case. REGISTRO_CUIT and REGISTRO are excluded because they come from the receipt's
            ' key. Extra DataSet columns are ignored.
            Dim comunes As List(Of String) = tabla.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpperInvariant).Where(Function(c) destino.Contains(c) AndAlso c <> "REGISTRO_CUIT" AndAlso c <> "REGISTRO").ToList
            ' Line counter, restarted for each table.
            Dim renglon As Integer = 0
            ' Goes through every row of the current table.
            For Each fila As DataRow In tabla.Rows
                ' Skips rows marked deleted or detached, since a deleted row's current values
                ' cannot be read. They also do not advance the line count.
                If fila.RowState = DataRowState.Deleted OrElse fila.RowState = DataRowState.Detached Then Continue For
                ' Counts live rows only.
                renglon += 1
                ' Each row starts its parameter list with the receipt's register.
                Dim p As New List(Of Object) From {"@REGISTRO", registro}
                ' Binds each shared column of the row.
                For Each c As String In comunes
                    ' DataRow lookup falls back to a case-insensitive match, so the upper-cased
                    ' name still finds the column.
                    Dim v As Object = fila(c)
                    ' A RENGLON that is NULL or 0 takes the running count, so three new rows
                    ' without one get 1, 2 and 3. A row's own non-zero RENGLON is kept as is.
                    If c = "RENGLON" AndAlso (IsDBNull(v) OrElse CInt(v) = 0) Then v = renglon
                    ' Adds the parameter name for this column.
                    p.Add("@" & c)
                    ' DBNull is passed as Nothing.
                    p.Add(If(IsDBNull(v), Nothing, v))
                Next
                ' One INSERT per row, with REGISTRO_CUIT and REGISTRO first and then the shared
                ' columns in the same order as their parameters.
                EJECUTAR_VENTAS(trs, "INSERT INTO " & tabla.TableName & " (REGISTRO_CUIT, REGISTRO, " & String.Join(", ", comunes) & ") VALUES (@REGISTRO_CUIT, @REGISTRO, " & String.Join(", ", comunes.Select(Function(c) "@" & c)) & ")", p.ToArray)
            Next
        Next
    End Sub
End Class
