' Tests of the stock, cost and other data classes of 009 (Fenix_Datos_GT) against the SQL Server stand-in
' (127.0.0.1:1433): what a stock movement does to the stock per warehouse, lot and date, how a cost entry is
' distributed over cost centres, the cost entries made from sales and purchase vouchers (linked back to them), the cost-centre tree, the point-of-sale keys and the removal of a sales tax.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>Each test class instance gets a database of its own, with the tables made by the data layer's own CREATE methods.</summary>
<Collection("mDB")>
Public Class DataStockDatabaseTests

    ''' <summary>
    ''' Eight hex digits of a new GUID give every test instance a database of its own, so tables and
    ''' rows from one test never meet another's.
    ''' </summary>
    Private ReadOnly base As String = "GT_STOCK_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Company 3 and local 0 are the values that the raw inserts and the data-layer calls below
    ''' pass; all the tables are built in one transaction, so a failing CREATE leaves none of them
    ''' committed.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 3
        mDB.P_NUMERO_LOCAL = 0
        mDB.USUARIO = "SUPERVISOR"
        EnTransaccion(Sub(trs)
                          oTABLA_ALMACENES.CREATE(trs)
                          oASIENTOS_STOCK.CREATE(trs)
                          oASIENTOS_STOCK_ITEMS.CREATE(trs)
                          oTRANSACCIONES_STOCK.CREATE(trs)
                          oTRANSACCIONES_STOCK_AJUSTES.CREATE(trs)
                          oTABLA_CENTROS_COSTO.CREATE(trs)
                          oASIENTOS_COSTOS_CONCEPTOS.CREATE(trs)
                          oASIENTOS_COSTOS_DESTINOS.CREATE(trs)
                          oTECLAS_FUNCION_PUNTO_VENTA.CREATE(trs)
                          oTABLA_IMPUESTOS_VENTAS.CREATE(trs)
                          oTABLA_IMPUESTOS_VENTAS_OTROS.CREATE(trs)
                          oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CREATE(trs)
                          oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CREATE(trs)
                          ' Warehouses 1 and 2 are the ones the stock lines use.
                          oTABLA_ALMACENES.INSERT(trs, 1, "CENTRAL")
                          oTABLA_ALMACENES.INSERT(trs, 2, "DEPOSITO")
                      End Sub)
    End Sub

    ''' <summary>
    ''' Runs the action inside one transaction and commits; if the action throws, Commit is skipped
    ''' and disposing the connection rolls the open transaction back, so a failed step leaves
    ''' nothing half-written.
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
    ''' The result is caught through the lambda's closure and returned after the commit, so a caller
    ''' gets the new key only if the transaction succeeded.
    ''' </summary>
    Private Shared Function EnTransaccion(Of T)(ByVal accion As Func(Of SqlTransaction, T)) As T
        Dim resultado As T
        EnTransaccion(Sub(trs) resultado = accion(trs))
        Return resultado
    End Function

    ''' <summary>One line of a stock movement: ingreso in, egreso out, in the warehouse, lot and supplier given.</summary>
    Private Shared Sub Renglon(ByVal ds As DataSetASIENTOS_STOCK, ByVal codigo As String, ByVal almacen As Short, ByVal ingreso As Decimal, ByVal egreso As Decimal, Optional ByVal lote As String = "", Optional ByVal proveedor As Integer = Integer.MinValue)
        ' RENGLON is the current row count plus one, so lines are numbered 1, 2, 3 in the order
        ' Renglon is called on the same DataSet; the supplier defaults to Integer.MinValue and the
        ' purchase price is always 10.
        Dim r = ds.ASIENTOS_STOCK_ITEMS.NewASIENTOS_STOCK_ITEMSRow
        r.RENGLON = CShort(ds.ASIENTOS_STOCK_ITEMS.Count + 1)
        r.CODIGO = codigo
        r.DESCRIPCION = "ITEM " & codigo
        r.UNIDAD_MEDIDA = "UN"
        r.NUMERO_ALMACEN = almacen
        r.TIPO_ITEM_STOCK = ""
        r.NUMERO_LOTE = lote
        r.NUMERO_PROVEEDOR = proveedor
        r.CANTIDAD_INGRESO = ingreso
        r.CANTIDAD_EGRESO = egreso
        r.PRECIO_COMPRA = 10D
        r.OBSERVACIONES = ""
        ds.ASIENTOS_STOCK_ITEMS.AddASIENTOS_STOCK_ITEMSRow(r)
    End Sub

    Private Shared Function Transaccion(ByVal fecha As Date, ByVal ds As DataSetASIENTOS_STOCK) As Integer
        ' Saves the DataSet as a new stock transaction of the given date in its own committed
        ' transaction and returns the REGISTRO that INSERT hands back.
        Return EnTransaccion(Function(trs) oTRANSACCIONES_STOCK.INSERT(trs, "AJUSTE", fecha, "", Integer.MinValue, Integer.MinValue, Integer.MinValue, Integer.MinValue, 99S, "", "RECUENTO", "", ds))
    End Function

    <Fact>
    Public Sub Una_transaccion_de_stock_mueve_el_stock_de_cada_almacen_y_fecha()
        Dim entrada As New DataSetASIENTOS_STOCK
        Renglon(entrada, "A1", 1, 10D, 0D)
        Renglon(entrada, "A1", 2, 5D, 0D)
        Transaccion(#3/1/2024#, entrada)
        Dim salida As New DataSetASIENTOS_STOCK
        Renglon(salida, "A1", 1, 0D, 3D)
        Dim registro_salida As Integer = Transaccion(#3/5/2024#, salida)

        ' All warehouses: 10 + 5 − 3 = 12.
        Assert.Equal(12D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("A1"))
        ' Warehouse 1 only: 10 − 3 = 7; warehouse 2 keeps its 5.
        Assert.Equal(7D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("A1", 1S, "", 0))
        Assert.Equal(5D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("A1", 2S, "", 0))
        ' up to the 4th only the entry counts; the 5th counts whole
        Assert.Equal(10D, oASIENTOS_STOCK.SELECT_STOCK_HISTORICO("A1", 1S, "", #3/4/2024#))
        Assert.Equal(7D, oASIENTOS_STOCK.SELECT_STOCK_HISTORICO("A1", 1S, "", #3/5/2024#))
        Assert.True(oASIENTOS_STOCK_ITEMS.SELECT_EXISTE_NUMERO_ALMACEN(2S))
        ' While the exit exists, SELECT_REGISTRO finds a stock entry for its REGISTRO; after the
        ' DELETE below, the same lookup gives 0.
        Assert.NotEqual(0, oASIENTOS_STOCK.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosStockENUM.STOCK_INICIAL, 0, registro_salida))

        ' editing the exit replaces its lines; deleting it gives the stock back
        Dim salida2 As New DataSetASIENTOS_STOCK
        Renglon(salida2, "A1", 1, 0D, 4D)
        EnTransaccion(Sub(trs) oTRANSACCIONES_STOCK.UPDATE(trs, registro_salida, "AJUSTE", #3/5/2024#, "", Integer.MinValue, Integer.MinValue, Integer.MinValue, Integer.MinValue, 99S, "", "RECUENTO", "", salida2))
        ' The 4 replaced the earlier 3 instead of adding to it: 10 − 4 = 6, not 10 − 3 − 4 = 3.
        Assert.Equal(6D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("A1", 1S, "", 0))
        EnTransaccion(Sub(trs) oTRANSACCIONES_STOCK.DELETE(trs, registro_salida))
        ' With the exit gone, only the entry of 10 remains.
        Assert.Equal(10D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("A1", 1S, "", 0))
        Assert.Equal(0, oASIENTOS_STOCK.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosStockENUM.STOCK_INICIAL, 0, registro_salida))
    End Sub

    <Fact>
    Public Sub El_stock_de_un_lote_distingue_proveedor_y_sin_proveedor()
        Dim ds As New DataSetASIENTOS_STOCK
        ' Lot L1 in warehouse 1: 8 in with the default Integer.MinValue supplier, 6 in from
        ' supplier 44, and 2 out with supplier 0.
        Renglon(ds, "B1", 1, 8D, 0D, "L1")
        Renglon(ds, "B1", 1, 6D, 0D, "L1", 44)
        Renglon(ds, "B1", 1, 0D, 2D, "L1", 0)
        Transaccion(#3/1/2024#, ds)

        ' a supplier of 0 and one of Integer.MinValue both mean "none"
        Assert.Equal(6D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("B1", 1S, "L1", 0))
        Assert.Equal(6D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("B1", 1S, "L1", Integer.MinValue))
        ' Without a supplier the stock is 8 − 2 = 6, because the exit with supplier 0 nets against
        ' the entry with Integer.MinValue; supplier 44 keeps its own 6.
        Assert.Equal(6D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("B1", 1S, "L1", 44))
        Assert.True(oASIENTOS_STOCK_ITEMS.EXISTE_NUMERO_LOTE("B1", 1S, "L1", 44))
        ' EXISTE_NUMERO_LOTE matches warehouse and supplier as well as lot: supplier 45 and
        ' warehouse 2 have no L1 lines.
        Assert.False(oASIENTOS_STOCK_ITEMS.EXISTE_NUMERO_LOTE("B1", 1S, "L1", 45))
        Assert.False(oASIENTOS_STOCK_ITEMS.EXISTE_NUMERO_LOTE("B1", 2S, "L1", 0))
    End Sub

    <Fact>
    Public Sub Un_ajuste_automatico_queda_con_su_transaccion_y_se_borra_con_ella()
        Dim ds As New DataSetASIENTOS_STOCK
        Renglon(ds, "C1", 1, 0D, 2.5D)
        ' The stock transaction and its adjustment go in under one SQL transaction, and the
        ' adjustment is keyed by the REGISTRO that the first INSERT returned.
        Dim registro As Integer = EnTransaccion(Function(trs)
                                                    Dim r As Integer = oTRANSACCIONES_STOCK.INSERT(trs, "AJUSTE STOCK", Date.Today, "", Integer.MinValue, Integer.MinValue, Integer.MinValue, Integer.MinValue, 99S, "", "SUPERVISOR", "AJUSTE", ds)
                                                    oTRANSACCIONES_STOCK_AJUSTES.INSERT(trs, r, #3/1/2024#, 7.5D, 10D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D)
                                                    Return r
                                                End Function)
        Assert.True(oTRANSACCIONES_STOCK_AJUSTES.EXISTE(registro))
        ' The count date read back is the one given to the adjustment, not the transaction's own
        ' date (today).
        Assert.Equal(#3/1/2024#, oTRANSACCIONES_STOCK_AJUSTES.SELECT_FECHA_RECUENTO(registro))
        Assert.Equal(10D, oTRANSACCIONES_STOCK_AJUSTES.SELECT_STOCK_REGISTRADO(registro))
        ' Only an exit of 2.5 exists, so the stock goes below zero.
        Assert.Equal(-2.5D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("C1"))

        EnTransaccion(Sub(trs) oTRANSACCIONES_STOCK.DELETE(trs, registro))
        ' Deleting the stock transaction also removes its adjustment row and its lines.
        Assert.False(oTRANSACCIONES_STOCK_AJUSTES.EXISTE(registro))
        Assert.Equal(0D, oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK("C1"))
    End Sub

    <Fact>
    Public Sub Un_asiento_de_costo_se_distribuye_entre_centros_y_guarda_lo_destinado()
        ' Two imputable cost centres with no superior.
        Dim centro_a As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "01", "PLANTA", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.NINGUNO))
        Dim centro_b As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "02", "ADMINISTRACION", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.NINGUNO))
        Dim registro As Integer = EnTransaccion(Function(trs) oASIENTOS_COSTOS_CONCEPTOS.INSERT(trs, mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.Preasiento, #3/1/2024#, "A", 1, 25, "", Integer.MinValue, "PROVEEDOR", Integer.MinValue, mTiposGeneral.TiposConceptoCostoENUM.Sin_concepto, "", "GAS", "M3", 10D, 150D))

        ' Unit price as amount over quantity: 150 / 10 = 15.
        Assert.Equal(15D, oASIENTOS_COSTOS_CONCEPTOS.SELECT_PRECIO(0, registro))
        ' The letter, the 1 padded to 4 digits and the 25 padded to 8: A 0001-00000025.
        Assert.Equal("A 0001-00000025", oASIENTOS_COSTOS_CONCEPTOS.SELECT_NUMERO_COMPROBANTE(0, registro))
        Assert.False(oASIENTOS_COSTOS_DESTINOS.EXISTE_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS(0, registro))

        Dim destino_a As Integer = EnTransaccion(Function(trs)
                                                     ' 4 units go to centre A and 3 to centre B, both
                                                     ' manual; UPDATE_CANTIDAD_DESTINADOS must follow in
                                                     ' the same transaction, since Destinado reads the
                                                     ' stored total and doesn't sum the destinations.
                                                     Dim d As Integer = oASIENTOS_COSTOS_DESTINOS.INSERT(trs, 0, registro, mTiposGeneral.TiposMovimientosAsientosCostosDestinosENUM.Manuales, #3/2/2024#, Integer.MinValue, Integer.MinValue, "", centro_a, 4D, 60D)
                                                     oASIENTOS_COSTOS_DESTINOS.INSERT(trs, 0, registro, mTiposGeneral.TiposMovimientosAsientosCostosDestinosENUM.Manuales, #3/2/2024#, Integer.MinValue, Integer.MinValue, "", centro_b, 3D, 45D)
                                                     oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(trs, 0, registro)
                                                     Return d
                                                 End Function)
        ' 4 + 3 = 7.
        Assert.Equal(7D, Destinado(registro))
        Assert.True(oASIENTOS_COSTOS_DESTINOS.EXISTE_TIPO_MOVIMIENTO_MANUAL(0, registro))

        EnTransaccion(Sub(trs)
                          ' Removing centre A's 4 and recalculating leaves 3.
                          oASIENTOS_COSTOS_DESTINOS.DELETE(trs, 0, destino_a)
                          oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(trs, 0, registro)
                      End Sub)
        Assert.Equal(3D, Destinado(registro))

        ' deleting the entry takes its distribution with it
        EnTransaccion(Sub(trs) oASIENTOS_COSTOS_CONCEPTOS.DELETE(trs, 0, registro))
        Assert.False(oASIENTOS_COSTOS_DESTINOS.EXISTE_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS(0, registro))
    End Sub

    ''' <summary>
    ''' Reads the stored manual quantity straight from the table for company mDB.REGISTRO_CUIT and
    ''' local 0; CDec throws if the column holds NULL.
    ''' </summary>
    Private Shared Function Destinado(ByVal registro As Integer) As Decimal
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlCommand("SELECT CANTIDAD_DESTINADOS_MANUAL FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 0 AND REGISTRO = @REGISTRO", cn)
                cmd.Parameters.AddWithValue("@R", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro)
                Return CDec(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Un_centro_de_costo_sin_superior_es_raiz_y_cuenta_sus_hijos()
        ' The root is created with Integer.MinValue as superior and as not imputable; code 1.1 is
        ' added under it.
        Dim raiz As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "1", "EMPRESA", Integer.MinValue, False, mTiposGeneral.TiposCentroCostoENUM.NINGUNO))
        EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "1.1", "PLANTA", raiz, True, mTiposGeneral.TiposCentroCostoENUM.NINGUNO))

        ' A root's superior reads back as Integer.MinValue, the same value that was passed for
        ' none.
        Assert.Equal(Integer.MinValue, oTABLA_CENTROS_COSTO.SELECT_REGISTRO_CODIGO_SUPERIOR(raiz))
        Assert.Equal(raiz, oTABLA_CENTROS_COSTO.SELECT_REGISTRO_CODIGO_SUPERIOR(oTABLA_CENTROS_COSTO.SELECT_REGISTRO("1.1")))
        Assert.Equal(1, oTABLA_CENTROS_COSTO.SELECT_COUNT_HIJOS(raiz))
        Assert.False(oTABLA_CENTROS_COSTO.SELECT_IMPUTABLE(raiz))
        ' An unknown code gives Integer.MinValue from SELECT_REGISTRO and False from EXISTE.
        Assert.Equal(Integer.MinValue, oTABLA_CENTROS_COSTO.SELECT_REGISTRO("9"))
        Assert.False(oTABLA_CENTROS_COSTO.EXISTE("9"))
    End Sub

    <Fact>
    Public Sub Las_teclas_del_punto_de_venta_se_reasignan_sin_duplicarse()
        ' This test inserts no F3 key, so its code comes from rows that the CREATE in the
        ' constructor put in the table.
        Assert.Equal(114, oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(mTiposGeneral.TeclasFuncionPuntoVentaENUM.TeclaF3Cantidad))
        ' the upgrade step adds LISTA_PRECIOS; run twice, it keeps one row with the last key
        EnTransaccion(Sub(trs) oTECLAS_FUNCION_PUNTO_VENTA.INSERT(trs, mTiposGeneral.TeclasFuncionPuntoVentaENUM.LISTA_PRECIOS, "LISTA PRECIOS", 119))
        ' A second insert for the same function key leaves one row, and the lookup returns the
        ' last code, 120.
        EnTransaccion(Sub(trs) oTECLAS_FUNCION_PUNTO_VENTA.INSERT(trs, mTiposGeneral.TeclasFuncionPuntoVentaENUM.LISTA_PRECIOS, "LISTA PRECIOS", 120))
        Assert.Equal(120, oTECLAS_FUNCION_PUNTO_VENTA.SELECT_KEYCODE(mTiposGeneral.TeclasFuncionPuntoVentaENUM.LISTA_PRECIOS))
    End Sub

    <Fact>
    Public Sub Borrar_un_impuesto_de_venta_borra_sus_formulas_y_condiciones()
        ' One IVA condition row (type 1) goes with the tax's formula; the IIBB condition table is
        ' passed empty.
        Dim iva As New DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVADataTable
        Dim fila = iva.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
        fila.TIPO_CONDICION_IVA = 1
        iva.Rows.Add(fila)
        EnTransaccion(Sub(trs)
                          oTABLA_IMPUESTOS_VENTAS.INSERT(trs, 5S, "PERCEPCION IIBB", CByte(2), Nothing, "", "R1")
                          oTABLA_IMPUESTOS_VENTAS_OTROS.INSERT(trs, 5S, "0", "NETO", "3", "NETO*3/100", "SI", iva, New DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBDataTable)
                      End Sub)
        Assert.True(oTABLA_IMPUESTOS_VENTAS.EXISTE(5S))
        Assert.Equal(Short.MinValue, oTABLA_IMPUESTOS_VENTAS.SELECT_TIPO_JURISDICCION_IIBB(5S))
        ' Tax 5 is the only one, so it is also the highest code.
        Assert.Equal(5S, oTABLA_IMPUESTOS_VENTAS.SELECT_MAX_CODIGO())

        ' DELETE takes no transaction and runs outside EnTransaccion; afterwards both the formula
        ' table and the IVA condition table must be empty.
        oTABLA_IMPUESTOS_VENTAS.DELETE(5S)
        Assert.False(oTABLA_IMPUESTOS_VENTAS.EXISTE(5S))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Both counts are summed in one scalar, so a row left in either table makes it
            ' non-zero.
            Using cmd As New SqlCommand("SELECT (SELECT COUNT(*) FROM TABLA_IMPUESTOS_VENTAS_OTROS) + (SELECT COUNT(*) FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA)", cn)
                Assert.Equal(0, CInt(cmd.ExecuteScalar()))
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' The command is given the transaction explicitly, as SqlClient rejects a command without it
    ''' while its connection has a pending local transaction.
    ''' </summary>
    Private Shared Sub Ejecutar(ByVal trs As SqlTransaction, ByVal sql As String)
        Using cmd As New SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Fills a DataTable through its own connection outside any transaction, so it sees only what
    ''' EnTransaccion has committed.
    ''' </summary>
    Private Shared Function Filas(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    <Fact>
    Public Sub El_costo_de_mercaderia_vendida_queda_ligado_a_cada_comprobante_del_punto_de_venta_y_mes()
        EnTransaccion(Sub(trs)
                          oTIPOS_COMPROBANTE.CREATE(trs)
                          oVENTAS_FACTURAS.CREATE(trs)
                          oVENTAS_FACTURAS_ITEMS.CREATE(trs)
                          ' point of sale 3, March 2024: an invoice, a credit note and a voided invoice; then point of sale 4 and April
                          For Each f In {"1, 6, 3, '20240310', 0", "2, 11, 3, '20240320', 0", "3, 6, 3, '20240315', 1", "4, 6, 4, '20240310', 0", "5, 6, 3, '20240402', 0"}
                              ' Each string holds registro, type, NUMERO1, date and ANULADO; the
                              ' registro also serves as NUMERO2, and every voucher gets one item
                              ' of 2 units at a purchase price of 10.
                              Dim v() As String = f.Split(","c)
                              Ejecutar(trs, "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, FECHA, ANULADO) VALUES (3, 0, " & v(0) & ", " & v(1) & ", 'B', " & v(2) & ", " & v(0) & ", " & v(3) & ", " & v(4) & ")")
                              Ejecutar(trs, "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, PRECIO_COMPRA) VALUES (3, 0, " & v(0) & ", 1, 'A', 'YERBA', 'KG', 2, 10)")
                          Next
                      End Sub)
        ' Runs twice: deleting and then inserting the month gives the same two rows each time, not
        ' four.
        For vez As Integer = 1 To 2
            ' booking the month again replaces what was booked
            EnTransaccion(Sub(trs)
                              oVENTAS_FACTURAS.DELETE_ASIENTOS_COSTOS(trs, 3, 2024, 3)
                              ' The last argument, 7, is the cost account stamped on every entry
                              ' as REGISTRO_CUENTA_COSTO.
                              oVENTAS_FACTURAS.INSERT_ASIENTOS_COSTOS(trs, 3, 2024, 3, 7)
                          End Sub)
            Dim dt As DataTable = Filas("SELECT NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO, TIPO_MOVIMIENTO, REGISTRO_CUENTA_COSTO, CODIGO_CONCEPTO, CANTIDAD, IMPORTE FROM ASIENTOS_COSTOS_CONCEPTOS ORDER BY REGISTRO_MOVIMIENTO")
            ' Only vouchers 1 and 2 qualify: 3 is voided, 4 belongs to point of sale 4 and 5 is
            ' dated April.
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal({1, 2}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("REGISTRO_MOVIMIENTO"))).ToArray())
            Assert.All(dt.Rows.Cast(Of DataRow), Sub(r)
                                                     ' Each entry links back through the voucher's
                                                     ' NUMERO_LOCAL (0) and REGISTRO and is typed as a
                                                     ' sales-invoice movement.
                                                     Assert.Equal(0, CInt(r("NUMERO_LOCAL_MOVIMIENTO")))
                                                     Assert.Equal(CInt(mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.Factura_ventas), CInt(r("TIPO_MOVIMIENTO")))
                                                     Assert.Equal(7, CInt(r("REGISTRO_CUENTA_COSTO")))
                                                 End Sub)
            ' the credit note takes the cost back
            Assert.Equal({2D, -2D}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("CANTIDAD"))).ToArray())
            ' 2 units × purchase price 10 = 20, negated for the credit note.
            Assert.Equal({20D, -20D}, dt.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("IMPORTE"))).ToArray())
        Next
        ' DELETE_ASIENTOS_COSTOS alone empties the month's entries.
        EnTransaccion(Sub(trs) oVENTAS_FACTURAS.DELETE_ASIENTOS_COSTOS(trs, 3, 2024, 3))
        Assert.Equal(0, Filas("SELECT * FROM ASIENTOS_COSTOS_CONCEPTOS").Rows.Count)
    End Sub

    <Fact>
    Public Sub Un_gasto_de_factura_de_compra_se_destina_al_centro_sin_tocar_lo_destinado_a_mano()
        Dim centro_a As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "01", "PLANTA", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.NINGUNO))
        Dim centro_b As Integer = EnTransaccion(Function(trs) oTABLA_CENTROS_COSTO.INSERT(trs, "02", "ADMINISTRACION", Integer.MinValue, True, mTiposGeneral.TiposCentroCostoENUM.NINGUNO))
        EnTransaccion(Sub(trs)
                          oTIPOS_COMPROBANTE.CREATE(trs)
                          oCOMPRAS_FACTURAS.CREATE(trs)
                          oCOMPRAS_FACTURAS_ITEMS.CREATE(trs)
                          oTABLA_CONCEPTOS_GASTOS.CREATE(trs)
                          ' Expense concept FLETE maps to cost account 9.
                          Ejecutar(trs, "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, REGISTRO_CUENTA_COSTO) VALUES (3, 'FLETE', 'FLETES', 9)")
                          Ejecutar(trs, "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE) VALUES (3, 1, '20240305', 5, 'A', 2, 77, 40, 'TRANSPORTES SA')")
                          ' an expense line and a goods line
                          Ejecutar(trs, "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, IMPORTE_GRAVADO) VALUES (3, 1, 1, 2, 'FLETE', 'FLETE A PLANTA', 'VJ', 10, 100)")
                          Ejecutar(trs, "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, IMPORTE_GRAVADO) VALUES (3, 1, 2, 1, 'A', 'YERBA', 'KG', 5, 50)")
                      End Sub)
        ' Books invoice 1's expenses to centre A.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.INSERT_ASIENTOS_COSTOS_DESTINOS(trs, 1, centro_a))

        Dim conceptos As DataTable = Filas("SELECT REGISTRO, REGISTRO_MOVIMIENTO, REGISTRO_CUENTA_COSTO, CANTIDAD, IMPORTE, CANTIDAD_DESTINADOS_ORDENES_COMPRA FROM ASIENTOS_COSTOS_CONCEPTOS")
        ' Only the expense line (TIPO_CONCEPTO 2) gets a cost entry; the goods line (TIPO_CONCEPTO
        ' 1) gets none.
        Assert.Equal(1, conceptos.Rows.Count)
        Dim c As DataRow = conceptos.Rows(0)
        Dim registro As Integer = CInt(c("REGISTRO"))
        Assert.Equal(1, CInt(c("REGISTRO_MOVIMIENTO")))
        ' The account comes from the FLETE concept, through the line's CODIGO.
        Assert.Equal(9, CInt(c("REGISTRO_CUENTA_COSTO")))
        Assert.Equal(100D, CDec(c("IMPORTE")))
        ' After the first booking to centre A, all 10 units of the line show as destined in
        ' CANTIDAD_DESTINADOS_ORDENES_COMPRA.
        Assert.Equal(10D, CDec(c("CANTIDAD_DESTINADOS_ORDENES_COMPRA")))
        ' the expense line points at its entry
        Assert.Equal(registro, CInt(Filas("SELECT REGISTRO_ASIENTOS_COSTOS_CONCEPTOS FROM COMPRAS_FACTURAS_ITEMS WHERE RENGLON = 1").Rows(0)(0)))

        ' 4 of the 10 are given to the other centre by hand; choosing centre B for the voucher moves only the other 6
        EnTransaccion(Sub(trs)
                          ' A manual destination of 4 units (40) to centre A, with the manual
                          ' total recalculated.
                          oASIENTOS_COSTOS_DESTINOS.INSERT(trs, 0, registro, mTiposGeneral.TiposMovimientosAsientosCostosDestinosENUM.Manuales, #3/6/2024#, Integer.MinValue, Integer.MinValue, "", centro_a, 4D, 40D)
                          oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(trs, 0, registro)
                      End Sub)
        ' Booking again with centre B drops the earlier voucher destination to A and destines only
        ' the 10 − 4 = 6 units left, worth 100 × 6 / 10 = 60.
        EnTransaccion(Sub(trs) oCOMPRAS_FACTURAS.INSERT_ASIENTOS_COSTOS_DESTINOS(trs, 1, centro_b))
        ' The order by movement type puts the manual row first, and the index checks below rely on
        ' that.
        Dim destinos As DataTable = Filas("SELECT TIPO_MOVIMIENTO, REGISTRO_CENTRO_COSTO, CANTIDAD, IMPORTE, REGISTRO_MOVIMIENTO FROM ASIENTOS_COSTOS_DESTINOS ORDER BY TIPO_MOVIMIENTO")
        Assert.Equal(2, destinos.Rows.Count)
        Assert.Equal(centro_a, CInt(destinos.Rows(0)("REGISTRO_CENTRO_COSTO")))
        Assert.Equal(4D, CDec(destinos.Rows(0)("CANTIDAD")))
        Assert.Equal(CInt(mTiposGeneral.TiposMovimientosAsientosCostosDestinosENUM.Factura_compras), CInt(destinos.Rows(1)("TIPO_MOVIMIENTO")))
        Assert.Equal(centro_b, CInt(destinos.Rows(1)("REGISTRO_CENTRO_COSTO")))
        Assert.Equal(6D, CDec(destinos.Rows(1)("CANTIDAD")))
        Assert.Equal(60D, CDec(destinos.Rows(1)("IMPORTE")))
        Assert.Equal(1, CInt(destinos.Rows(1)("REGISTRO_MOVIMIENTO")))
        ' Booking again keeps the same single cost entry, since Destinado still finds it by the
        ' first REGISTRO.
        Assert.Equal(1, Filas("SELECT * FROM ASIENTOS_COSTOS_CONCEPTOS").Rows.Count)
        ' The manual total stays at the 4 given by hand.
        Assert.Equal(4D, Destinado(registro))
    End Sub
End Class
