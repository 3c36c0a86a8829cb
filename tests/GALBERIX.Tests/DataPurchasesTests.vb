' Tests of the purchases and weighbridge data layer (009, Fenix_Datos_GT) against the SQL Server stand-in
' (127.0.0.1:1433): a supplier invoice's totals and current-account balance, the weighbridge tickets as the program
' reads them and their imputation to invoices, the purchase vouchers' counter-voucher chain, and the supplier file.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Each test class instance gets a database of its own on the stand-in, with the purchase tables made by the data
''' layer's own CREATE methods and, where a statement reads a table of another part, that table with the columns read.
''' </summary>
<Collection("mDB")>
Public Class DataPurchasesDatabaseTests

    ''' <summary>
    ''' A new database name is built for every instance: the prefix plus the first eight hex digits
    ''' of a fresh GUID in upper case. xUnit creates one instance per test method, so every test
    ''' starts on empty tables, and no test can see another test's rows.
    ''' </summary>
    Private ReadOnly base As String = "GT_COMPRAS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' This uses SqlClient's host-comma-port form. The same value goes to CREATE_DATABASE and to
    ''' the connection parameters, so the database is made on the same server the tests connect to.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"
    ''' <summary>
    ''' These voucher type codes are inserted into TIPOS_COMPROBANTE during setup. The helpers and
    ''' assertions pass them wherever a voucher type is needed.
    ''' </summary>
    Private Const FACTURA_A As Short = 1
    ''' <summary>
    ''' The credit-note row is inserted with -1 where the invoice row has 1. The balance assertions
    ''' expect a credit note to subtract from the supplier's total.
    ''' </summary>
    Private Const NOTA_CREDITO_A As Short = 3

    ''' <summary>
    ''' The order matters. The database must exist, and mDB must point at it, before the first
    ''' EnTransaccion. That helper builds its connection string from mDB, and the data layer reads
    ''' REGISTRO_CUIT and USUARIO from there as well.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' The raw INSERTs and SELECTs in this class write and filter REGISTRO_CUIT = 7 by hand.
        ' That value must match this one, or the data layer's statements would not see those rows.
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        ' All tables are created in one transaction. If any CREATE or INSERT throws, Commit is
        ' never reached and disposing the connection rolls the whole setup back.
        EnTransaccion(Sub(trs)
                          oTIPOS_COMPROBANTE.CREATE(trs)
                          ' Codes 1 and 3 are cleared first. This lets the two INSERTs below add
                          ' them without a primary-key clash, whatever CREATE left in the table.
                          Ejecutar(trs, "DELETE FROM TIPOS_COMPROBANTE WHERE TIPO IN (1, 3)")
                          oTIPOS_COMPROBANTE.INSERT(trs, FACTURA_A, "FACTURA A", True, False, False, False, "FC", "A", "FC A", True, 1, 1, False, False, False, False, True)
                          oTIPOS_COMPROBANTE.INSERT(trs, NOTA_CREDITO_A, "NOTA DE CREDITO A", True, False, False, False, "NC", "A", "NC A", True, -1, 3, False, False, False, False, True)
                          oTABLA_PROVEEDORES.CREATE(trs)
                          oTABLA_PROVEEDORES_OPERADOR_INYM.CREATE(trs)
                          oCOMPRAS_FACTURAS.CREATE(trs)
                          oCOMPRAS_FACTURAS_ITEMS.CREATE(trs)
                          oCOMPRAS_FACTURAS_IMPUESTOS.CREATE(trs)
                          oCOMPRAS_FACTURAS_ORDENES_COMPRA.CREATE(trs)
                          oCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CREATE(trs)
                          oCOMPRAS_FACTURAS_RECEPCION.CREATE(trs)
                          oCOMPRAS_FACTURAS_TIQUES_BASCULA.CREATE(trs)
                          oTIQUES_BASCULA.CREATE(trs)
                          oTABLA_CHACRAS.CREATE(trs)
                          oTABLA_CUADRILLEROS.CREATE(trs)
                          oTABLA_BASCULAS.CREATE(trs)
                          oORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.CREATE(trs)
                          oTABLA_ITEMS_VENTA.CREATE(trs)
                          oVALES_COMPRA.CREATE(trs)
                          oCOMPRAS_RECEPCION.CREATE(trs)
                          oCOMPRAS_RECEPCION_ITEMS.CREATE(trs)
                          oCOMPRAS_RECEPCION_ORDENES_COMPRA.CREATE(trs)
                          oCOMPRAS_ORDENES_COMPRA_ITEMS.CREATE(trs)
                          oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.CREATE(trs)
                          ' lookups and payment orders belong to other parts; the statements read these columns
                          Ejecutar(trs, "CREATE TABLE TIPOS_DOCUMENTO (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          ' The lookup tables get only a key and a description. That is enough for
                          ' the joins in the statements under test to resolve; their contents stay
                          ' empty.
                          Ejecutar(trs, "CREATE TABLE TIPOS_PRODUCTOR_MATERIA_PRIMA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Ejecutar(trs, "CREATE TABLE TIPOS_PRECIO_MATERIA_PRIMA (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Ejecutar(trs, "CREATE TABLE TIPOS_COSECHADOR (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          ' The loop creates four lookup tables that share the same shape.
                          For Each tabla In {"TIPOS_COMPROBANTE_RECEPCION", "TIPOS_CONDICION_IVA_EMPRESA", "TIPOS_CONTROL_FACTURACION_REMITO", "TIPOS_RETENCION_ORDENES_PAGO"}
                              Ejecutar(trs, "CREATE TABLE " & tabla & " (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Next
                          Ejecutar(trs, "CREATE TABLE TIPOS_PROVINCIA (CODIGO SMALLINT NOT NULL PRIMARY KEY, NOMBRE NVARCHAR(100))")
                          ' TABLA_CLIENTES holds only the columns the statements read. It stays
                          ' empty here.
                          Ejecutar(trs, "CREATE TABLE TABLA_CLIENTES (REGISTRO_CUIT INT NOT NULL, NUMERO INT NOT NULL, NOMBRE NVARCHAR(50), TIPO_DOCUMENTO SMALLINT, NUMERO_DOCUMENTO NVARCHAR(20))")
                          ' The column order here is what the positional VALUES lists in the
                          ' balance test rely on: company, record, date, supplier, invoices
                          ' amount, advance, applied advances, void flag. Reordering the columns
                          ' would silently shift those amounts.
                          Ejecutar(trs, "CREATE TABLE ORDENES_PAGO (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME, NUMERO_PROVEEDOR INT, IMPORTE_FACTURAS MONEY, IMPORTE_PAGO_A_CUENTA MONEY, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA MONEY, ANULADO BIT)")
                      End Sub)
    End Sub

    ''' <summary>
    ''' This opens a fresh connection, starts a transaction, runs the action with it and commits. An
    ''' exception inside the action skips Commit, and disposing the connection rolls the work back.
    ''' As a result, each call leaves either all of its writes or none.
    ''' </summary>
    Private Shared Sub EnTransaccion(ByVal accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' The command is given both the connection and the transaction. SqlClient refuses to run a
    ''' command on a connection with a pending transaction unless that transaction is set on the
    ''' command.
    ''' </summary>
    Private Shared Sub Ejecutar(ByVal trs As SqlTransaction, ByVal sql As String)
        Using cmd As New SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' This overload runs a single statement in a transaction of its own. Later reads through Leer
    ''' see the change because it is already committed.
    ''' </summary>
    Private Shared Sub Ejecutar(ByVal sql As String)
        EnTransaccion(Sub(trs) Ejecutar(trs, sql))
    End Sub

    ''' <summary>
    ''' Every supplier gets the same address, document type and current-account sale condition; only
    ''' the number, name and document vary. The group name passed near the end is the one the
    ''' weighbridge test expects back as NOMBRE_GRUPO1. When operadores is Nothing, no operator
    ''' numbers are given.
    ''' </summary>
    Private Shared Sub NuevoProveedor(ByVal numero As Integer, ByVal nombre As String, ByVal cuit As String, Optional ByVal operadores As DataTable = Nothing)
        EnTransaccion(Sub(trs) oTABLA_PROVEEDORES.INSERT(trs, numero, nombre, CByte(1), CShort(1), cuit, "", "SAN MARTIN", "100", "", "", "POSADAS", "3300", CShort(14), "",
                                                         CByte(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE), "", "", "", False, "YERBATEROS", operadores))
    End Sub

    ''' <summary>A voucher of the supplier with one line of the given net and 21% VAT, as the purchase screens save it.</summary>
    Private Shared Function NuevaFactura(ByVal tipo As Short, ByVal numero2 As Integer, ByVal fecha As Date, ByVal proveedor As Integer, ByVal condicion_venta As mTiposGeneral.TiposCondicionVentaENUM,
                                         ByVal neto As Decimal, Optional ByVal ds As DataSetCOMPRAS_FACTURAS = Nothing) As Integer
        ' A caller may pass a dataset that already holds other child rows. The ticket test does
        ' this to save an invoice together with a ticket link; the single item line is added
        ' beside those rows.
        If ds Is Nothing Then ds = New DataSetCOMPRAS_FACTURAS
        Dim item = ds.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow
        ' The single line carries the whole net as its price with quantity 1. The header totals
        ' passed below therefore agree with the line.
        item.RENGLON = 1 : item.TIPO_CONCEPTO = 1 : item.CODIGO = "0-100" : item.DESCRIPCION = "HOJA VERDE" : item.CANTIDAD = 1 : item.PRECIO = neto
        item.TIPO_PORCENTAJE_IVA = CByte(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21) : item.PORCENTAJE_IVA = 21
        ' Worked example with a net of 1000: VAT is 1000 × 0.21 = 210, and the total is 1000 ×
        ' 1.21 = 1210. These are the figures the first test reads back.
        item.IMPORTE_GRAVADO = neto : item.IMPORTE_IVA = neto * 0.21D : item.IMPORTE_IVA_COMPUTABLE = neto * 0.21D : item.IMPORTE_TOTAL = neto * 1.21D
        ds.COMPRAS_FACTURAS_ITEMS.AddCOMPRAS_FACTURAS_ITEMSRow(item)
        Dim registro As Integer
        ' The record number comes back from INSERT through the captured local. The header document
        ' is fixed whatever the supplier is, and the name is read back with SELECT_NOMBRE, so
        ' NuevoProveedor must run first for the supplier passed. The header's gravado, VAT,
        ' computable VAT and total repeat the line's figures.
        EnTransaccion(Sub(trs) registro = oCOMPRAS_FACTURAS.INSERT(trs, TiposFormaEmisionFacturaCompraENUM.DESDE_COMPROBANTE, fecha, fecha, tipo, "A", 2, numero2, proveedor,
                                 CByte(1), CShort(1), "20111111112", oTABLA_PROVEEDORES.SELECT_NOMBRE(proveedor), CShort(14), "", CByte(condicion_venta), fecha.AddDays(30),
                                 neto, 0, 0, neto * 0.21D, neto * 0.21D, 0, 0, 0, 0, 0, 0, 0, 0, 0, neto * 1.21D, 0, Short.MinValue, "", CByte(0), Short.MinValue, "", Date.MinValue, Nothing,
                                 "", "", "", "", 0, False, ds, Nothing))
        ' The returned value is the record key that all later SELECT, UPDATE and DELETE calls
        ' take.
        Return registro
    End Function

    <Fact>
    Public Sub Supplier_invoice_is_saved_with_its_lines_and_its_totals_make_the_current_account_balance()
        ' Two suppliers are created so the balance queries can be shown to ignore another
        ' supplier's vouchers.
        NuevoProveedor(10, "ACOPIO SRL", "20111111112")
        NuevoProveedor(11, "OTRO SA", "20222222223")
        ' Supplier 10 receives: a current-account invoice of 1210, a credit note of 121, a cash
        ' invoice of 605, and an invoice of 363 that is voided below. Supplier 11 receives one of
        ' 847.
        Dim factura = NuevaFactura(FACTURA_A, 1, #3/1/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 1000D)
        Dim nota = NuevaFactura(NOTA_CREDITO_A, 2, #3/5/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 100D)
        Dim contado = NuevaFactura(FACTURA_A, 3, #3/6/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CONTADO, 500D)
        Dim anulada = NuevaFactura(FACTURA_A, 4, #3/7/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 300D)
        NuevaFactura(FACTURA_A, 5, #3/8/2024#, 11, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 700D)
        ' The fourth voucher is voided before any balance is read, so the first totals must leave
        ' out its 363.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.UPDATE_ANULAR(trs, anulada))

        ' Two vouchers saved one after the other get distinct record numbers.
        Assert.NotEqual(factura, nota)
        Assert.Equal(1210D, oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(factura))
        Assert.Equal(210D, oCOMPRAS_FACTURAS.SELECT_IMPORTE_IVA(factura))
        ' The per-rate VAT read from the lines, 210, matches the header's VAT. This is only true
        ' because NuevaFactura computes both from the same net.
        Assert.Equal(210D, oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(factura, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21))
        Assert.Single(oCOMPRAS_FACTURAS.SELECT_COMPRAS_FACTURAS_ITEMS(factura).Rows)
        ' The voucher is found by document, letter, point of sale 2, number 1 and year. The
        ' assertion at 125 shows the year takes part in the match: the same number in another year
        ' is not found.
        Assert.Equal(factura, oCOMPRAS_FACTURAS.SELECT_REGISTRO(1, "20111111112", "A", 2, 1, 2024))
        Assert.True(oCOMPRAS_FACTURAS.EXISTE(1, "20111111112", FACTURA_A, 2, 1, 2024))
        Assert.False(oCOMPRAS_FACTURAS.EXISTE(1, "20111111112", FACTURA_A, 2, 1, 2023))
        Assert.True(oCOMPRAS_FACTURAS.SELECT_ANULADO(anulada))
        ' No warehouse number was given at insert, and the value reads back as Short.MinValue.
        Assert.Equal(Short.MinValue, oCOMPRAS_FACTURAS.SELECT_NUMERO_ALMACEN(factura))

        ' current-account invoices less credit notes; cash and void ones and other suppliers' left out
        Assert.Equal(1210D - 121D, oTABLA_PROVEEDORES.SELECT_TOTAL_COMPRAS_FACTURAS_CTACTE_IMPORTE_TOTAL(10, Nothing, Nothing))
        ' With a date range that ends before the credit note's date, only the invoice falls
        ' inside, so the total is 1210.
        Assert.Equal(1210D, oTABLA_PROVEEDORES.SELECT_TOTAL_COMPRAS_FACTURAS_CTACTE_IMPORTE_TOTAL(10, #3/1/2024#, #3/4/2024#))

        ' a payment order pays 600 of the invoice and leaves an advance of 50
        Ejecutar("INSERT INTO ORDENES_PAGO VALUES (7, 1, '20240310', 10, 600, 50, 0, 0)")
        Ejecutar("INSERT INTO ORDENES_PAGO VALUES (7, 2, '20240311', 10, 999, 0, 0, 1)")
        ' The paid amount on the invoice itself is set to match the payment order.
        ' SELECT_SALDO_DEUDA_COMPRAS_FACTURAS below is expected to use this figure.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.UPDATE_IMPORTE_PAGADO(trs, factura, 600D))
        ' Worked: 1089 in vouchers, less 600 paid, less the 50 advance, gives 439. The void
        ' order's 999 is not deducted.
        Assert.Equal(1089D - 600D - 50D, oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(10, Nothing, Nothing))
        ' With an end date before both payment orders, nothing is deducted, so the balance is the
        ' 1089 in vouchers.
        Assert.Equal(1089D, oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(10, Nothing, #3/9/2024#))
        ' The invoice-debt figure is 1210 − 600 paid − 121 credit note = 489. Unlike the
        ' current-account balance, the advance does not lower it.
        Assert.Equal(1210D - 600D - 121D, oTABLA_PROVEEDORES.SELECT_SALDO_DEUDA_COMPRAS_FACTURAS(10, Nothing, Nothing))
        ' Only the valid order's 50 counts as an advance; the void order's amount does not.
        Assert.Equal(50D, oTABLA_PROVEEDORES.SELECT_SALDO_ADELANTO_TIPO_PROVEEDORES(10))
        Assert.True(oCOMPRAS_FACTURAS.EXISTE_PROVEEDOR(10))

        ' taking back the void brings the invoice into the balance again
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.UPDATE_REVERTIR_ANULAR(trs, anulada, False))
        ' Worked: 1089 + 363 = 1452 in vouchers, less 600 + 50 in payments, gives 802.
        Assert.Equal(1089D + 363D - 650D, oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(10, Nothing, Nothing))
        ' The cash invoice keeps its 605 total. It is only left out of the balances, not altered.
        Assert.Equal(605D, oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(contado))
    End Sub

    <Fact>
    Public Sub Updating_an_invoice_replaces_its_lines_and_deleting_it_removes_them()
        NuevoProveedor(10, "ACOPIO SRL", "20111111112")
        Dim factura = NuevaFactura(FACTURA_A, 1, #3/1/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 1000D)
        Dim ds As New DataSetCOMPRAS_FACTURAS
        For renglon As Short = 1 To 2
            Dim item = ds.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow
            item.RENGLON = renglon : item.CODIGO = "0-10" & renglon : item.CANTIDAD = renglon : item.IMPORTE_TOTAL = 100
            ds.COMPRAS_FACTURAS_ITEMS.AddCOMPRAS_FACTURAS_ITEMSRow(item)
        Next
        ' The header changes to net 200, VAT 42 and total 242, with a description and warehouse 2.
        ' The dataset carries the two new lines.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.UPDATE(trs, factura, TiposFormaEmisionFacturaCompraENUM.DESDE_COMPROBANTE, #3/1/2024#, #3/2/2024#, FACTURA_A, "A", 2, 1, 10,
                                 CByte(1), CShort(1), "20111111112", "ACOPIO SRL", CShort(14), "", CByte(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE), #4/1/2024#,
                                 200, 0, 0, 42, 42, 0, 0, 0, 0, 0, 0, 0, 0, 0, 242, 0, Short.MinValue, "CORREGIDA", CByte(0), CShort(2), "", Date.MinValue, Nothing,
                                 "", "", "", "", 0, False, ds))
        Assert.Equal(242D, oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(factura))
        Assert.Equal("CORREGIDA", oCOMPRAS_FACTURAS.SELECT_DESCRIPCION(factura))
        Assert.Equal(CShort(2), oCOMPRAS_FACTURAS.SELECT_NUMERO_ALMACEN(factura))
        ' Two lines remain, not three, so UPDATE replaced the saved line instead of adding to it.
        Assert.Equal(2, oCOMPRAS_FACTURAS.SELECT_COMPRAS_FACTURAS_ITEMS(factura).Rows.Count)
        Assert.Equal(2D, oCOMPRAS_FACTURAS_ITEMS.SELECT_CANTIDAD(factura, 2))

        ' Deleting the invoice must also remove its lines. After that, supplier 10 has no invoice
        ' left for EXISTE_PROVEEDOR to find.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.DELETE(trs, factura))
        Assert.Equal(0, oCOMPRAS_FACTURAS.SELECT_COMPRAS_FACTURAS_ITEMS(factura).Rows.Count)
        Assert.False(oCOMPRAS_FACTURAS.EXISTE_PROVEEDOR(10))
    End Sub

    <Fact>
    Public Sub Weighbridge_ticket_reads_with_its_supplier_crew_and_material_and_filters_by_what_is_left_to_invoice()
        NuevoProveedor(10, "ACOPIO SRL", "20111111112")
        ' The crew, farm and sale item rows exist only so the ticket statement's joins have names
        ' to return.
        Ejecutar("INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE, NUMERO_DOCUMENTO) VALUES (7, 4, 'CUADRILLA NORTE', '20333333334')")
        Ejecutar("INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (7, 10, 'LOTE ESTE')")
        Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (7, '0-100', 'HOJA VERDE', 'KG')")
        ' as the weighbridge writes them: 12000 gross - 2000 tare = 10000 net, 5% waste: 9500, at 0.30 a kilo 2850
        Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_BRUTO, PESO_TARA, PESO_NETO, PORCENTAJE_DESPERDICIO, PESO_NETO2, PRECIO_MATERIA_PRIMA, IMPORTE_TOTAL, NUMERO_CUADRILLERO, COSTO_CUADRILLERO, IMPORTE_TOTAL_CUADRILLERO, IMPORTE_PAGADO_CUADRILLERO, ANULADO) " &
                 "VALUES (7, 1, '20240301', 1, 501, " & CByte(eTIQUES_BASCULA.PROVEEDOR) & ", 10, '0-100', 12000, 2000, 10000, 5, 9500, 0.30, 2850, 4, 0.05, 475, 100, 0)")
        ' from the company's farm number 10, not yet priced
        Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_BRUTO, PESO_TARA, PESO_NETO, PESO_NETO2, ANULADO) VALUES (7, 2, '20240302', 1, 502, " & CByte(eTIQUES_BASCULA.CHACRAS) & ", 10, '0-100', 3000, 1000, 2000, 2000, 0)")

        ' A WHERE and an ORDER BY can be appended directly to oTIQUES_BASCULA.SQL using
        ' TIQUES_BASCULA-qualified columns, so the statement must end where a WHERE clause can
        ' follow.
        Dim dt = Leer(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = 7 ORDER BY TIQUES_BASCULA.REGISTRO")
        Assert.Equal(2, dt.Rows.Count)
        With dt.Rows(0)
            Assert.Equal(9500D, CDec(.Item("PESO_NETO2")))
            ' No invoice has been imputed to the ticket yet, so its invoiced weight reads as 0,
            ' not NULL.
            Assert.Equal(0D, CDec(.Item("PESO_FACTURADO")))
            Assert.Equal("ACOPIO SRL", .Item("NOMBRE").ToString)
            ' The group name is the one NuevoProveedor passes for every supplier.
            Assert.Equal("YERBATEROS", .Item("NOMBRE_GRUPO1").ToString)
            Assert.Equal("CUADRILLA NORTE", .Item("NOMBRE_CUADRILLERO2").ToString)
            Assert.Equal("20333333334", .Item("NUMERO_DOCUMENTO_TABLA_CUADRILLEROS").ToString)
            Assert.Equal("HOJA VERDE", .Item("DESCRIPCION_MATERIA_PRIMA").ToString)
            Assert.Equal("KG", .Item("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString)
        End With
        ' a farm's ticket takes the farm's name, not the supplier's with the same number
        Assert.Equal("LOTE ESTE", dt.Rows(1)("NOMBRE").ToString)
        ' Supplier 10 also exists. The joined name therefore depends on the producer type of the
        ' ticket, not on the number alone, and the supplier name stays NULL for the farm ticket.
        Assert.Equal("LOTE ESTE", dt.Rows(1)("NOMBRE_TABLA_CHACRAS").ToString)
        Assert.True(IsDBNull(dt.Rows(1)("NOMBRE_PROVEEDOR")))
        ' the callers filter on the wrapped table's columns and nest it
        Assert.Single(Leer(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = 7 AND NOT TIQUES_BASCULA.IMPORTE_TOTAL IS NULL AND TIQUES_BASCULA.PESO_NETO2 - TIQUES_BASCULA.PESO_FACTURADO <> 0").Rows)
        ' The wrapped statement is nested as a derived table named TIQUES_BASCULA, so it must not
        ' carry its own ORDER BY, which SQL Server rejects there. Worked: 9500 × 0.05 = 475 owed
        ' to the crew, less 100 paid, leaves 375. The farm ticket's NULL crew amounts are skipped
        ' by SUM.
        Assert.Equal(375D, CDec(Leer("SELECT SUM(IMPORTE_TOTAL_CUADRILLERO - IMPORTE_PAGADO_CUADRILLERO) FROM (" & oTIQUES_BASCULA.SQL & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = 10").Rows(0)(0)))
        ' The ticket without a crew reads back as 0, not as a missing value.
        Assert.Equal(4, oTIQUES_BASCULA.SELECT_NUMERO_CUADRILLERO(1))
        Assert.Equal(0, oTIQUES_BASCULA.SELECT_NUMERO_CUADRILLERO(2))
        Assert.True(oTIQUES_BASCULA.EXISTE_PROVEEDOR(10))
        ' Both tickets use number 10. EXISTE_CHACRA finds it only through the farm ticket, and
        ' EXISTE_PROVEEDOR only through the supplier ticket.
        Assert.True(oTIQUES_BASCULA.EXISTE_CHACRA(10))
        Assert.False(oTIQUES_BASCULA.EXISTE_CHACRA(11))
        Assert.True(oTIQUES_BASCULA.EXISTE_CUADRILLERO(4))
    End Sub

    <Fact>
    Public Sub Imputing_a_ticket_to_an_invoice_keeps_its_invoiced_weight()
        NuevoProveedor(10, "ACOPIO SRL", "20111111112")
        ' The ticket has a net weight of 10000 priced at 3000. The invoice saved next has a net of
        ' the same 3000.
        Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_BRUTO, PESO_TARA, PESO_NETO, PESO_NETO2, PRECIO_MATERIA_PRIMA, IMPORTE_TOTAL, ANULADO) VALUES (7, 1, '20240301', 1, 501, " & CByte(eTIQUES_BASCULA.PROVEEDOR) & ", 10, 12000, 2000, 10000, 10000, 0.3, 3000, 0)")
        Dim factura = NuevaFactura(FACTURA_A, 1, #3/1/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 3000D)

        Dim ds As New DataSetCOMPRAS_FACTURAS
        Dim link = ds.COMPRAS_FACTURAS_TIQUES_BASCULA.NewCOMPRAS_FACTURAS_TIQUES_BASCULARow
        link.RENGLON = 1 : link.REGISTRO_TIQUE_BASCULA = 1 : link.IMPORTE = 0 : link.PESO = 6000
        ds.COMPRAS_FACTURAS_TIQUES_BASCULA.AddCOMPRAS_FACTURAS_TIQUES_BASCULARow(link)
        ' Saving the link alone, with no change to the invoice, is expected to raise the ticket's
        ' invoiced weight to 6000.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS_TIQUES_BASCULA.INSERT(trs, factura, ds))
        Assert.Equal(6000D, PesoFacturado(1))

        ' Raising the link to the full 10000 leaves 10000 − 10000 = 0 to invoice. The ticket then
        ' drops out of the filter used at 228.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS_TIQUES_BASCULA.UPDATE_PESO(trs, factura, 1, 1, 10000D))
        Assert.Equal(10000D, PesoFacturado(1))
        Assert.Empty(Leer(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.PESO_NETO2 - TIQUES_BASCULA.PESO_FACTURADO <> 0").Rows)
        ' The wrapped statement also exposes which invoice the ticket was imputed to.
        Assert.Equal(factura, CInt(Leer(oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO = 1").Rows(0)("REGISTRO_COMPRAS_FACTURAS")))

        ' Removing the link takes the ticket's invoiced weight back to 0.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS_TIQUES_BASCULA.DELETE(trs, factura, 1, 1))
        Assert.Equal(0D, PesoFacturado(1))

        ' an invoice saved with the ticket link, then deleted, gives the weight back
        Dim otra = NuevaFactura(FACTURA_A, 2, #3/2/2024#, 10, mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 3000D, ds)
        Assert.Equal(6000D, PesoFacturado(1))
        ' Deleting an invoice that owns a link is expected to release the weight, just as deleting
        ' the link alone did.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.DELETE(trs, otra))
        Assert.Equal(0D, PesoFacturado(1))
    End Sub

    <Fact>
    Public Sub Counter_voucher_keeps_its_parent_and_the_first_voucher_of_the_chain()
        Dim primero, contravale, tercero As Integer
        EnTransaccion(Sub(trs)
                          ' The next number is read within the same transaction and incremented,
                          ' so the first voucher in an empty series gets number 1.
                          ' Integer.MinValue is passed for both parent and original, meaning
                          ' neither is given.
                          primero = oVALES_COMPRA.INSERT(trs, 5, #3/1/2024#, "A", oVALES_COMPRA.SELECT_ULTIMO_NUMERO(trs, "A") + 1, 1000D, 0D, 0D, "", Integer.MinValue, Integer.MinValue, 1)
                      End Sub)
        EnTransaccion(Sub(trs) oVALES_COMPRA.UPDATE_IMPORTE_USADO(trs, primero, 400D))
        Assert.Equal(400D, oVALES_COMPRA.SELECT_IMPORTE_USADO(primero))
        ' With no original given, the voucher reads back as its own original. That is why the
        ' calls below can pass SELECT_REGISTRO_ORIGINAL of any voucher without special cases.
        Assert.Equal(primero, oVALES_COMPRA.SELECT_REGISTRO_ORIGINAL(primero))
        Assert.False(oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(primero))

        EnTransaccion(Sub(trs)
                          ' The counter voucher is issued for 600, which equals the 1000 less the
                          ' 400 used. Its parent is the first voucher, and its original is read
                          ' from that voucher, which gives the first voucher itself.
                          contravale = oVALES_COMPRA.INSERT(trs, 5, #3/2/2024#, "A", oVALES_COMPRA.SELECT_ULTIMO_NUMERO(trs, "A") + 1, 600D, 0D, 0D, "", primero, oVALES_COMPRA.SELECT_REGISTRO_ORIGINAL(primero), 1)
                      End Sub)
        Assert.True(oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(primero))
        Assert.Equal(2, oVALES_COMPRA.SELECT_NUMERO(contravale))
        EnTransaccion(Sub(trs)
                          ' The third voucher takes its original from the counter voucher. This
                          ' passes the first voucher down the chain instead of the immediate
                          ' parent, as the assertion at 260 checks.
                          tercero = oVALES_COMPRA.INSERT(trs, 5, #3/3/2024#, "A", oVALES_COMPRA.SELECT_ULTIMO_NUMERO(trs, "A") + 1, 100D, 0D, 0D, "", contravale, oVALES_COMPRA.SELECT_REGISTRO_ORIGINAL(contravale), 1)
                      End Sub)
        Assert.Equal(primero, oVALES_COMPRA.SELECT_REGISTRO_ORIGINAL(tercero))
        ' A series with no vouchers reads its last number as 0. The call also accepts Nothing in
        ' place of a transaction.
        Assert.Equal(0, oVALES_COMPRA.SELECT_ULTIMO_NUMERO(Nothing, "B"))

        ' Once the third voucher is voided, the counter voucher is expected to report no derived
        ' voucher, so void vouchers do not count as children.
        EnTransaccion(Sub(trs) oVALES_COMPRA.UPDATE_ANULADO(trs, tercero, True, "ERROR"))
        Assert.True(oVALES_COMPRA.SELECT_ANULADO(tercero))
        Assert.False(oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(contravale))
        ' The row is read through oVALES_COMPRA.SQL with a qualified WHERE appended, like the
        ' ticket queries.
        Dim fila = Leer(oVALES_COMPRA.SQL & " WHERE VALES_COMPRA.REGISTRO_CUIT = 7 AND VALES_COMPRA.REGISTRO = " & contravale).Rows(0)
        ' Both the primitive and the original number of the counter voucher are shown as letter,
        ' dash and an eight-digit number, and both point to voucher 1.
        Assert.Equal("A-00000001", fila("NUMERO_PRIMITIVO").ToString)
        Assert.Equal("A-00000001", fila("NUMERO_ORIGINAL").ToString)
    End Sub

    <Fact>
    Public Sub Supplier_is_found_by_its_document_and_keeps_only_the_operator_numbers_given()
        ' The operator table needs a Byte TIPO column and a String NUMERO_OPERADOR column. Type 2
        ' is given an empty number.
        Dim operadores As New DataTable
        operadores.Columns.Add("TIPO", GetType(Byte))
        operadores.Columns.Add("NUMERO_OPERADOR", GetType(String))
        operadores.Rows.Add(CByte(1), "P-123")
        operadores.Rows.Add(CByte(2), "")
        NuevoProveedor(10, "ACOPIO SRL", "20111111112", operadores)

        Assert.True(oTABLA_PROVEEDORES.EXISTE(10))
        Assert.Equal(10, oTABLA_PROVEEDORES.SELECT_NUMERO(1, "20111111112"))
        Assert.False(oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(1, "20999999999"))
        ' Supplier 10 is the only supplier, so it is also the last number.
        Assert.Equal(10, oTABLA_PROVEEDORES.SELECT_ULTIMO_NUMERO())
        Assert.Equal(mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, oTABLA_PROVEEDORES.SELECT_CONDICION_IVA(10))
        ' Only one row is stored, holding the non-empty number. The row whose number is empty is
        ' not saved.
        Assert.Equal("P-123", Leer("SELECT NUMERO_OPERADOR FROM TABLA_PROVEEDORES_OPERADOR_INYM WHERE REGISTRO_CUIT = 7 AND NUMERO = 10").Rows.Cast(Of DataRow).Single()(0).ToString)

        ' The values are swapped: type 1 is emptied and type 2 gets a number. After UPDATE, the
        ' stored rows must follow the new values, not the old ones.
        operadores.Rows(0)("NUMERO_OPERADOR") = ""
        operadores.Rows(1)("NUMERO_OPERADOR") = "Q-9"
        EnTransaccion(Sub(trs) oTABLA_PROVEEDORES.UPDATE(trs, 10, "ACOPIO SA", CByte(1), CShort(1), "20111111112", "", "", "", "", "", "", "", CShort(14), "", CByte(1), "", "", "", True, "", operadores))
        Assert.Equal("ACOPIO SA", oTABLA_PROVEEDORES.SELECT_NOMBRE(10))
        ' A single row of type 2 remains. This shows the update both dropped the emptied type and
        ' added the newly filled one.
        Assert.Equal("2", Leer("SELECT TIPO FROM TABLA_PROVEEDORES_OPERADOR_INYM WHERE REGISTRO_CUIT = 7 AND NUMERO = 10").Rows.Cast(Of DataRow).Single()(0).ToString)

        ' Deleting the supplier also removes its operator rows, leaving that table empty.
        EnTransaccion(Sub(trs) oTABLA_PROVEEDORES.DELETE(trs, 10))
        Assert.False(oTABLA_PROVEEDORES.EXISTE(10))
        Assert.Empty(Leer("SELECT * FROM TABLA_PROVEEDORES_OPERADOR_INYM").Rows)
    End Sub

    <Fact>
    Public Sub Reception_is_saved_with_its_lines_and_orders_and_the_billing_control_marks_a_line()
        Dim ds As New DataSetCOMPRAS_RECEPCION
        Dim item = ds.COMPRAS_RECEPCION_ITEMS.NewCOMPRAS_RECEPCION_ITEMSRow
        ' The purchase unit has a coefficient of 1000, which SELECT_COEFICIENTE_UNIDAD_MEDIDA must
        ' return unchanged.
        item.RENGLON = 1 : item.TIPO_CONCEPTO = 1 : item.CODIGO = "0-100" : item.DESCRIPCION = "HOJA VERDE" : item.UNIDAD_MEDIDA_COMPRA = "TN" : item.COEFICIENTE_UNIDAD_MEDIDA = 1000
        ' Of the quantity received, 12 are accepted and 1 rejected, and nothing is billed yet. The
        ' accepted 12 is what SELECT_CANTIDAD_ACEPTADA is expected to read.
        item.CANTIDAD_ACEPTADO = 12 : item.CANTIDAD_RECHAZADO = 1 : item.CANTIDAD_FACTURADO = 0 : item.BULTO = False
        ds.COMPRAS_RECEPCION_ITEMS.AddCOMPRAS_RECEPCION_ITEMSRow(item)
        Dim orden = ds.COMPRAS_RECEPCION_ORDENES_COMPRA.NewCOMPRAS_RECEPCION_ORDENES_COMPRARow
        orden.RENGLON = 1 : orden.REGISTRO_ORDEN_COMPRA = 3 : orden.RENGLON_ORDEN_COMPRA = 1 : orden.CANTIDAD = 12
        ds.COMPRAS_RECEPCION_ORDENES_COMPRA.AddCOMPRAS_RECEPCION_ORDENES_COMPRARow(orden)
        Dim registro As Integer
        ' The reception date is later than the document date. The SELECT_FECHA_RECEPCION check at
        ' 312 must return the reception date, not the document date.
        EnTransaccion(Sub(trs) registro = oCOMPRAS_RECEPCION.INSERT(trs, 1, CShort(1), #3/4/2024#, #3/1/2024#, "R", 2, 77, 10, CByte(1), CShort(1), "20111111112", "ACOPIO SRL",
                                                                    "", "", "", "", "", "", CShort(14), "", "DEPOSITO", CByte(1), ds))
        Assert.Equal(77, oCOMPRAS_RECEPCION.SELECT_NUMERO2(registro))
        Assert.Equal(#3/4/2024#, oCOMPRAS_RECEPCION.SELECT_FECHA_RECEPCION(registro))
        Assert.Equal(12D, oCOMPRAS_RECEPCION_ITEMS.SELECT_CANTIDAD_ACEPTADA(registro, 1))
        Assert.Equal(1000D, oCOMPRAS_RECEPCION_ITEMS.SELECT_COEFICIENTE_UNIDAD_MEDIDA(registro, 1))
        Assert.Single(Leer("SELECT * FROM COMPRAS_RECEPCION_ORDENES_COMPRA WHERE REGISTRO_CUIT = 7 AND REGISTRO = " & registro).Rows)
        ' The filter uses the unseparated year-month-day literal form, which SQL Server reads the
        ' same way under any language setting.
        Assert.Single(Leer(oCOMPRAS_RECEPCION.SQL & " WHERE COMPRAS_RECEPCION.REGISTRO_CUIT = 7 AND FECHA_RECEPCION = '20240304'").Rows)

        ' the billing control: invoice B 0002-00000123 took 12; a point of sale not given is stored as NULL
        EnTransaccion(Sub(trs) oCOMPRAS_RECEPCION.UPDATE_COMPRAS_RECEPCION_ITEMS_FACTURADO(trs, registro, 1, 12D, "B", Int16.MinValue, 123, "OK"))
        ' The line is read raw from its table, so the NULL point of sale is seen as stored, not as
        ' converted by a SELECT method.
        Dim linea = Leer("SELECT * FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = 7 AND REGISTRO = " & registro).Rows(0)
        Assert.Equal(12D, CDec(linea("CANTIDAD_FACTURADO")))
        Assert.True(IsDBNull(linea("NUMERO1_FACTURA")))
        Assert.Equal(123, CInt(linea("NUMERO2_FACTURA")))

        ' a second save replaces the lines instead of adding to them
        EnTransaccion(Sub(trs) oCOMPRAS_RECEPCION.UPDATE(trs, registro, 1, CShort(1), #3/4/2024#, #3/1/2024#, "R", 2, 77, 10, CByte(1), CShort(1), "20111111112", "ACOPIO SRL",
                                                         "", "", "", "", "", "", CShort(14), "", "DEPOSITO", CByte(1), ds))
        Assert.Single(Leer("SELECT * FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = 7 AND REGISTRO = " & registro).Rows)
        Assert.True(oCOMPRAS_RECEPCION.EXISTE_PROVEEDOR(10))
        ' Deleting the reception removes its lines as well, and supplier 10 no longer has any
        ' reception.
        EnTransaccion(Sub(trs) oCOMPRAS_RECEPCION.DELETE(trs, registro))
        Assert.False(oCOMPRAS_RECEPCION.EXISTE_PROVEEDOR(10))
        Assert.Empty(Leer("SELECT * FROM COMPRAS_RECEPCION_ITEMS").Rows)
    End Sub

    <Fact>
    Public Sub Withholding_exception_covers_the_periods_from_its_first_to_its_last()
        EnTransaccion(Sub(trs) oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.INSERT(trs, 10, CByte(mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB), "", "2024/03", "2024/11", "CERTIFICADO"))
        Assert.True(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(10, mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB, "", "2024/03"))
        ' Both ends of the range count as covered. The period after the last one, and the same
        ' supplier under another withholding type, are not.
        Assert.True(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(10, mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB, "", "2024/11"))
        Assert.False(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(10, mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB, "", "2024/12"))
        Assert.False(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(10, mTiposGeneral.TiposRetencionOrdenesPagoENUM.IVA, "", "2024/05"))
        Assert.Equal("2024/03", oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.DESDE(10, CByte(mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB), ""))
        ' UPDATE moves the last period into the next year, so a period that was previously outside
        ' is now covered.
        EnTransaccion(Sub(trs) oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.UPDATE(trs, 10, CByte(mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB), "", "2024/03", "2025/02", ""))
        Assert.True(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(10, mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB, "", "2025/01"))
        Assert.Equal("1", Leer(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.SQL & " WHERE REGISTRO_CUIT = 7 AND NUMERO = 10").Rows(0)("TEXTO_CLAVE").ToString.Trim)
        EnTransaccion(Sub(trs) oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.DELETE(trs, 10, CByte(mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB), ""))
        ' After DELETE, no period is covered any more, even one inside the former range.
        Assert.False(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(10, mTiposGeneral.TiposRetencionOrdenesPagoENUM.IIBB, "", "2024/05"))
    End Sub

    ''' <summary>
    ''' The raw column is read for company 7. This shows what the imputation calls stored, without
    ''' the ticket statement's joins.
    ''' </summary>
    Private Shared Function PesoFacturado(ByVal registro As Integer) As Decimal
        Return CDec(Leer("SELECT PESO_FACTURADO FROM TIQUES_BASCULA WHERE REGISTRO_CUIT = 7 AND REGISTRO = " & registro).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Each call opens its own connection through SqlDataAdapter.Fill and reads outside any
    ''' transaction. It therefore sees only what EnTransaccion has already committed.
    ''' </summary>
    Private Shared Function Leer(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Class
