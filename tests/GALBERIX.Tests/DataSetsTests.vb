' Tests of the program's own typed DataSets (006), filled by the program's own code against the SQL Server stand-in
' (127.0.0.1:1433): a listing's query (a supplier's account statement) and an invoice's items (the price difference
' of the selected invoices' items by VAT rate), read back through the typed rows.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports GALBERIX
Imports Xunit

''' <summary>
''' The "mDB" collection keeps these tests from running in parallel with the others in it, which
''' matters because the constructor rewrites mDB's connection settings and REGISTRO_CUIT, and every
''' test shares them.
''' </summary>
<Collection("mDB")>
Public Class DataSetsDatabaseTests

    ''' <summary>
    ''' Eight hex digits of a new GUID name the database, and xUnit builds a new instance for every
    ''' test, so each test creates its tables in an empty database and the CREATE TABLE statements
    ''' repeated across tests don't clash.
    ''' </summary>
    Private ReadOnly base As String = "GT_DATASETS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' mDB must point at the new database before Ejecutar runs, since Ejecutar builds its
    ''' connection string from mDB; REGISTRO_CUIT 7 is the company key that every seeded row below
    ''' carries.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 7
        ' Set to False on every construction so that a value left by another test in the process
        ' can't change the results.
        mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = False
    End Sub

    ' The tables hold the columns that the statements under test read; the rows go in as parameters.
    Private Shared Sub Ejecutar(ByVal sql As String, ParamArray valores() As Object)
        ' Each call opens its own connection with no transaction, so every statement is committed
        ' when the call returns and the code under test can read it.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i As Integer = 0 To valores.Length - 1
                    ' Parameters are named @P0, @P1 and so on in argument order; AddWithValue
                    ' takes the SQL type from the .NET value, so 1000D goes as decimal and a Date
                    ' as datetime.
                    cmd.Parameters.AddWithValue("@P" & i, valores(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Account_statement_starts_with_the_opening_balance_and_runs_the_balance_in_date_order()
        Ejecutar("CREATE TABLE TIPOS_COMPROBANTE (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION_CORTA NVARCHAR(10), SIGNO SMALLINT NOT NULL DEFAULT 1)")
        Ejecutar("CREATE TABLE COMPRAS_FACTURAS (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, NUMERO_PROVEEDOR INT NOT NULL, TIPO_COMPROBANTE SMALLINT NOT NULL, TIPO_INTERNO TINYINT NOT NULL DEFAULT 0, ANULADO BIT NOT NULL DEFAULT 0, LETRA NVARCHAR(1), NUMERO1 INT, NUMERO2 INT, FECHA_CONTABLE DATETIME, DESCRIPCION NVARCHAR(60), IMPORTE_TOTAL DECIMAL(18, 2), IMPORTE_PAGADO DECIMAL(18, 2), IMPORTE_OTROS_CREDITOS DECIMAL(18, 2), F_ALTA DATETIME)")
        Ejecutar("CREATE TABLE ORDENES_PAGO (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, NUMERO_PROVEEDOR INT NOT NULL, ANULADO BIT NOT NULL DEFAULT 0, NUMERO1 INT, NUMERO2 INT, FECHA DATETIME, DESCRIPCION NVARCHAR(60), IMPORTE_FACTURAS DECIMAL(18, 2), IMPORTE_PAGO_A_CUENTA DECIMAL(18, 2), IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA DECIMAL(18, 2), F_ALTA DATETIME)")
        Ejecutar("CREATE TABLE ORDENES_PAGO_FACTURAS (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, REGISTRO_FACTURA INT NOT NULL, IMPORTE DECIMAL(18, 2))")
        Ejecutar("INSERT INTO TIPOS_COMPROBANTE (TIPO, DESCRIPCION_CORTA) VALUES (1, 'FC')")
        ' Invoice template for supplier 10, type 1, letter A and NUMERO1 3, with nothing paid: @P0
        ' is REGISTRO, @P1 NUMERO2, @P2 both FECHA_CONTABLE and F_ALTA, @P3 the description, @P4
        ' the total and @P5 the other credits.
        Const FACTURA As String = "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, NUMERO_PROVEEDOR, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, FECHA_CONTABLE, DESCRIPCION, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, F_ALTA) VALUES (7, @P0, 10, 1, 'A', 3, @P1, @P2, @P3, @P4, 0, @P5, @P2)"
        ' Payment-order template for supplier 10 with NUMERO1 1: @P0 is both REGISTRO and NUMERO2,
        ' @P1 both FECHA and F_ALTA, and @P3 to @P5 fill IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA
        ' and IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA.
        Const ORDEN As String = "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, NUMERO_PROVEEDOR, NUMERO1, NUMERO2, FECHA, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, F_ALTA) VALUES (7, @P0, 10, 1, @P0, @P1, @P2, @P3, @P4, @P5, @P1)"
        ' before the range: 1000 invoiced with 100 of other credits, 600 of it paid, 200 advanced and 150 of that applied
        Ejecutar(FACTURA, 1, 11, New Date(2026, 1, 10), "ANTERIOR", 1000D, 100D)
        Ejecutar(ORDEN, 1, New Date(2026, 1, 20), "PAGO ANTERIOR", 600D, 200D, 150D)
        Ejecutar("INSERT INTO ORDENES_PAGO_FACTURAS (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA, IMPORTE) VALUES (7, 1, 1, 600)")
        ' in the range: an invoice and a payment on the same day, another supplier's invoice and a voided one
        Ejecutar(FACTURA, 2, 12, New Date(2026, 2, 5), "FEBRERO", 500D, 0D)
        Ejecutar(ORDEN, 2, New Date(2026, 2, 5), "PAGO FEBRERO", 300D, 0D, 0D)
        Ejecutar("INSERT INTO ORDENES_PAGO_FACTURAS (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA, IMPORTE) VALUES (7, 2, 2, 300)")
        ' Supplier 99's invoice and the voided one (ANULADO 1) both fall inside the dates but must
        ' stay off the statement, which is why three rows are expected.
        Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, NUMERO_PROVEEDOR, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, FECHA_CONTABLE, DESCRIPCION, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, F_ALTA) VALUES (7, 3, 99, 1, 'A', 3, 13, '20260206', 'OTRO', 70, 0, 0, '20260206')")
        Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, NUMERO_PROVEEDOR, TIPO_COMPROBANTE, ANULADO, LETRA, NUMERO1, NUMERO2, FECHA_CONTABLE, DESCRIPCION, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, F_ALTA) VALUES (7, 4, 10, 1, 1, 'A', 3, 14, '20260207', 'ANULADA', 80, 0, 0, '20260207')")

        ' Supplier 10 over February 2026; every movement dated before 1 February is folded into
        ' the opening row.
        Dim resumen As DataSetListados_movimientos_compras_resumen_cuenta.RESUMEN_CUENTADataTable =
            oListadosComprasResumenCuenta.Calcular(10, New Date(2026, 2, 1), New Date(2026, 2, 28))

        Assert.Equal(3, resumen.Count)
        Dim inicial = resumen(0)
        Assert.Equal("SALDO INICIAL", inicial.DESCRIPCION)
        ' The opening row is dated the day before the range starts: 1 February minus one day.
        Assert.Equal(New Date(2026, 1, 31), inicial.FECHA_CONTABLE)
        Assert.Equal(1000D, inicial.IMPORTE_DEBE)
        ' The earlier rows give 100 of other credits + 600 paid + 200 paid on account − 150 of
        ' that applied = 750 on the credit side, and 1000 − 750 = 250.
        Assert.Equal(750D, inicial.IMPORTE_HABER)
        Assert.Equal(250D, inicial.SALDO_ACUMULADO)

        Dim factura_row = resumen(1)
        ' RENGLON numbers the movements after the opening row from 1; the invoice and the payment
        ' share 5 February, and the invoice is expected first.
        Assert.Equal(1S, factura_row.RENGLON)
        Assert.Equal("FEBRERO", factura_row.DESCRIPCION)
        ' The type's DESCRIPCION_CORTA, the letter, NUMERO1 padded to 5 digits and NUMERO2 padded
        ' to 8: 3 gives 00003 and 12 gives 00000012.
        Assert.Equal("FC A 00003 - 00000012", factura_row.NUMERO_COMPROBANTE)
        Assert.Equal(500D, factura_row.IMPORTE_DEBE)
        ' Running balance: 250 + 500 = 750.
        Assert.Equal(750D, factura_row.SALDO_ACUMULADO)

        Dim pago = resumen(2)
        Assert.Equal(2S, pago.RENGLON)
        Assert.Equal("OP 00001 - 00000002", pago.NUMERO_COMPROBANTE)
        Assert.Equal(0D, pago.IMPORTE_DEBE)
        Assert.Equal(300D, pago.IMPORTE_HABER)
        ' The 300 applied to invoices goes on the credit side: 750 − 300 = 450.
        Assert.Equal(450D, pago.SALDO_ACUMULADO)
    End Sub

    <Fact>
    Public Sub Price_difference_sums_the_dearer_items_of_the_selected_invoices_by_VAT_rate()
        Ejecutar("CREATE TABLE TIPOS_PORCENTAJE_IVA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(30))")
        Ejecutar("CREATE TABLE TIPOS_COMPROBANTE (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION_CORTA NVARCHAR(10), SIGNO SMALLINT NOT NULL DEFAULT 1)")
        Ejecutar("CREATE TABLE VENTAS_FACTURAS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, TIPO_COMPROBANTE SMALLINT NOT NULL, LETRA NVARCHAR(1), NUMERO1 INT, NUMERO2 INT)")
        Ejecutar("CREATE TABLE VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, CODIGO NVARCHAR(12), CANTIDAD DECIMAL(18, 4), PRECIO_NETO DECIMAL(18, 4), IMPORTE_BONIFICACION DECIMAL(18, 2), CODIGO_LISTA_PRECIOS INT, TIPO_PORCENTAJE_IVA TINYINT)")
        Ejecutar("CREATE TABLE TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT INT NOT NULL, CODIGO NVARCHAR(12) NOT NULL, CODIGO_LISTA_PRECIOS INT NOT NULL, PRECIO DECIMAL(18, 4))")
        ' Type 5 has no items, yet the result is expected to carry a zero row for it.
        Ejecutar("INSERT INTO TIPOS_PORCENTAJE_IVA (TIPO, DESCRIPCION) VALUES (3, '21%')")
        Ejecutar("INSERT INTO TIPOS_PORCENTAJE_IVA (TIPO, DESCRIPCION) VALUES (4, '10,5%')")
        Ejecutar("INSERT INTO TIPOS_PORCENTAJE_IVA (TIPO, DESCRIPCION) VALUES (5, '27%')")
        Ejecutar("INSERT INTO TIPOS_COMPROBANTE (TIPO, DESCRIPCION_CORTA) VALUES (1, 'FC')")
        Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2) VALUES (7, 1, 100, 1, 'A', 2, 100)")
        Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2) VALUES (7, 1, 101, 1, 'A', 2, 101)")
        Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2) VALUES (7, 1, 102, 1, 'A', 2, 102)")
        ' Item template on local 1 and price list 1: @P0 invoice, @P1 line, @P2 code, @P3
        ' quantity, @P4 net price, @P5 discount, @P6 VAT type.
        Const ITEM As String = "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CANTIDAD, PRECIO_NETO, IMPORTE_BONIFICACION, CODIGO_LISTA_PRECIOS, TIPO_PORCENTAJE_IVA) VALUES (7, 1, @P0, @P1, @P2, @P3, @P4, @P5, 1, @P6)"
        Const PRECIO As String = "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (7, @P0, 1, @P1)"
        ' 3 units invoiced at 100 with 30 of discount, listed now at 120: 60 more at 21%
        Ejecutar(ITEM, 100, 1, "A", 3D, 100D, 30D, 3)
        Ejecutar(PRECIO, "A", 120D)
        ' listed now cheaper: left out
        Ejecutar(ITEM, 100, 2, "B", 1D, 50D, 0D, 3)
        Ejecutar(PRECIO, "B", 40D)
        ' a second selected invoice: 2 units at 10, listed at 15: 10 more at 10.5%
        Ejecutar(ITEM, 101, 1, "C", 2D, 10D, 0D, 4)
        Ejecutar(PRECIO, "C", 15D)
        ' an invoice that is not selected
        Ejecutar(ITEM, 102, 1, "A", 50D, 100D, 0D, 3)

        ' The selection is the typed FACTURAS table: each row carries local, invoice and CHECKED
        ' set to True, and invoice 102 is never added.
        Dim seleccion As New DataSetMovimientos_ventas_facturas_calculo_diferencia_precios
        For Each registro As Integer In {100, 101}
            Dim fila = seleccion.FACTURAS.NewFACTURASRow
            fila.NUMERO_LOCAL = 1
            fila.REGISTRO = registro
            fila.CHECKED = True
            seleccion.FACTURAS.AddFACTURASRow(fila)
        Next

        Dim diferencias = oMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar.CalcularDiferencia(seleccion)

        ' One row per type in TIPOS_PORCENTAJE_IVA, including type 5, which has no items.
        Assert.Equal(3, diferencias.IMPORTES_DIFERENCIA.Count)
        ' FindByTIPO_PORCENTAJE_IVA looks a row up by the table's primary key, so each rate
        ' appears once.
        Assert.Equal(60D, diferencias.IMPORTES_DIFERENCIA.FindByTIPO_PORCENTAJE_IVA(3).IMPORTE_DIFERENCIA)
        Assert.Equal(10D, diferencias.IMPORTES_DIFERENCIA.FindByTIPO_PORCENTAJE_IVA(4).IMPORTE_DIFERENCIA)
        Assert.Equal(0D, diferencias.IMPORTES_DIFERENCIA.FindByTIPO_PORCENTAJE_IVA(5).IMPORTE_DIFERENCIA)
    End Sub

End Class
