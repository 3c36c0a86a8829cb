' Tests of the sales data layer (009, Fenix_Datos_GT) against the SQL Server stand-in (127.0.0.1:1433): the numbering
' of a point of sale, the price of an item from its list, and a customer's current-account balance.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Each test class instance gets a database of its own on the stand-in, with the sales tables made by the data
''' layer's own CREATE methods and, where a statement reads a table of another part, that table as the part makes it.
''' </summary>
<Collection("mDB")>
Public Class DataSalesDatabaseTests

    ''' <summary>
    ''' Each database gets its own name: a fixed prefix plus the first 8 hex digits of a new GUID,
    ''' upper-cased. xUnit builds a new instance of the class for every Fact, so every test runs
    ''' against empty tables and no rows leak from one test into another.
    ''' </summary>
    Private ReadOnly base As String = "GT_VENTAS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' SqlClient writes a TCP port after a comma rather than a colon, which is why the server
    ''' string uses the form host,port.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' The order here matters. The database must exist before mDB is pointed at it, and mDB must
    ''' hold the connection parameters before EnTransaccion runs, because EnTransaccion builds its
    ''' connection string from mDB. REGISTRO_CUIT is set to 7 because the raw SQL in these tests
    ''' writes and filters on the literal company 7. The class is in the "mDB" collection, so xUnit
    ''' does not run it in parallel with other classes that share mDB's settings.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        ' Every table is created inside one transaction. If any CREATE throws, Commit is never
        ' reached, and nothing of the schema is kept once the connection closes.
        EnTransaccion(Sub(trs)
                          oTABLA_CUITS.CREATE(trs)
                          oTIPOS_PORCENTAJE_IVA.CREATE(trs)
                          oTIPOS_CONDICION_IVA_CLIENTE.CREATE(trs)
                          oTIPOS_COMPROBANTE.CREATE(trs)
                          ' The voucher types are filled as well as created. The balance test
                          ' reads the sign of type 11 through oTIPOS_COMPROBANTE, and the voucher
                          ' query reads that sign too, so an empty table would not give the
                          ' figures those asserts expect.
                          oTIPOS_COMPROBANTE.INICIALIZA(trs)
                          oTABLA_PUNTOS_VENTA.CREATE(trs)
                          oTABLA_LISTAS_PRECIOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA.CREATE(trs)
                          oTABLA_ITEMS_VENTA_BULTOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA_PRECIOS.CREATE(trs)
                          oTABLA_FAMILIAS_ITEMS.CREATE(trs)
                          oTIPOS_ACTUALIZACION_PRECIOS_VENTA.CREATE(trs)
                          oTABLA_CLIENTES.CREATE(trs)
                          oTABLA_CLIENTES.CREATE_TABLA_CLIENTES_EXCLUSION_IMPUESTOS(trs)
                          oVENTAS_FACTURAS.CREATE(trs)
                          oVENTAS_FACTURAS_ITEMS.CREATE(trs)
                          oVENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
                          oVENTAS_FACTURAS_REMITOS.CREATE(trs)
                          oVENTAS_FACTURAS_PEDIDOS.CREATE(trs)
                          oVENTAS_FACTURAS_FACTURAS.CREATE(trs)
                          oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS_ITEMS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS_REMITOS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS_FACTURAS.CREATE(trs)
                          oCOLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(trs)
                          ' lookups, stock entries and purchase vouchers belong to other parts; the statements read these columns
                          Ejecutar(trs, "CREATE TABLE TIPOS_DOCUMENTO (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Ejecutar(trs, "CREATE TABLE TIPOS_CONDICION_VENTA (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Ejecutar(trs, "CREATE TABLE TIPOS_MONEDA (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), SIGNO NVARCHAR(5))")
                          ' The columns are the ones the raw INSERT of the balance test writes and
                          ' the voucher-debt query reads. The test inserts NUMERO_LOCAL 0 and
                          ' REGISTRO 1, and the receipt's voucher row points at REGISTRO 1.
                          Ejecutar(trs, "CREATE TABLE VALES_COMPRA (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME, NUMERO_CLIENTE INT, IMPORTE MONEY, IMPORTE_PAGADO MONEY, ANULADO BIT, REGISTRO_PRIMITIVO INT, NUMERO_UNIDAD_NEGOCIO TINYINT)")
                          oRECIBOS.CREATE(trs)
                          oRECIBOS_FACTURAS.CREATE(trs)
                          oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.CREATE(trs)
                          oRECIBOS_OTROS_CONCEPTOS.CREATE(trs)
                          oRECIBOS_VALES_COMPRA.CREATE(trs)
                          Ejecutar(trs, "CREATE TABLE ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, RENGLON SMALLINT NOT NULL, CODIGO NVARCHAR(12), NUMERO_ALMACEN INT, CANTIDAD_INGRESO DECIMAL(18, 4), CANTIDAD_EGRESO DECIMAL(18, 4))")
                          ' the item list query also reads the item's stores, supplier codes, department, cost account and bar-code and ticket types
                          oTABLA_ITEMS_VENTA_ALMACENES.CREATE(trs)
                          oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CREATE(trs)
                          oTABLA_DEPARTAMENTOS_ITEMS.CREATE(trs)
                          oTABLA_CUENTAS_COSTOS.CREATE(trs)
                          oTIPOS_CODIGO_BARRA.CREATE(trs)
                          oTIPOS_IMPRESION_TIQUE_ITEM_VENTA.CREATE(trs)
                          ' This helper from another test class runs on the same transaction, so
                          ' the tables it adds are committed together with the rest of the schema.
                          SalesInvoiceListColumnsTests.TablasDeLaListaDeFacturas(trs)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Each call opens a new connection, runs the action on a fresh transaction and commits. The
    ''' helpers use it so that their rows are committed before the data-layer SELECT methods read
    ''' them over their own connections.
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
    ''' SqlClient refuses to run a command on a connection with a pending local transaction unless
    ''' the command is given that transaction, so the transaction is passed along with its
    ''' connection.
    ''' </summary>
    Private Shared Sub Ejecutar(ByVal trs As SqlTransaction, ByVal sql As String)
        Using cmd As New SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The company row uses REGISTRO 7 to match mDB.REGISTRO_CUIT. The IVA condition is sent as a
    ''' byte parameter, so each test can choose the company's tax condition.
    ''' </summary>
    Private Shared Sub NuevaEmpresa(ByVal condicion_iva As mTiposGeneral.TiposCondicionIvaEmpresasENUM)
        EnTransaccion(Sub(trs)
                          Using cmd As New SqlCommand("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE, CONDICION_IVA) VALUES (7, '20-12345678-6', 'EMPRESA SA', @CONDICION_IVA)", trs.Connection, trs)
                              cmd.Parameters.AddWithValue("@CONDICION_IVA", CByte(condicion_iva))
                              cmd.ExecuteNonQuery()
                          End Using
                      End Sub)
    End Sub

    ''' <summary>
    ''' The bar code is "779" followed by the item code as EAN13, so item 100 is found by "779100".
    ''' The short description is Left(descripcion, 20); for "YERBA MATE 1 KG" (15 characters) it is
    ''' the whole text. The item-card test reads back the coefficient 12, IVA 21 and the cost date
    ''' given here. The bundle flag is True exactly when a bundle dataset is passed.
    ''' </summary>
    Private Shared Sub NuevoItem(ByVal trs As SqlTransaction, ByVal codigo As String, ByVal descripcion As String, ByVal bultos As DataSetTABLA_ITEMS_VENTA)
        oTABLA_ITEMS_VENTA.INSERT(trs, codigo, descripcion, "", "", Left(descripcion, 20), "779" & codigo, mTiposGeneral.TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                  Integer.MinValue, Short.MinValue, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                  mTiposGeneral.TiposItemsVentaENUM._NORMAL, 80D, mTiposGeneral.TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, New Date(2024, 3, 1),
                                  0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, bultos IsNot Nothing, False, "", False, "", False, bultos)
    End Sub

    ''' <summary>Saves a voucher of point of sale 3 as the invoicing screens do; only the figures the rules read are given.</summary>
    Private Shared Function NuevaFactura(ByVal tipo As Short, ByVal numero2 As Integer, ByVal fecha As Date, ByVal cliente As Integer, ByVal condicion_venta As Integer, ByVal total As Decimal,
                                         Optional ByVal contado As Decimal = 0D, Optional ByVal pagado As Decimal = 0D, Optional ByVal ds As DataSetVENTAS_FACTURAS = Nothing) As Integer
        ' The lambda assigns registro inside the transaction, and the value is read only after
        ' EnTransaccion has committed and returned.
        Dim registro As Integer
        EnTransaccion(Sub(trs)
                          ' The taxed amount is total / 1.21, rounded to 2 places, and IVA is the
                          ' remainder, so the two always add up to the total exactly. For example,
                          ' 302.5 splits into 250 and 52.5, and 1000 splits into 826.45 and
                          ' 173.55.
                          registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, fecha, tipo, "B", 3, numero2, numero2, cliente, 5, 96, "20123456", "CLIENTE " & cliente, "", "", "", "", "POSADAS", "3300", 14, "",
                                                             condicion_venta, 1, importe_gravado:=Math.Round(total / 1.21D, 2), importe_iva:=total - Math.Round(total / 1.21D, 2), importe_total:=total,
                                                             importe_contado:=contado, importe_pagado:=pagado, tipo_moneda:=CInt(mTiposGeneral.TiposMonedaENUM.PESOS), cotizacion_moneda:=1D,
                                                             dataset_factura:=ds, version:="test")
                      End Sub)
        Return registro
    End Function

    ''' <summary>Saves a receipt of customer 10 at point of sale 3 with the totals the balance reads and the rows of ds.</summary>
    Private Shared Function NuevoRecibo(ByVal fecha As Date, ByVal numero2 As Integer, ByVal facturas As Decimal, ByVal vales As Decimal, ByVal adelanto As Decimal, ByVal adelantos_usados As Decimal, ByVal ds As DataSetVENTAS_RECIBOS) As Integer
        ' The receipt total is invoices + vouchers + advance − advances used. The advance receipt
        ' gives 0 + 0 + 100 − 0 = 100, and the paying receipt gives 300 + 20 + 0 − 40 = 280.
        Dim registro As Integer
        EnTransaccion(Sub(trs)
                          registro = oRECIBOS.INSERT(trs, 1, fecha, 3, numero2, "", 10, "CLIENTE 10", 96, "20123456", "", "", "", "", "POSADAS", "3300", 14, "", facturas, 0D, vales, 0D, adelanto, adelantos_usados,
                                                     facturas + vales + adelanto - adelantos_usados, 0D, 0D, 0D, CInt(mTiposGeneral.TiposMonedaENUM.PESOS), 1D, 1, 1, 0, "", ds, Nothing)
                      End Sub)
        Return registro
    End Function

    <Fact>
    Public Sub Next_invoice_number_of_a_point_of_sale_follows_the_counter_of_its_voucher_type()
        EnTransaccion(Sub(trs)
                          ' Two points of sale are created so the asserts can show that a counter
                          ' change at point 3 leaves point 4 alone.
                          oTABLA_PUNTOS_VENTA.INSERT(trs, 3, 14S, 1, "SAN MARTIN 123", "POSADAS", "", Nothing, "CAJA 3", Integer.MinValue, 0, 0, 1)
                          oTABLA_PUNTOS_VENTA.INSERT(trs, 4, 14S, 1, "SAN MARTIN 123", "POSADAS", "", Nothing, "CAJA 4", Integer.MinValue, 2, 0, 0)
                      End Sub)
        Assert.True(oTABLA_PUNTOS_VENTA.EXISTE(3))
        Assert.Equal(2, oTABLA_PUNTOS_VENTA.SELECT_COUNT())
        ' a new point of sale starts every type at 0, so its first invoice is number 1
        Assert.Equal(0, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(3, 6))
        ' saving invoice 41 of type 6 makes 42 the next one, of that type and point of sale only
        EnTransaccion(Sub(trs) oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(trs, 3, 6, 41))
        ' After the counter is set to 41, the stored value reads back as 41, so the next number is
        ' 42. Type 1 at point 3 and type 6 at point 4 stay at 0.
        Assert.Equal(42, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(3, 6) + 1)
        Assert.Equal(0, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(3, 1))
        Assert.Equal(0, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(4, 6))
        ' receipts keep their own counter
        EnTransaccion(Sub(trs) oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_RECIBO(trs, 3, 7))
        ' Setting the receipt counter to 7 does not touch the invoice counter of type 6, which is
        ' still 41.
        Assert.Equal(7, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_RECIBO(3))
        Assert.Equal(41, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(3, 6))
        ' a rollback leaves the counter where it was
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs = cn.BeginTransaction()
                oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(trs, 3, 6, 42)
                trs.Rollback()
            End Using
        End Using
        Assert.Equal(41, oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(3, 6))
    End Sub

    <Fact>
    Public Sub A_voucher_type_without_counter_is_refused()
        EnTransaccion(Sub(trs) oTABLA_PUNTOS_VENTA.INSERT(trs, 3, 14S, 1, "", "", "", Nothing, "", Integer.MinValue, 0, 0, 0))
        ' Type 5000 has no counter at the point of sale, and the test expects an ArgumentException
        ' rather than a zero.
        Assert.Throws(Of ArgumentException)(Function() oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(3, 5000))
    End Sub

    <Fact>
    Public Sub Point_of_sale_without_unit_establishment_or_cost_centre_reads_the_markers_the_callers_test()
        EnTransaccion(Sub(trs)
                          oTABLA_PUNTOS_VENTA.INSERT(trs, 3, 14S, 1, "", "", "", Nothing, "", Integer.MinValue, 0, 0, 0)
                          oTABLA_PUNTOS_VENTA.INSERT(trs, 4, 14S, 1, "", "", "12345678901234", New Date(2025, 6, 30), "", 9, 2, 1, 5)
                      End Sub)
        ' Point 3 was inserted without a cost centre or any other optional value. The asserts
        ' expect 0 for the unit, Short.MinValue for the establishment and Integer.MinValue for the
        ' cost centre, which are the markers callers compare against.
        Assert.Equal(0, oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(3))
        Assert.Equal(Short.MinValue, oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(3))
        Assert.Equal(Integer.MinValue, oTABLA_PUNTOS_VENTA.SELECT_REGISTRO_CENTRO_COSTO(3))
        ' Point 4 was inserted with 9, 2, 1, 5 in those positions. The asserts expect cost centre
        ' 9, unit 2 and establishment 5, plus the CAI expiry given at insert.
        Assert.Equal(2, oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(4))
        Assert.Equal(5S, oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(4))
        Assert.Equal(9, oTABLA_PUNTOS_VENTA.SELECT_REGISTRO_CENTRO_COSTO(4))
        Assert.Equal(New Date(2025, 6, 30), oTABLA_PUNTOS_VENTA.SELECT_FECHA_VENCE_CAI(4))
        ' Unit 2 exists because point 4 carries it. No point of sale was given unit 3.
        Assert.True(oTABLA_PUNTOS_VENTA.EXISTE_UNIDAD_NEGOCIO(2))
        Assert.False(oTABLA_PUNTOS_VENTA.EXISTE_UNIDAD_NEGOCIO(3))
    End Sub

    <Fact>
    Public Sub Price_of_an_item_comes_from_its_list_and_the_list_query_adds_the_taxes()
        NuevaEmpresa(mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO)
        EnTransaccion(Sub(trs)
                          ' List 1 has 0 days of validity and list 2 has 15;
                          ' SELECT_DIAS_VIGENCIA(2) reads the 15 back.
                          oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA DE PRECIOS PRINCIPAL", 0)
                          oTABLA_LISTAS_PRECIOS.INSERT(trs, 2, "MAYORISTA", 15)
                          NuevoItem(trs, "100", "YERBA MATE 1 KG", Nothing)
                          oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 200D, New Date(2024, 3, 2), mTiposGeneral.TiposActualizacionPrecioVentaENUM.Manual, Single.MinValue, Single.MinValue)
                          oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 2, 150D, New Date(2024, 3, 2), mTiposGeneral.TiposActualizacionPrecioVentaENUM.Manual, 30.0F, 0.0F, 10D)
                      End Sub)
        Assert.Equal(200D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("100", 1))
        Assert.Equal(150D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("100", 2))
        ' An item with no price on list 3, or a code that does not exist, is expected to give 0
        ' rather than to throw.
        Assert.Equal(0D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("100", 3))
        Assert.Equal(0D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("999", 1))
        Assert.True(oTABLA_ITEMS_VENTA_PRECIOS.EXISTE("100", 2))
        Assert.Equal(15, oTABLA_LISTAS_PRECIOS.SELECT_DIAS_VIGENCIA(2))
        ' a new price replaces the old one of that list only
        EnTransaccion(Sub(trs) oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_PRECIO_VENTA(trs, "100", 1, 220D, New Date(2024, 4, 1)))
        Assert.Equal(220D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("100", 1))
        Assert.Equal(New Date(2024, 4, 1), oTABLA_ITEMS_VENTA_PRECIOS.SELECT_FECHA_PRECIO("100", 1))
        Assert.Equal(150D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("100", 2))
        ' a registered company keeps prices without IVA: 220 net is 266.20 with 21 %
        Dim dt As New DataTable
        ' The list query is used as a base, and a WHERE on company and list code is appended, so
        ' only item 100's row on list 1 comes back.
        Using da As New SqlDataAdapter(oTABLA_ITEMS_VENTA_PRECIOS.SQL(1) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO", mDB.CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@CODIGO", 1)
            da.Fill(dt)
        End Using
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("YERBA MATE 1 KG", dt.Rows(0)("DESCRIPCION"))
        Assert.Equal(220D, Convert.ToDecimal(dt.Rows(0)("PRECIO_NETO")))
        ' The company was created as RESPONSABLE_INSCRIPTO, so the stored 220 is net. The final
        ' price is 220 × 1.21 = 266.2, rounded to 2 places before the comparison.
        Assert.Equal(266.2D, Math.Round(Convert.ToDecimal(dt.Rows(0)("PRECIO_FINAL")), 2))
        ' removing the list takes its prices along
        oTABLA_LISTAS_PRECIOS.DELETE(2)
        Assert.False(oTABLA_ITEMS_VENTA_PRECIOS.EXISTE("100", 2))
        Assert.Equal(1, oTABLA_LISTAS_PRECIOS.SELECT_COUNT())
    End Sub

    <Fact>
    Public Sub Item_card_is_read_back_and_a_new_code_carries_its_bundle_and_prices()
        EnTransaccion(Sub(trs)
                          NuevoItem(trs, "100", "YERBA MATE 1 KG", Nothing)
                          ' Item 200 is set up as a bundle of 6 units of item 100 at 100 % of its
                          ' price. Passing this dataset to NuevoItem also turns on the bundle
                          ' flag.
                          Dim partes As New DataSetTABLA_ITEMS_VENTA
                          Dim parte = partes.TABLA_ITEMS_VENTA_BULTOS.NewTABLA_ITEMS_VENTA_BULTOSRow
                          parte.CODIGO_ELEMENTO = "100"
                          parte.CANTIDAD = 6D
                          parte.PORCENTAJE_PRECIO = 100D
                          partes.TABLA_ITEMS_VENTA_BULTOS.AddTABLA_ITEMS_VENTA_BULTOSRow(parte)
                          NuevoItem(trs, "200", "YERBA MATE X 6", partes)
                          oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 200D, Date.Now, mTiposGeneral.TiposActualizacionPrecioVentaENUM.Manual, 0.0F, 0.0F)
                      End Sub)
        Assert.True(oTABLA_ITEMS_VENTA.EXISTE("100"))
        Assert.Equal("YERBA MATE 1 KG", oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION("100"))
        Assert.Equal("100", oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.EAN13, "779100"))
        Assert.False(oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(mTiposGeneral.TiposCodigoBarraENUM.EAN13, "779999"))
        Assert.Equal(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, oTABLA_ITEMS_VENTA.SELECT_TIPO_PORCENTAJE_IVA("100"))
        Assert.Equal(12D, oTABLA_ITEMS_VENTA.SELECT_COEFICIENTE_UNIDAD_MEDIDA("100"))
        Assert.Equal(New Date(2024, 3, 1), oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO("100"))
        Assert.True(oTABLA_ITEMS_VENTA.SELECT_ACTIVO("100"))
        Assert.True(oTABLA_ITEMS_VENTA.SELECT_BULTO("200"))
        ' The codes are 100 and 200, so the highest numeric code is expected to be 200.
        Assert.Equal(200L, oTABLA_ITEMS_VENTA.CALCULA_ULTIMO_CODIGO_NUMERICO())
        ' a purchase of 80 with 25 % on top costs 100
        EnTransaccion(Sub(trs) oTABLA_ITEMS_VENTA.UPDATE_PRECIO_COSTO(trs, "100", 80D, 25D, New Date(2024, 5, 1)))
        Assert.Equal(100D, Convert.ToDecimal(oTABLA_ITEMS_VENTA.SELECT_DATATABLE("100").Rows(0)("PRECIO_COSTO")))
        ' renaming the item: the bundle that holds it and its prices follow
        EnTransaccion(Sub(trs)
                          oTABLA_ITEMS_VENTA.UPDATE_CODIGO(trs, "100", "101")
                          oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_CODIGO_ITEM(trs, "100", "101")
                      End Sub)
        Assert.False(oTABLA_ITEMS_VENTA.EXISTE("100"))
        Assert.Equal(200D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("101", 1))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd As New SqlCommand("SELECT CODIGO_ELEMENTO FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = 7 AND CODIGO = '200'", cn)
                Assert.Equal("101", cmd.ExecuteScalar())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Invoice_is_saved_with_its_lines_and_found_by_type_and_number()
        Dim ds As New DataSetVENTAS_FACTURAS
        ' Each tuple holds a code, a quantity and a price. The lines are 2 × 121 = 242 and 1 ×
        ' 60.5 = 60.5, which add up to the 302.5 passed as the total. The tax base of 250 is the
        ' taxed part of that total, and 2 % of it is 5.
        For Each linea In {("100", 2D, 121D), ("200", 1D, 60.5D)}
            Dim item = ds.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
            item.CODIGO = linea.Item1
            item.DESCRIPCION = "ITEM " & linea.Item1
            item.CANTIDAD = linea.Item2
            item.PRECIO = linea.Item3
            item.IMPORTE_TOTAL = linea.Item2 * linea.Item3
            ds.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(item)
        Next
        Dim impuesto = ds.VENTAS_FACTURAS_IMPUESTOS.NewVENTAS_FACTURAS_IMPUESTOSRow
        impuesto.DESCRIPCION = "PERCEPCION IIBB"
        impuesto.BASE_IMPONIBLE = 250D
        impuesto.ALICUOTA = 2D
        impuesto.IMPORTE = 5D
        ds.VENTAS_FACTURAS_IMPUESTOS.AddVENTAS_FACTURAS_IMPUESTOSRow(impuesto)
        ' a removed line is not saved
        ds.VENTAS_FACTURAS_ITEMS.AcceptChanges()
        Dim quitado = ds.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
        quitado.CODIGO = "300"
        ds.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(quitado)
        ' Calling Delete on an Added row removes it from the table outright. Accepting it first
        ' keeps it in the table as a Deleted row, which the save is then expected to skip, leaving
        ' 2 lines.
        quitado.AcceptChanges()
        quitado.Delete()

        Dim r1 As Integer = NuevaFactura(6, 41, New Date(2024, 3, 1), 10, 1, 302.5D, ds:=ds)
        Dim r2 As Integer = NuevaFactura(6, 42, New Date(2024, 3, 2), 10, 1, 100D)
        ' Two invoices saved one after the other are expected to get consecutive register numbers.
        Assert.Equal(r1 + 1, r2)
        Assert.True(oVENTAS_FACTURAS.EXISTE(6, 3, 41))
        Assert.False(oVENTAS_FACTURAS.EXISTE(6, 3, 43))
        Assert.Equal(r1, oVENTAS_FACTURAS.SELECT_REGISTRO(6, 3, 41))
        Assert.Equal(302.5D, oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(mDB.P_NUMERO_LOCAL, r1))
        ' The asserts expect one sheet, Integer.MinValue when no salesman was given, and a rate of
        ' 1 for pesos.
        Assert.Equal(1, oVENTAS_FACTURAS.SELECT_HOJAS(mDB.P_NUMERO_LOCAL, r1))
        Assert.Equal(Integer.MinValue, oVENTAS_FACTURAS.SELECT_NUMERO_VENDEDOR(mDB.P_NUMERO_LOCAL, r1))
        Assert.Equal(1D, oVENTAS_FACTURAS.SELECT_COTIZACION_MONEDA(mDB.P_NUMERO_LOCAL, r1))
        Dim lineas As New DataTable
        ' The line query is filtered to r1 and ordered by RENGLON. Line numbers start at 1, and
        ' the second line is code 200 for 60.5.
        Using da As New SqlDataAdapter(oVENTAS_FACTURAS_ITEMS.SQL() & " WHERE VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.REGISTRO = @REGISTRO ORDER BY VENTAS_FACTURAS_ITEMS.RENGLON", mDB.CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", r1)
            da.Fill(lineas)
        End Using
        Assert.Equal(2, lineas.Rows.Count)
        Assert.Equal(1, Convert.ToInt32(lineas.Rows(0)("RENGLON")))
        Assert.Equal("200", lineas.Rows(1)("CODIGO"))
        Assert.Equal(60.5D, Convert.ToDecimal(lineas.Rows(1)("IMPORTE_TOTAL")))
        ' deleting the voucher takes its lines and taxes along
        EnTransaccion(Sub(trs) oVENTAS_FACTURAS.DELETE(trs, mDB.P_NUMERO_LOCAL, r1))
        Assert.False(oVENTAS_FACTURAS.EXISTE(mDB.P_NUMERO_LOCAL, r1))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            For Each tabla In {"VENTAS_FACTURAS_ITEMS", "VENTAS_FACTURAS_IMPUESTOS"}
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM " & tabla & " WHERE REGISTRO_CUIT = 7", cn)
                    Assert.Equal(0, CInt(cmd.ExecuteScalar()))
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Customer_balance_adds_invoices_on_account_and_subtracts_what_was_paid()
        ' Type 11 carries sign −1, which is how the credit note is subtracted from the balance.
        Assert.Equal(-1S, oTIPOS_COMPROBANTE.SELECT_SIGNO(11))
        EnTransaccion(Sub(trs) oTABLA_CLIENTES.INSERT(trs, 10, "CLIENTE 10", 5, 1, 96, "20123456", "", "", "", "", "", "POSADAS", "3300", 14, "", 1, "", "", "", 1, 0D, 0D, False,
                                                      CByte(mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE), 5000D, "", "", Nothing))
        Assert.Equal(5000D, oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(10))
        ' Any condition other than on account will do for the cash sale, so the on-account value
        ' plus 100 is used.
        Dim ctacte As Integer = mTiposGeneral.CondicionVentaENUM.Cuenta_corriente
        Dim contado As Integer = ctacte + 100
        ' on account: invoice 1000 (200 paid in cash at the sale), credit note 100; a cash sale and a voided invoice do not count
        Dim factura As Integer = NuevaFactura(6, 1, New Date(2024, 3, 1), 10, ctacte, 1000D, contado:=200D, pagado:=200D)
        NuevaFactura(11, 1, New Date(2024, 3, 10), 10, ctacte, 100D)
        NuevaFactura(6, 2, New Date(2024, 3, 11), 10, contado, 500D)
        Dim anulada As Integer = NuevaFactura(6, 3, New Date(2024, 3, 12), 10, ctacte, 300D)
        EnTransaccion(Sub(trs) oVENTAS_FACTURAS.UPDATE_ANULAR(trs, Nothing, mDB.P_NUMERO_LOCAL, anulada))
        Assert.True(oVENTAS_FACTURAS.SELECT_ANULADO(mDB.P_NUMERO_LOCAL, anulada))
        ' another customer's invoice does not count either
        NuevaFactura(6, 4, New Date(2024, 3, 12), 11, ctacte, 999D)
        ' Only customer 10's live invoices on account count. 1000 − 100 = 900, while the 500 cash
        ' sale, the voided 300 and customer 11's 999 are left out.
        Assert.Equal(900D, oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_CTACTE_IMPORTE_TOTAL(10, Nothing, Nothing, True, True, mTiposGeneral.TiposMonedaENUM.PESOS))
        ' The balance subtracts what was paid at the sale: 900 − 200 = 700.
        Assert.Equal(900D - 200D, oTABLA_CLIENTES.SELECT_CTACTE_SALDO(10, Nothing, Nothing, True, True, mTiposGeneral.TiposMonedaENUM.PESOS))
        ' a purchase voucher of 50 on account; an advance of 100; then a receipt paying 300 of the invoice and 20 of the voucher, using 40 of the advance
        EnTransaccion(Sub(trs) Ejecutar(trs, "INSERT INTO VALES_COMPRA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO_CLIENTE, IMPORTE, IMPORTE_PAGADO, ANULADO) VALUES (7, 0, 1, '20240315', 10, 50, 0, 0)"))
        ' The advance is a receipt with no rows whose total of 100 is all advance.
        Dim adelanto As Integer = NuevoRecibo(New Date(2024, 3, 15), 1, 0D, 0D, 100D, 0D, New DataSetVENTAS_RECIBOS)
        Dim ds As New DataSetVENTAS_RECIBOS
        Dim pago = ds.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow
        pago.NUMERO_LOCAL_FACTURA = mDB.P_NUMERO_LOCAL
        pago.REGISTRO_FACTURA = factura
        pago.IMPORTE = 300D
        ds.RECIBOS_FACTURAS.AddRECIBOS_FACTURASRow(pago)
        Dim vale = ds.RECIBOS_VALES_COMPRA.NewRECIBOS_VALES_COMPRARow
        vale.REGISTRO_VALES_COMPRA = 1
        vale.IMPORTE = 20D
        ds.RECIBOS_VALES_COMPRA.AddRECIBOS_VALES_COMPRARow(vale)
        Dim usado = ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
        usado.REGISTRO_RECIBO = adelanto
        usado.IMPORTE = 40D
        ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(usado)
        Dim recibo As Integer = NuevoRecibo(New Date(2024, 3, 20), 2, 300D, 20D, 0D, 40D, ds)
        ' The invoice now shows 200 paid at the sale plus 300 from the receipt, 500 in all.
        Assert.Equal(500D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(mDB.P_NUMERO_LOCAL, factura))
        ' Of the 100 advance, 40 was used, leaving 60.
        Assert.Equal(60D, oRECIBOS.SELECT_SALDO_PAGO_A_CUENTA(adelanto))
        Assert.Equal(recibo, oRECIBOS.SELECT_REGISTRO(3, 2))
        ' Invoices 900, plus the voucher 50, minus the 200 paid at the sale, the 300 paid by
        ' receipt and the 20 paid on the voucher, minus the unused 60 of the advance, gives 370.
        Assert.Equal(900D + 50D - 200D - 300D - 20D - (100D - 40D), oTABLA_CLIENTES.SELECT_CTACTE_SALDO(10, Nothing, Nothing, True, True, mTiposGeneral.TiposMonedaENUM.PESOS))
        ' what is left of the credit limit
        Assert.Equal(5000D - 370D, oTABLA_CLIENTES.SELECT_IMPORTE_CREDITO(10) - oTABLA_CLIENTES.SELECT_CTACTE_SALDO(10, Nothing, Nothing, True, True, mTiposGeneral.TiposMonedaENUM.PESOS))
        ' the unpaid part of invoices up to a date: the credit note counts from its date
        Assert.Equal(500D, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VENTAS_FACTURAS(10, 0, Nothing, New Date(2024, 3, 5), True, mTiposGeneral.TiposMonedaENUM.PESOS))
        Assert.Equal(400D, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VENTAS_FACTURAS(10, 0, Nothing, New Date(2024, 3, 31), True, mTiposGeneral.TiposMonedaENUM.PESOS))
        ' The voucher debt is 50 − 20 = 30. The advance still available is 60 at the end of the
        ' month and 0 at a cutoff before the advance was made.
        Assert.Equal(30D, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VALES(10, 0, Nothing, New Date(2024, 3, 31)))
        Assert.Equal(60D, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_RECIBOS(10, 0, Nothing, New Date(2024, 3, 31), mTiposGeneral.TiposMonedaENUM.PESOS))
        Assert.Equal(0D, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_RECIBOS(10, 0, Nothing, New Date(2024, 3, 14), mTiposGeneral.TiposMonedaENUM.PESOS))
        ' voiding the receipt gives back what it paid and the advance it used
        EnTransaccion(Sub(trs) oRECIBOS.UPDATE_ANULAR(trs, recibo))
        Assert.Equal(200D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(mDB.P_NUMERO_LOCAL, factura))
        Assert.Equal(100D, oRECIBOS.SELECT_SALDO_PAGO_A_CUENTA(adelanto))
        Assert.Equal(50D, oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VALES(10, 0, Nothing, New Date(2024, 3, 31)))
        Assert.Equal(900D + 50D - 200D - 100D, oTABLA_CLIENTES.SELECT_CTACTE_SALDO(10, Nothing, Nothing, True, True, mTiposGeneral.TiposMonedaENUM.PESOS))
        ' voiding twice changes nothing more
        EnTransaccion(Sub(trs) oRECIBOS.UPDATE_ANULAR(trs, recibo))
        Assert.Equal(200D, oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(mDB.P_NUMERO_LOCAL, factura))
        ' the voucher query signs the credit note
        Dim dt As New DataTable
        ' The voucher query is filtered to customer 10's credit note. It is expected to return the
        ' total already signed as −100, together with the sign −1.
        Using da As New SqlDataAdapter(oVENTAS_FACTURAS.SQL(mTiposGeneral.TiposConversionMonetariaENUM.SIN_CONVERSION) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_CLIENTE = 10 AND VENTAS_FACTURAS.TIPO_COMPROBANTE = 11", mDB.CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.Fill(dt)
        End Using
        Assert.Equal(-100D, Convert.ToDecimal(dt.Rows(0)("MONTO_TOTAL")))
        Assert.Equal(-1, Convert.ToInt32(dt.Rows(0)("SIGNO")))
        ' a customer with vouchers may not be deleted by the screens
        Assert.True(oVENTAS_FACTURAS.EXISTE_CLIENTE(10))
        Assert.False(oVENTAS_FACTURAS.EXISTE_CLIENTE(12))
    End Sub

    <Fact>
    Public Sub Queued_electronic_invoice_becomes_a_voucher_with_its_authorisation_and_leaves_the_queue()
        Dim ds As New DataSetVENTAS_FACTURAS
        Dim item = ds.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
        item.CODIGO = "100"
        item.CANTIDAD = 3D
        item.IMPORTE_TOTAL = 363D
        ds.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(item)
        Dim en_cola As Integer
        EnTransaccion(Sub(trs)
                          ' A queued voucher of type 6 at point 3, number 77, for 363, with one
                          ' line of quantity 3 taken from the dataset.
                          en_cola = oCOLA_VENTAS_FACTURAS.INSERT(trs, 1, 3, New Date(2024, 3, 1), 6S, "B", 3, 77, 77, 10, 5, 96, "20123456", "CLIENTE 10", "", "", "", "", "", "", 14, "", 1, 1,
                                                                 importe_total:=363D, dataset_factura:=ds, version:="test")
                      End Sub)
        ' Until it is authorised, the voucher exists only in the queue. The queue has one pending
        ' row, and the voucher tables do not have number 77 yet.
        Assert.Equal(1, oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES())
        Assert.True(oCOLA_VENTAS_FACTURAS.EXISTE(6, 3, 77))
        Assert.False(oVENTAS_FACTURAS.EXISTE(6, 3, 77))
        ' the authorisation arrives: the voucher is copied with its lines and the CAE, and the queue row is closed
        Dim registro As Integer
        ' The copy and the closing of the queue row share one transaction, so if either fails,
        ' neither is committed and the queue row stays pending.
        EnTransaccion(Sub(trs)
                          registro = oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(trs, mDB.P_NUMERO_LOCAL, en_cola, "74123456789012", New Date(2024, 3, 11), "test")
                          oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(trs, mDB.P_NUMERO_LOCAL, en_cola, CType(1, mTiposGeneral.TiposEstadoColaENUM))
                      End Sub)
        ' The copy is found by type, point and number, and it carries the CAE and expiry passed
        ' in, together with the queued total and one sheet.
        Assert.Equal(registro, oVENTAS_FACTURAS.SELECT_REGISTRO(6, 3, 77))
        Assert.Equal("74123456789012", oVENTAS_FACTURAS.SELECT_NUMERO_CAE(mDB.P_NUMERO_LOCAL, registro))
        Assert.Equal(New Date(2024, 3, 11), oVENTAS_FACTURAS.SELECT_FECHA_VENCE_CAEI(mDB.P_NUMERO_LOCAL, registro))
        Assert.Equal(363D, oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(mDB.P_NUMERO_LOCAL, registro))
        Assert.Equal(1, oVENTAS_FACTURAS.SELECT_HOJAS(mDB.P_NUMERO_LOCAL, registro))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' The line's quantity of 3 is read straight from the table to show that the queued
            ' lines were copied over.
            Using cmd As New SqlCommand("SELECT CANTIDAD FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = 7 AND REGISTRO = " & registro & " AND CODIGO = '100'", cn)
                Assert.Equal(3D, Convert.ToDecimal(cmd.ExecuteScalar()))
            End Using
        End Using
        ' The queue row is marked as deleted and no longer counts as pending.
        Assert.True(oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(mDB.P_NUMERO_LOCAL, en_cola))
        Assert.Equal(0, oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES())
        ' a queue row that is not there cannot be issued
        Assert.ThrowsAny(Of Exception)(Sub() EnTransaccion(Sub(trs) oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(trs, mDB.P_NUMERO_LOCAL, en_cola + 5, "1", Date.Today, "")))
    End Sub
End Class
