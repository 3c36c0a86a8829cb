''' <summary>
''' Purchase invoices, notes and settlements (COMPRAS_FACTURAS) with their lines and links, written
''' together from a DataSetCOMPRAS_FACTURAS: lines (COMPRAS_FACTURAS_ITEMS), other taxes
''' (COMPRAS_FACTURAS_IMPUESTOS), purchase orders, receptions and weighbridge tickets they settle.
''' The balance of an invoice is IMPORTE_TOTAL - IMPORTE_PAGADO (what payment orders have paid).
''' Keys come from the company's MAX(REGISTRO) + 1.
''' </summary>
Public Class oCOMPRAS_FACTURAS

    ''' <summary>
    ''' The invoices with the description, short description and sign of their voucher type, the short
    ''' and full description of their IVA condition, the description of their document type, sale condition,
    ''' province, form of issue, delivery control and warehouse, the latest payment order that pays them
    ''' (number and date) and the weighbridge ticket they settle (the first where several are); wrapped as a derived table named COMPRAS_FACTURAS so callers add their own WHERE.
    ''' </summary>
    Public Const SQL As String = "SELECT * FROM (SELECT COMPRAS_FACTURAS.*, TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_CONDICION_IVA, ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) AS SIGNO, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PAGADO AS IMPORTE_SALDO, COMPRAS_FACTURAS.IMPORTE_TOTAL AS MONTO_TOTAL, TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, (SELECT TIPOS_CONDICION_VENTA.DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPOS_CONDICION_VENTA.TIPO = COMPRAS_FACTURAS.CONDICION_VENTA) AS DESCRIPCION_CONDICION_VENTA, (SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = COMPRAS_FACTURAS.CODIGO_JURISDICCION) AS NOMBRE_PROVINCIA, (SELECT TIPOS_FORMA_EMISION_FACTURA_COMPRA.DESCRIPCION FROM TIPOS_FORMA_EMISION_FACTURA_COMPRA WHERE TIPOS_FORMA_EMISION_FACTURA_COMPRA.TIPO = COMPRAS_FACTURAS.TIPO_FORMA_EMISION) AS DESCRIPCION_TIPO_FORMA_EMISION, (SELECT TOP 1 'X ' + RIGHT('00000' + LTRIM(STR(ORDENES_PAGO.NUMERO1)), 5) + RIGHT('00000000' + LTRIM(STR(ORDENES_PAGO.NUMERO2)), 8) FROM ORDENES_PAGO_FACTURAS INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO AND ORDENES_PAGO.ANULADO = 0 ORDER BY ORDENES_PAGO.FECHA DESC, ORDENES_PAGO.REGISTRO DESC) AS NUMERO_ORDEN_PAGO, (SELECT TOP 1 ORDENES_PAGO.FECHA FROM ORDENES_PAGO_FACTURAS INNER JOIN ORDENES_PAGO ON ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO AND ORDENES_PAGO.ANULADO = 0 ORDER BY ORDENES_PAGO.FECHA DESC, ORDENES_PAGO.REGISTRO DESC) AS FECHA_ORDEN_PAGO, (SELECT MIN(RIGHT('00000' + LTRIM(STR(TIQUES_BASCULA.NUMERO_BASCULA)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(TIQUES_BASCULA.NUMERO_TIQUE)), 8)) FROM COMPRAS_FACTURAS_TIQUES_BASCULA INNER JOIN TIQUES_BASCULA ON TIQUES_BASCULA.REGISTRO_CUIT = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT AND TIQUES_BASCULA.REGISTRO = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_TIQUE_BASCULA WHERE COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO = COMPRAS_FACTURAS.REGISTRO) AS TIQUES_BASCULA, (SELECT TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA WHERE TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.TIPO = COMPRAS_FACTURAS.TIPO_CONTROL_ENTREGA) AS DESCRIPCION_TIPO_CONTROL_ENTREGA, (SELECT TABLA_ALMACENES.DESCRIPCION FROM TABLA_ALMACENES WHERE TABLA_ALMACENES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = COMPRAS_FACTURAS.NUMERO_ALMACEN) AS DESCRIPCION_ALMACEN FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_FACTURAS.TIPO_DOCUMENTO LEFT JOIN TIPOS_CONDICION_IVA_EMPRESA ON TIPOS_CONDICION_IVA_EMPRESA.TIPO = COMPRAS_FACTURAS.CONDICION_IVA) AS COMPRAS_FACTURAS"

    ''' <summary>
    ''' Creates the purchase voucher header table inside the caller's transaction. The primary key
    ''' is (REGISTRO_CUIT, REGISTRO), so a REGISTRO is unique only within one company. All money
    ''' columns except four REAL ones are MONEY NOT NULL DEFAULT 0, so an amount left out of an
    ''' INSERT is stored as 0 rather than NULL.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE COMPRAS_FACTURAS (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            TIPO_FORMA_EMISION TINYINT,
            FECHA DATETIME,
            FECHA_CONTABLE DATETIME,
            TIPO_COMPROBANTE SMALLINT,
            LETRA NVARCHAR(1),
            NUMERO1 INT,
            NUMERO2 INT,
            TIPO_INTERNO TINYINT,
            NUMERO_PROVEEDOR INT,
            CONDICION_IVA INT,
            TIPO_DOCUMENTO SMALLINT,
            NUMERO_DOCUMENTO NVARCHAR(20),
            NOMBRE NVARCHAR(50),
            CODIGO_JURISDICCION SMALLINT,
            NUMERO_INSCIIBB NVARCHAR(20),
            CONDICION_VENTA INT,
            FECHA_VENCE DATE,
            IMPORTE_GRAVADO MONEY NOT NULL DEFAULT 0,
            IMPORTE_EXENTO MONEY NOT NULL DEFAULT 0,
            IMPORTE_NO_GRAVADO MONEY NOT NULL DEFAULT 0,
            IMPORTE_IVA MONEY NOT NULL DEFAULT 0,
            IMPORTE_IVA_COMPUTABLE MONEY NOT NULL DEFAULT 0,
            IMPORTE_IMPUESTOS_INTERNOS MONEY NOT NULL DEFAULT 0,
            IMPORTE_IMPUESTO_ICLYGN REAL NOT NULL DEFAULT 0,
            IMPORTE_IMPUESTO_TH REAL NOT NULL DEFAULT 0,
            IMPORTE_PERCEPCION_IVA MONEY NOT NULL DEFAULT 0,
            IMPORTE_PERCEPCION_NACIONAL MONEY NOT NULL DEFAULT 0,
            IMPORTE_PERCEPCION_IIBB MONEY NOT NULL DEFAULT 0,
            IMPORTE_PERCEPCION_MUNICIPAL MONEY NOT NULL DEFAULT 0,
            IMPORTE_PAGO_A_CUENTA_IVA MONEY NOT NULL DEFAULT 0,
            IMPORTE_OTROS_TRIBUTOS MONEY NOT NULL DEFAULT 0,
            IMPORTE_TOTAL MONEY NOT NULL DEFAULT 0,
            IMPORTE_PAGADO MONEY NOT NULL DEFAULT 0,
            IMPORTE_OTROS_CREDITOS MONEY NOT NULL DEFAULT 0,
            CODIGO_REGIMEN_PERCEPCION_IVA SMALLINT,
            DESCRIPCION NVARCHAR(255),
            TIPO_CONTROL_ENTREGA TINYINT,
            NUMERO_ALMACEN SMALLINT,
            CAE NVARCHAR(14),
            FECHA_VENCE_CAEI DATETIME,
            CODIGO_ADUANA SMALLINT,
            CODIGO_DESTINACION NVARCHAR(10),
            NUMERO_DESPACHO NVARCHAR(20),
            CUIT_CORREDOR NVARCHAR(11),
            DENOMINACION_CORREDOR NVARCHAR(30),
            IMPORTE_IVA_COMISION REAL NOT NULL DEFAULT 0,
            INCLUIR_SF160 BIT NOT NULL DEFAULT 1,
            SOLICITAR_REINTEGRO_IVA REAL NOT NULL DEFAULT 0,
            TIPO_MONEDA SMALLINT,
            COTIZACION_MONEDA MONEY,
            NUMERO_ESTABLECIMIENTO INT,
            TIPO_CONCEPTO_FE INT,
            ANULADO BIT NOT NULL DEFAULT 0,
            FECHA_ANULADO DATETIME,
            BORRADO BIT NOT NULL DEFAULT 0,
            F_BORR DATETIME,
            FLAG_ARCHIVAR BIT,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_COMPRAS_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
        ' Supports the per-company searches by accounting date range. It leads with REGISTRO_CUIT
        ' because every query in this class filters by company first.
        mDatosSQL.EJECUTAR(trs, "CREATE INDEX IX_COMPRAS_FACTURAS_FECHA_CONTABLE ON COMPRAS_FACTURAS (REGISTRO_CUIT, FECHA_CONTABLE)")
    End Sub

    '----------------------------------------------------------------------------------------------
    ' Reading
    '----------------------------------------------------------------------------------------------

    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer) As Object
        ' Reads a single column of one voucher of the current company (mDB.REGISTRO_CUIT) and
        ' passes Nothing as the transaction. The column name is concatenated into the SQL text, so
        ' only the fixed column names of the getters below are passed here. The result is the raw
        ' scalar, and the getters convert it with the mDatosSQL helpers.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Function

    ''' <summary>
    ''' Each SELECT_ getter from here down makes one round trip through VALOR and converts the
    ''' value. A screen that needs several fields of the same voucher pays one query per field; the
    ''' SQL constant fetches them all at once.
    ''' </summary>
    Public Shared Function SELECT_ANULADO(ByVal registro As Integer) As Boolean
        Return mDatosSQL.A_BOOLEANO(VALOR("ANULADO", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_TOTAL(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_TOTAL", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_PAGADO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_PAGADO", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_GRAVADO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_GRAVADO", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_NO_GRAVADO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_NO_GRAVADO", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_EXENTO(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_EXENTO", registro))
    End Function

    Public Shared Function SELECT_IMPORTE_IVA(ByVal registro As Integer) As Decimal
        Return mDatosSQL.A_DECIMAL(VALOR("IMPORTE_IVA", registro))
    End Function

    Public Shared Function SELECT_TIPO_COMPROBANTE(ByVal registro As Integer) As Short
        ' CShort narrows the integer that A_ENTERO returns to the SMALLINT width of the column.
        Return CShort(mDatosSQL.A_ENTERO(VALOR("TIPO_COMPROBANTE", registro)))
    End Function

    Public Shared Function SELECT_TIPO_FORMA_EMISION(ByVal registro As Integer) As TiposFormaEmisionFacturaCompraENUM
        ' The stored TINYINT is cast to the enum as it is, without checking that it is one of the
        ' enum's members.
        Return CType(mDatosSQL.A_ENTERO(VALOR("TIPO_FORMA_EMISION", registro)), TiposFormaEmisionFacturaCompraENUM)
    End Function

    Public Shared Function SELECT_TIPO_INTERNO(ByVal registro As Integer) As Byte
        ' CByte matches the TINYINT column; INSERT always writes 1 here, and UPDATE_TIPO_INTERNO
        ' changes it afterwards.
        Return CByte(mDatosSQL.A_ENTERO(VALOR("TIPO_INTERNO", registro)))
    End Function

    Public Shared Function SELECT_TIPO_CONTROL_ENTREGA(ByVal registro As Integer) As TiposControlEntregaFacturaCompraENUM
        Return CType(mDatosSQL.A_ENTERO(VALOR("TIPO_CONTROL_ENTREGA", registro)), TiposControlEntregaFacturaCompraENUM)
    End Function

    Public Shared Function SELECT_LETRA(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("LETRA", registro))
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO1", registro))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO2", registro))
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("NOMBRE", registro))
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("DESCRIPCION", registro))
    End Function

    Public Shared Function SELECT_FECHA(ByVal registro As Integer) As Date
        Return mDatosSQL.A_FECHA(VALOR("FECHA", registro))
    End Function

    Public Shared Function SELECT_FECHA_CONTABLE(ByVal registro As Integer) As Date
        Return mDatosSQL.A_FECHA(VALOR("FECHA_CONTABLE", registro))
    End Function

    Public Shared Function SELECT_NUMERO_CAE(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("CAE", registro))
    End Function

    Public Shared Function SELECT_FECHA_VENCE_CAEI(ByVal registro As Integer) As Date
        Return mDatosSQL.A_FECHA(VALOR("FECHA_VENCE_CAEI", registro))
    End Function

    Public Shared Function SELECT_NUMERO_PROVEEDOR(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO_PROVEEDOR", registro))
    End Function

    ''' <summary>The store the invoice's goods went to; Short.MinValue when none.</summary>
    Public Shared Function SELECT_NUMERO_ALMACEN(ByVal registro As Integer) As Short
        ' Reads the raw value rather than going through a conversion helper, so a NULL column can
        ' be told apart from a stored number.
        Dim v As Object = VALOR("NUMERO_ALMACEN", registro)
        ' Checked before CShort because CShort(DBNull.Value) throws InvalidCastException.
        ' Short.MinValue is the same "none" marker that NULO_SI_MINIMO turns back into NULL on
        ' write, so the value survives a read followed by UPDATE_NUMERO_ALMACEN unchanged.
        If v Is DBNull.Value Then Return Short.MinValue
        Return CShort(v)
    End Function

    ''' <summary>The invoice's lines, by line number.</summary>
    Public Shared Function SELECT_COMPRAS_FACTURAS_ITEMS(ByVal registro As Integer) As DataTable
        ' Returns an empty table, not Nothing, when the voucher has no lines. The read runs
        ' outside any transaction.
        Return mDatosSQL.TABLA(Nothing, "SELECT * FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Function

    ''' <summary>
    ''' The invoice of this supplier document with this letter and number in that year (FECHA), void
    ''' ones included; 0 when there is none.
    ''' </summary>
    Public Shared Function SELECT_REGISTRO(ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal anio As Integer) As Integer
        ' Matches on the letter, unlike EXISTE, which matches on the voucher type. Because of
        ' YEAR(FECHA) = @ANIO, the same number dated in another year is not found. When several
        ' rows match, ORDER BY REGISTRO with TOP 1 returns the earliest registered one.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO AND LETRA = @LETRA AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND YEAR(FECHA) = @ANIO ORDER BY REGISTRO",
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", numero_documento, "@LETRA", letra, "@NUMERO1", numero1, "@NUMERO2", numero2, "@ANIO", anio))
    End Function

    ''' <summary>Whether the supplier document already has this voucher type and number in that year.</summary>
    Public Shared Function EXISTE(ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal tipo_comprobante As Short, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal anio As Integer) As Boolean
        ' The check depends on ESCALAR yielding DBNull.Value when no row matches. Void and
        ' deleted-flag vouchers count as existing too, because neither ANULADO nor BORRADO is
        ' filtered.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_DOCUMENTO = @TIPO_DOCUMENTO AND NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO AND TIPO_COMPROBANTE = @TIPO_COMPROBANTE AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND YEAR(FECHA) = @ANIO",
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@TIPO_DOCUMENTO", tipo_documento, "@NUMERO_DOCUMENTO", numero_documento, "@TIPO_COMPROBANTE", tipo_comprobante, "@NUMERO1", numero1, "@NUMERO2", numero2, "@ANIO", anio) IsNot DBNull.Value
    End Function

    ''' <summary>Whether the supplier has any purchase voucher (so it cannot be deleted).</summary>
    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' Scoped to the current company only. Void vouchers also count, so a supplier whose only
        ' vouchers are void still has vouchers.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_proveedor) IsNot DBNull.Value
    End Function

    ''' <summary>The last number used by the company's own purchase settlements of this point of sale and letter; 0 when none.</summary>
    Public Shared Function SELECT_ULTIMA_LIQUIDACION_COMPRA(ByVal numero1 As Integer, ByVal letra As String) As Integer
        ' MAX over no rows yields NULL, which becomes the 0 the summary promises. Only the four
        ' settlement emission forms are counted, so invoices received from suppliers with the same
        ' point of sale and letter do not raise the number. Each enum value is passed as a byte to
        ' match TIPO_FORMA_EMISION.
        Return mDatosSQL.A_ENTERO(mDatosSQL.ESCALAR(Nothing, "SELECT MAX(NUMERO2) FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO1 = @NUMERO1 AND LETRA = @LETRA AND TIPO_FORMA_EMISION IN (@L1, @L2, @L3, @L4)",
            "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO1", numero1, "@LETRA", letra, "@L1", CByte(TiposFormaEmisionFacturaCompraENUM.LIQUIDACION), "@L2", CByte(TiposFormaEmisionFacturaCompraENUM.LIQUIDACION_PRODUCTOR),
            "@L3", CByte(TiposFormaEmisionFacturaCompraENUM.Liquidacion_de_compras_de_granos_a_productores), "@L4", CByte(TiposFormaEmisionFacturaCompraENUM.Liquidación_primario)))
    End Function

    '----------------------------------------------------------------------------------------------
    ' Writing
    '----------------------------------------------------------------------------------------------

    Private Shared ReadOnly COLUMNAS_CABECERA() As String = {"TIPO_FORMA_EMISION", "FECHA", "FECHA_CONTABLE", "TIPO_COMPROBANTE", "LETRA", "NUMERO1", "NUMERO2", "NUMERO_PROVEEDOR", "CONDICION_IVA", "TIPO_DOCUMENTO",
        "NUMERO_DOCUMENTO", "NOMBRE", "CODIGO_JURISDICCION", "NUMERO_INSCIIBB", "CONDICION_VENTA", "FECHA_VENCE", "IMPORTE_GRAVADO", "IMPORTE_EXENTO", "IMPORTE_NO_GRAVADO", "IMPORTE_IVA", "IMPORTE_IVA_COMPUTABLE",
        "IMPORTE_IMPUESTOS_INTERNOS", "IMPORTE_IMPUESTO_ICLYGN", "IMPORTE_IMPUESTO_TH", "IMPORTE_PERCEPCION_IVA", "IMPORTE_PERCEPCION_NACIONAL", "IMPORTE_PERCEPCION_IIBB", "IMPORTE_PERCEPCION_MUNICIPAL",
        "IMPORTE_PAGO_A_CUENTA_IVA", "IMPORTE_OTROS_TRIBUTOS", "IMPORTE_TOTAL", "IMPORTE_PAGADO", "CODIGO_REGIMEN_PERCEPCION_IVA", "DESCRIPCION", "TIPO_CONTROL_ENTREGA", "NUMERO_ALMACEN", "CAE", "FECHA_VENCE_CAEI",
        "CODIGO_ADUANA", "CODIGO_DESTINACION", "NUMERO_DESPACHO", "CUIT_CORREDOR", "DENOMINACION_CORREDOR", "IMPORTE_IVA_COMISION"}

    ''' <summary>Short.MinValue / Nothing mean "none" and are stored as NULL.</summary>
    Private Shared Function NULO_SI_MINIMO(ByVal v As Object) As Object
        ' Nothing passes straight through. Only boxed Short and Integer minima are mapped to
        ' Nothing, so a Byte, Decimal or Date is always returned unchanged.
        If v Is Nothing Then Return Nothing
        ' For example, numero_almacen = -32768 (Short.MinValue) becomes Nothing, and that store
        ' column is written as NULL.
        If TypeOf v Is Short AndAlso CShort(v) = Short.MinValue Then Return Nothing
        ' Covers the Integer parameters, such as numero_proveedor, when a caller passes
        ' Integer.MinValue.
        If TypeOf v Is Integer AndAlso CInt(v) = Integer.MinValue Then Return Nothing
        Return v
    End Function

    ''' <summary>
    ''' Inserts the voucher under the next REGISTRO with its lines and links from ds and returns the
    ''' REGISTRO. codigo_regimen_percepcion_iva and numero_almacen Short.MinValue, fecha_vencimiento_cae
    ''' Date.MinValue and codigo_aduana Nothing mean none. habilitar_registro_costos and otros are accepted
    ''' as the callers pass them and not used here (the cost entries of a voucher are not written by this class).
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_forma_emision As TiposFormaEmisionFacturaCompraENUM, ByVal fecha As Date, ByVal fecha_contable As Date, ByVal tipo_comprobante As Short,
                                  ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_proveedor As Integer, ByVal condicion_iva As Byte, ByVal tipo_documento As Short,
                                  ByVal numero_documento As String, ByVal nombre As String, ByVal codigo_jurisdiccion As Short, ByVal numero_insciibb As String, ByVal condicion_venta As Byte, ByVal fecha_vence As Date,
                                  ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal, ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_iva_computable As Decimal,
                                  ByVal importe_impuestos_internos As Decimal, ByVal importe_iclygn As Decimal, ByVal importe_th As Decimal, ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_nacional As Decimal,
                                  ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal, ByVal importe_pago_a_cuenta_iva As Decimal, ByVal importe_otros_tributos As Decimal,
                                  ByVal importe_total As Decimal, ByVal importe_pagado As Decimal, ByVal codigo_regimen_percepcion_iva As Short, ByVal descripcion As String, ByVal tipo_control_entrega As Byte,
                                  ByVal numero_almacen As Short, ByVal cae As String, ByVal fecha_vencimiento_cae As Date, ByVal codigo_aduana As Object, ByVal codigo_destinacion As String, ByVal numero_despacho As String,
                                  ByVal cuit_corredor As String, ByVal denominacion_corredor As String, ByVal importe_iva_comision As Decimal, ByVal habilitar_registro_costos As Boolean, ByVal ds As DataSetCOMPRAS_FACTURAS,
                                  Optional ByVal otros As Object = Nothing) As Integer
        ' The key is taken through the same transaction as the inserts that follow, so the header
        ' and all its detail rows commit or roll back together.
        Dim registro As Integer = mDatosSQL.PROXIMO(trs, "COMPRAS_FACTURAS", "REGISTRO")
        ' The 44 values must stay in exactly the order of the 44 names in COLUMNAS_CABECERA,
        ' because the loop below pairs them by index. A column added to one array must be added at
        ' the same position in the other, and in UPDATE's copy of this array as well. The enum is
        ' cast to Byte to match the TINYINT column.
        Dim valores() As Object = {CByte(tipo_forma_emision), fecha, fecha_contable, tipo_comprobante, letra, numero1, numero2, numero_proveedor, condicion_iva, tipo_documento, numero_documento, nombre,
            codigo_jurisdiccion, numero_insciibb, condicion_venta, fecha_vence, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_iva_computable, importe_impuestos_internos, importe_iclygn,
            importe_th, importe_percepcion_iva, importe_percepcion_nacional, importe_percepcion_iibb, importe_percepcion_municipal, importe_pago_a_cuenta_iva, importe_otros_tributos, importe_total, importe_pagado,
            codigo_regimen_percepcion_iva, descripcion, tipo_control_entrega, numero_almacen, cae, fecha_vencimiento_cae, codigo_aduana, codigo_destinacion, numero_despacho, cuit_corredor, denominacion_corredor, importe_iva_comision}
        ' Parameters travel as alternating name/value entries, the form mDatosSQL.EJECUTAR takes
        ' throughout this class. The four fixed pairs come first, and the header pairs are
        ' appended after them.
        Dim p As New List(Of Object)({"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO})
        For i As Integer = 0 To COLUMNAS_CABECERA.Length - 1
            ' For i = 0 this adds "@TIPO_FORMA_EMISION" followed by the byte. Each value goes
            ' through NULO_SI_MINIMO, so minimum markers are written as NULL.
            p.Add("@" & COLUMNAS_CABECERA(i)) : p.Add(NULO_SI_MINIMO(valores(i)))
        Next
        ' String.Join(", @", ...) places an @ before every name except the first, and the literal
        ' "@" before the Join supplies that one. For example, columns A and B produce "@A, @B".
        ' TIPO_INTERNO is fixed at 1 and ANULADO and BORRADO at 0. F_MODI stays NULL until the
        ' first edit.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, " & String.Join(", ", COLUMNAS_CABECERA) & ", TIPO_INTERNO, ANULADO, BORRADO, F_ALTA, USUARIO) VALUES (@REGISTRO_CUIT, @REGISTRO, @" &
                               String.Join(", @", COLUMNAS_CABECERA) & ", 1, 0, 0, @AHORA, @USUARIO)", p.ToArray())
        ' The detail is written only after the header row exists, under the same REGISTRO and
        ' transaction.
        GRABAR_DETALLE(trs, registro, ds)
        Return registro
    End Function

    ''' <summary>Rewrites the voucher and replaces its lines and links with those of ds.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal tipo_forma_emision As TiposFormaEmisionFacturaCompraENUM, ByVal fecha As Date, ByVal fecha_contable As Date, ByVal tipo_comprobante As Short,
                             ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_proveedor As Integer, ByVal condicion_iva As Byte, ByVal tipo_documento As Short,
                             ByVal numero_documento As String, ByVal nombre As String, ByVal codigo_jurisdiccion As Short, ByVal numero_insciibb As String, ByVal condicion_venta As Byte, ByVal fecha_vence As Date,
                             ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal, ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_iva_computable As Decimal,
                             ByVal importe_impuestos_internos As Decimal, ByVal importe_iclygn As Decimal, ByVal importe_th As Decimal, ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_nacional As Decimal,
                             ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal, ByVal importe_pago_a_cuenta_iva As Decimal, ByVal importe_otros_tributos As Decimal,
                             ByVal importe_total As Decimal, ByVal importe_pagado As Decimal, ByVal codigo_regimen_percepcion_iva As Short, ByVal descripcion As String, ByVal tipo_control_entrega As Byte,
                             ByVal numero_almacen As Short, ByVal cae As String, ByVal fecha_vencimiento_cae As Date, ByVal codigo_aduana As Object, ByVal codigo_destinacion As String, ByVal numero_despacho As String,
                             ByVal cuit_corredor As String, ByVal denominacion_corredor As String, ByVal importe_iva_comision As Decimal, ByVal habilitar_registro_costos As Boolean, ByVal ds As DataSetCOMPRAS_FACTURAS)
        ' This must mirror INSERT's valores element for element, since both arrays are zipped with
        ' COLUMNAS_CABECERA.
        Dim valores() As Object = {CByte(tipo_forma_emision), fecha, fecha_contable, tipo_comprobante, letra, numero1, numero2, numero_proveedor, condicion_iva, tipo_documento, numero_documento, nombre,
            codigo_jurisdiccion, numero_insciibb, condicion_venta, fecha_vence, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_iva_computable, importe_impuestos_internos, importe_iclygn,
            importe_th, importe_percepcion_iva, importe_percepcion_nacional, importe_percepcion_iibb, importe_percepcion_municipal, importe_pago_a_cuenta_iva, importe_otros_tributos, importe_total, importe_pagado,
            codigo_regimen_percepcion_iva, descripcion, tipo_control_entrega, numero_almacen, cae, fecha_vencimiento_cae, codigo_aduana, codigo_destinacion, numero_despacho, cuit_corredor, denominacion_corredor, importe_iva_comision}
        ' @AHORA feeds F_MODI here; F_ALTA is not in the SET list, so the creation stamp is kept.
        Dim p As New List(Of Object)({"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO})
        Dim asignaciones As New List(Of String)
        For i As Integer = 0 To COLUMNAS_CABECERA.Length - 1
            p.Add("@" & COLUMNAS_CABECERA(i)) : p.Add(NULO_SI_MINIMO(valores(i)))
            ' The SET list is built in the same pass as the parameters, so each assignment "X =
            ' @X" always has its matching parameter.
            asignaciones.Add(COLUMNAS_CABECERA(i) & " = @" & COLUMNAS_CABECERA(i))
        Next
        ' Only the 44 header columns plus F_MODI and USUARIO are rewritten. TIPO_INTERNO, ANULADO,
        ' FECHA_ANULADO, IMPORTE_OTROS_CREDITOS, INCLUIR_SF160 and SOLICITAR_REINTEGRO_IVA keep
        ' their values, so a void voucher stays void after it is edited.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_FACTURAS SET " & String.Join(", ", asignaciones) & ", F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", p.ToArray())
        ' The detail is replaced wholesale rather than merged, so the old rows must go first. A
        ' ticket linked both before and after the edit is recomputed twice: once here without this
        ' voucher, and again in GRABAR_DETALLE with it.
        BORRAR_DETALLE(trs, registro)
        ' If ds is Nothing, GRABAR_DETALLE writes nothing, so an UPDATE with no dataset leaves the
        ' voucher without lines or links.
        GRABAR_DETALLE(trs, registro, ds)
    End Sub

    ''' <summary>
    ''' Each name must be a table of DataSetCOMPRAS_FACTURAS, because ds.Tables(name) returns
    ''' Nothing for an unknown name. Both the writing and the deleting code walk this same list.
    ''' </summary>
    Private Shared ReadOnly TABLAS_DETALLE() As String = {"COMPRAS_FACTURAS_ITEMS", "COMPRAS_FACTURAS_IMPUESTOS", "COMPRAS_FACTURAS_ORDENES_COMPRA", "COMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS", "COMPRAS_FACTURAS_RECEPCION", "COMPRAS_FACTURAS_TIQUES_BASCULA"}

    ''' <summary>Writes every row of each table of ds under the voucher, then sets the invoiced weight of the tickets it settles.</summary>
    Private Shared Sub GRABAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal ds As DataSetCOMPRAS_FACTURAS)
        ' With no dataset, only the header is written, and no ticket is recomputed.
        If ds Is Nothing Then Exit Sub
        For Each tabla As String In TABLAS_DETALLE
            Dim dt As DataTable = ds.Tables(tabla)
            For Each dr As DataRow In dt.Rows
                ' Deleted rows are skipped because reading their fields throws
                ' DeletedRowInaccessibleException. Added, Modified and Unchanged rows are all
                ' inserted, because the detail is always rewritten in full.
                If dr.RowState = DataRowState.Deleted Then Continue For
                Dim columnas As New List(Of String)
                ' The voucher's key is supplied from the arguments here, not read from the row, so
                ' rows from a dataset loaded for another voucher are filed under this one.
                Dim p As New List(Of Object)({"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro})
                ' A column the screen left unset is not written, so the table's default applies.
                For Each c As DataColumn In dt.Columns
                    ' Skipping NULL fields means each row may produce a different column list, so
                    ' the INSERT text is built per row.
                    If dr.IsNull(c) Then Continue For
                    columnas.Add(c.ColumnName)
                    p.Add("@" & c.ColumnName) : p.Add(dr(c))
                Next
                ' Table and column names come from the lists and the dataset schema and are
                ' concatenated into the text; the values go as parameters.
                mDatosSQL.EJECUTAR(trs, "INSERT INTO " & tabla & " (REGISTRO_CUIT, REGISTRO, " & String.Join(", ", columnas) & ") VALUES (@REGISTRO_CUIT, @REGISTRO, @" & String.Join(", @", columnas) & ")", p.ToArray())
            Next
        Next
        ' This runs only after every detail table is written, so the link rows just inserted are
        ' in place when each ticket's invoiced weight is recomputed. A ticket listed in two rows
        ' is recomputed twice.
        For Each dr As DataRow In ds.COMPRAS_FACTURAS_TIQUES_BASCULA.Rows
            If dr.RowState <> DataRowState.Deleted Then oTIQUES_BASCULA.ACTUALIZA_PESO_FACTURADO(trs, CInt(dr("REGISTRO_TIQUE_BASCULA")))
        Next
    End Sub

    ''' <summary>Removes the voucher's lines and links; the tickets it settled get their invoiced weight back.</summary>
    Private Shared Sub BORRAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' The linked tickets are read before the DELETE, because afterwards no row would name
        ' them. DISTINCT recomputes each ticket once even when several links point at it.
        Dim tiques As DataTable = mDatosSQL.TABLA(trs, "SELECT DISTINCT REGISTRO_TIQUE_BASCULA FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        For Each tabla As String In TABLAS_DETALLE
            ' Rows are removed in list order within the transaction; the header row itself is
            ' never touched here.
            mDatosSQL.EJECUTAR(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        Next
        For Each dr As DataRow In tiques.Rows
            ' Recomputed after the delete, so the ticket's invoiced weight no longer counts this
            ' voucher.
            oTIQUES_BASCULA.ACTUALIZA_PESO_FACTURADO(trs, CInt(dr(0)))
        Next
    End Sub

    ''' <summary>
    ''' Physically deletes the voucher, unlike UPDATE_ANULAR, which keeps the row. The BORRADO and
    ''' F_BORR columns are not set by this path.
    ''' </summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Runs first so the tickets are released and the detail is gone before the header row
        ' disappears.
        BORRAR_DETALLE(trs, registro)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Sub

    Private Shared Sub ASIGNA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal asignacion As String, ByVal ParamArray p() As Object)
        Dim parametros As New List(Of Object)({"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO})
        parametros.AddRange(p)
        ' For example, UPDATE_IMPORTE_PAGADO(trs, 57, 1200) runs "SET IMPORTE_PAGADO = @VALOR,
        ' F_MODI = @AHORA, USUARIO = @USUARIO" for REGISTRO 57 with @VALOR = 1200. Every
        ' single-field change below therefore stamps the modification time and user.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_FACTURAS SET " & asignacion & ", F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", parametros.ToArray())
    End Sub

    ''' <summary>Voids the voucher, stamping when.</summary>
    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' Both FECHA_ANULADO and F_MODI use @AHORA, so they receive the same instant. Lines, links
        ' and ticket weights are left as they were.
        ASIGNA(trs, registro, "ANULADO = 1, FECHA_ANULADO = @AHORA")
    End Sub

    ''' <summary>Takes the void back; habilitar_registro_costos is accepted as the caller passes it and not used here.</summary>
    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal habilitar_registro_costos As Boolean)
        ' Clears FECHA_ANULADO together with the flag, so an un-voided voucher carries no void
        ' date.
        ASIGNA(trs, registro, "ANULADO = 0, FECHA_ANULADO = NULL")
    End Sub

    ''' <summary>Sets what payment orders have paid of the voucher.</summary>
    Public Shared Sub UPDATE_IMPORTE_PAGADO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal importe_pagado As Decimal)
        ' The value replaces, rather than adds to, what was stored. The SQL constant's
        ' IMPORTE_SALDO follows from it: a total of 1000 with 400 paid shows a balance of 600.
        ASIGNA(trs, registro, "IMPORTE_PAGADO = @VALOR", "@VALOR", importe_pagado)
    End Sub

    Public Shared Sub UPDATE_IMPORTE_OTROS_CREDITOS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal importe As Decimal)
        ASIGNA(trs, registro, "IMPORTE_OTROS_CREDITOS = @VALOR", "@VALOR", importe)
    End Sub

    Public Shared Sub UPDATE_DESCRIPCION(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal descripcion As String)
        ASIGNA(trs, registro, "DESCRIPCION = @VALOR", "@VALOR", descripcion)
    End Sub

    Public Shared Sub UPDATE_FECHA_CONTABLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal fecha_contable As Date)
        ASIGNA(trs, registro, "FECHA_CONTABLE = @VALOR", "@VALOR", fecha_contable)
    End Sub

    Public Shared Sub UPDATE_INCLUIR_SF160(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal incluir As Boolean)
        ' The Boolean maps onto the BIT column, whose default of 1 applies to vouchers that never
        ' pass through here.
        ASIGNA(trs, registro, "INCLUIR_SF160 = @VALOR", "@VALOR", incluir)
    End Sub

    Public Shared Sub UPDATE_SOLICITAR_REINTEGRO_IVA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal solicitar As Boolean)
        ' SOLICITAR_REINTEGRO_IVA is a REAL column, so the flag is stored as the number 1 or 0.
        ASIGNA(trs, registro, "SOLICITAR_REINTEGRO_IVA = @VALOR", "@VALOR", If(solicitar, 1, 0))
    End Sub

    Public Shared Sub UPDATE_NUMERO_ALMACEN(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_almacen As Short)
        ' Short.MinValue clears the store (stores NULL), the same marker SELECT_NUMERO_ALMACEN
        ' returns for NULL.
        ASIGNA(trs, registro, "NUMERO_ALMACEN = @VALOR", "@VALOR", NULO_SI_MINIMO(numero_almacen))
    End Sub

    ''' <summary>Moves the voucher to another supplier, with that supplier's name.</summary>
    Public Shared Sub UPDATE_NUMERO_PROVEEDOR(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_proveedor As Integer, ByVal nombre As String)
        ' The name is written in the same statement, so NOMBRE never shows the previous supplier
        ' after the move.
        ASIGNA(trs, registro, "NUMERO_PROVEEDOR = @VALOR, NOMBRE = @NOMBRE", "@VALOR", numero_proveedor, "@NOMBRE", nombre)
    End Sub

    Public Shared Sub UPDATE_TIPO_COMPROBANTE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal tipo_comprobante As Short)
        ASIGNA(trs, registro, "TIPO_COMPROBANTE = @VALOR", "@VALOR", tipo_comprobante)
    End Sub

    Public Shared Sub UPDATE_TIPO_CONTROL_ENTREGA(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal tipo As Byte)
        ASIGNA(trs, registro, "TIPO_CONTROL_ENTREGA = @VALOR", "@VALOR", tipo)
    End Sub

    Public Shared Sub UPDATE_TIPO_INTERNO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal tipo As Byte)
        ' INSERT always starts this column at 1, and this is the only method here that changes it.
        ASIGNA(trs, registro, "TIPO_INTERNO = @VALOR", "@VALOR", tipo)
    End Sub


    ''' <summary>
    ''' Books the expense lines (TIPO_CONCEPTO CONCEPTO_GASTO) of the voucher as cost entries of type
    ''' Factura_compras that point back at it (each line keeps its entry in REGISTRO_ASIENTOS_COSTOS_CONCEPTOS),
    ''' quantity and net amount signed as the voucher type signs them, charged to the expense concept's
    ''' cost account, and gives the cost centre what of each entry was not distributed by hand. Run again
    ''' (the voucher edited, or another centre chosen) it brings the entries up to the lines, moves that
    ''' distribution to the centre and removes the entries of lines the voucher no longer has.
    ''' </summary>
    Public Shared Sub INSERT_ASIENTOS_COSTOS_DESTINOS(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal registro_centro_costo As Integer)
        ' Reads the header inside trs so that it sees the caller's uncommitted changes. The LEFT
        ' JOIN with ISNULL gives SIGNO = 1 when the voucher type is missing or has no sign.
        Dim cabecera As DataTable = mDatosSQL.TABLA(trs, "SELECT COMPRAS_FACTURAS.FECHA, COMPRAS_FACTURAS.LETRA, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2, COMPRAS_FACTURAS.NUMERO_PROVEEDOR, COMPRAS_FACTURAS.NOMBRE, " &
                                                        "TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, ISNULL(TIPOS_COMPROBANTE.SIGNO, 1) AS SIGNO FROM COMPRAS_FACTURAS LEFT JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = COMPRAS_FACTURAS.TIPO_COMPROBANTE " &
                                                        "WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        ' If the voucher does not exist, nothing is booked and any existing cost entries are left
        ' untouched.
        If cabecera.Rows.Count = 0 Then Exit Sub
        Dim c As DataRow = cabecera.Rows(0)
        ' For example, a type whose SIGNO is -1 books a line of 3 units and 150.00 net as -3 and
        ' -150.00.
        Dim signo As Decimal = mDatosSQL.A_DECIMAL(c("SIGNO"))
        ' Only lines of the expense concept type are taken. The net is gravado + exento + no
        ' gravado, so IVA and other taxes stay out of the cost. The LEFT JOIN keeps a line whose
        ' code has no expense concept, with a NULL cost account.
        Dim lineas As DataTable = mDatosSQL.TABLA(trs, "SELECT COMPRAS_FACTURAS_ITEMS.RENGLON, COMPRAS_FACTURAS_ITEMS.CODIGO, COMPRAS_FACTURAS_ITEMS.DESCRIPCION, COMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, COMPRAS_FACTURAS_ITEMS.CANTIDAD, " &
                                                      "COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS IMPORTE_NETO, COMPRAS_FACTURAS_ITEMS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS, TABLA_CONCEPTOS_GASTOS.REGISTRO_CUENTA_COSTO " &
                                                      "FROM COMPRAS_FACTURAS_ITEMS LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
                                                      "WHERE COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = @GASTO ORDER BY COMPRAS_FACTURAS_ITEMS.RENGLON",
                                                      "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@GASTO", CByte(TiposConceptosCompraENUM.CONCEPTO_GASTO))
        ' These are the entries already booked for this voucher. They are used both to reuse an
        ' entry a line points at and, at the end, to delete the ones no line claimed. Entries
        ' created during this run are not in this table.
        Dim existentes As DataTable = oASIENTOS_COSTOS_CONCEPTOS.SELECT_MOVIMIENTO(trs, TiposMovimientosAsientosCostosConceptosENUM.Factura_compras, 0, registro)
        ' Holds the entries claimed in this run. If two lines carry the same stored entry, the
        ' second one gets a new entry instead of sharing it.
        Dim usados As New List(Of Integer)
        ' An entry is only reused when it belongs to this local number.
        Dim nl As Byte = mDB.P_NUMERO_LOCAL
        For Each l As DataRow In lineas.Rows
            Dim cantidad As Decimal = signo * mDatosSQL.A_DECIMAL(l("CANTIDAD"))
            Dim importe As Decimal = signo * mDatosSQL.A_DECIMAL(l("IMPORTE_NETO"))
            ' A line without a cost account is carried as Integer.MinValue, the class's marker for
            ' "none".
            Dim cuenta As Integer = If(l.IsNull("REGISTRO_CUENTA_COSTO"), Integer.MinValue, CInt(l("REGISTRO_CUENTA_COSTO")))
            Dim concepto As Integer = Integer.MinValue
            If Not l.IsNull("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS") Then
                Dim r As Integer = CInt(l("REGISTRO_ASIENTOS_COSTOS_CONCEPTOS"))
                ' A stored link is trusted only if that entry still exists for this voucher and
                ' local and has not already been taken. DataTable.Select filters the in-memory
                ' rows with the numbers written into the filter text.
                If Not usados.Contains(r) AndAlso existentes.Select("NUMERO_LOCAL = " & nl & " AND REGISTRO = " & r).Length > 0 Then concepto = r
            End If
            If concepto = Integer.MinValue Then
                ' A new entry is created when the line has no usable link, for example a line
                ' added since the last run or one whose entry was removed.
                concepto = oASIENTOS_COSTOS_CONCEPTOS.INSERT_MOVIMIENTO(trs, TiposMovimientosAsientosCostosConceptosENUM.Factura_compras, 0, registro, mDatosSQL.A_FECHA(c("FECHA")), mDatosSQL.A_TEXTO(c("LETRA")), mDatosSQL.A_ENTERO(c("NUMERO1")), mDatosSQL.A_ENTERO(c("NUMERO2")),
                                                                       mDatosSQL.A_TEXTO(c("DESCRIPCION_TIPO_COMPROBANTE")), mDatosSQL.A_ENTERO(c("NUMERO_PROVEEDOR")), mDatosSQL.A_TEXTO(c("NOMBRE")), cuenta, TiposConceptoCostoENUM.Gastos,
                                                                       mDatosSQL.A_TEXTO(l("CODIGO")), mDatosSQL.A_TEXTO(l("DESCRIPCION")), mDatosSQL.A_TEXTO(l("UNIDAD_MEDIDA")), cantidad, importe)
                ' The new entry's key is written back onto the line, so the next run finds it and
                ' updates it instead of creating a duplicate.
                mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_FACTURAS_ITEMS SET REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @CONCEPTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                                       "@CONCEPTO", concepto, "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", l("RENGLON"))
            Else
                ' The entry is updated from the current header and line, so edits to date, number,
                ' supplier, code, quantity or amount reach it.
                oASIENTOS_COSTOS_CONCEPTOS.UPDATE(trs, nl, concepto, TiposMovimientosAsientosCostosConceptosENUM.Factura_compras, mDatosSQL.A_FECHA(c("FECHA")), mDatosSQL.A_TEXTO(c("LETRA")), mDatosSQL.A_ENTERO(c("NUMERO1")), mDatosSQL.A_ENTERO(c("NUMERO2")),
                                                  mDatosSQL.A_TEXTO(c("DESCRIPCION_TIPO_COMPROBANTE")), mDatosSQL.A_ENTERO(c("NUMERO_PROVEEDOR")), mDatosSQL.A_TEXTO(c("NOMBRE")), cuenta, TiposConceptoCostoENUM.Gastos,
                                                  mDatosSQL.A_TEXTO(l("CODIGO")), mDatosSQL.A_TEXTO(l("DESCRIPCION")), mDatosSQL.A_TEXTO(l("UNIDAD_MEDIDA")), cantidad, importe)
            End If
            ' Marks the entry as claimed, which keeps it out of the clean-up loop below.
            usados.Add(concepto)
            ' Drops this entry's previous automatic distribution from this voucher, so re-running
            ' does not stack shares; distribution of other movement types stays.
            oASIENTOS_COSTOS_DESTINOS.DELETE_TIPO_MOVIMIENTO(trs, nl, concepto, TiposMovimientosAsientosCostosDestinosENUM.Factura_compras)
            ' Called before CANTIDAD_DESTINADOS_MANUAL is read below, so the read happens after
            ' the automatic share is gone.
            oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(trs, nl, concepto)
            ' The hand-distributed quantity is read through trs, so it includes changes made
            ' earlier in the same transaction.
            Dim manual As Decimal = mDatosSQL.A_DECIMAL(mDatosSQL.ESCALAR(trs, "SELECT CANTIDAD_DESTINADOS_MANUAL FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                                                                          "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO_LOCAL", nl, "@REGISTRO", concepto))
            ' For example, a line of 10 units with 4 distributed by hand leaves a remainder of 6
            ' for the chosen cost centre.
            Dim resto As Decimal = cantidad - manual
            ' When the hand distribution already covers the line exactly, no automatic share is
            ' written.
            If resto <> 0 Then
                ' The amount is prorated by quantity: 500.00 for 10 units with a remainder of 6
                ' gives 300.00. Math.Round uses banker's rounding to 2 places, so 100.00 for 3
                ' units with a remainder of 2 gives 66.67. A line with quantity 0 takes the whole
                ' amount, which also avoids dividing by zero.
                oASIENTOS_COSTOS_DESTINOS.INSERT_MOVIMIENTO(trs, nl, concepto, TiposMovimientosAsientosCostosDestinosENUM.Factura_compras, 0, registro, mDatosSQL.A_FECHA(c("FECHA")), mDatosSQL.A_ENTERO(c("NUMERO1")), mDatosSQL.A_ENTERO(c("NUMERO2")),
                                                            mDatosSQL.A_TEXTO(c("DESCRIPCION_TIPO_COMPROBANTE")), registro_centro_costo, resto, If(cantidad = 0, importe, Math.Round(importe * resto / cantidad, 2)))
                ' Recounted after the insert, so the entry's distributed totals include the new
                ' share.
                oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(trs, nl, concepto)
            End If
        Next
        For Each e As DataRow In existentes.Rows
            ' Deletes every existing entry not claimed in this run, including those of any other
            ' local number. The entries of removed lines, and of lines no longer of the expense
            ' type, disappear this way.
            If Not (CInt(e("NUMERO_LOCAL")) = nl AndAlso usados.Contains(CInt(e("REGISTRO")))) Then oASIENTOS_COSTOS_CONCEPTOS.DELETE(trs, CByte(e("NUMERO_LOCAL")), CInt(e("REGISTRO")))
        Next
    End Sub
End Class
