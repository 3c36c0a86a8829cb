' Checks that each sales list screen fills its grid columns from rows written just before the
' screen opens. Each test gets a fresh instance: the constructor prepares the station and empties
' cajero's Mensajes and Vistos, and Dispose disposes cajero and resets the licence date. Factura
' writes one invoice and its line, and the tests add the rows it links to. The tests register
' actions on cajero under a dialog's form name before the click that opens that dialog, then read
' the grid's first row through Celda. SinServidor points mDB at an unreachable server for a single
' click and restores the setting afterwards.
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The columns the sales invoice lists bind (Movimientos > Ventas > Facturación, Facturas por lista,
' Costos de venta), on a database created by frmBase_datos_crear on the SQL Server stand-in: the
' rows are entered, the screen opened as the menu opens it and its grid read.
<Collection("mDB")>
Public Class SalesInvoiceListColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new class instance for every test, so each test gets its own cajero, which
    ''' Dispose releases.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    ''' <summary>
    ''' Runs before every test. Mensajes and Vistos are cleared after Estacion, so anything recorded
    ''' while the station was set up does not count toward the tests' Assert.Empty and Assert.Single
    ''' checks.
    ''' </summary>
    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTLIS", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    ''' <summary>
    ''' The licence date is shared state, so it is reset here. Tests in the "mDB" collection do not
    ''' run in parallel, so this reset cannot land in the middle of another test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' The tables oVENTAS_FACTURAS.SQL reads for the invoice list's columns, for the tests that build
    ''' their database table by table; con_vinculos, also the VAT rates, the voucher's links and the receipts.
    ''' </summary>
    Friend Shared Sub TablasDeLaListaDeFacturas(trs As SqlClient.SqlTransaction, Optional con_vinculos As Boolean = False)
        ' The CREATE actions run in list order, all inside the caller's transaction. The caller
        ' must commit. The base list creates seventeen tables.
        Dim tablas As New List(Of Action(Of SqlClient.SqlTransaction)) From {
            AddressOf oTIPOS_CONCEPTO_FE.CREATE, AddressOf oTIPOS_PROVINCIA.CREATE, AddressOf oTIPOS_FORMA_EMISION_FACTURAS.CREATE, AddressOf oTIPOS_REGIMEN_FACTURACION.CREATE,
            AddressOf oTABLA_VENDEDORES.CREATE, AddressOf oVENTAS_REMITOS.CREATE, AddressOf oVENTAS_PRESUPUESTOS.CREATE, AddressOf oVENTAS_PEDIDOS.CREATE, AddressOf oTABLA_CAJAS.CREATE,
            AddressOf oTIPOS_CONTROL_ENTREGA_FACTURA.CREATE, AddressOf oTABLA_ALMACENES.CREATE, AddressOf oTIPOS_COBRANZA_FACTURA_CREDITO.CREATE, AddressOf oTABLA_UNIDADES_NEGOCIO.CREATE,
            AddressOf oTABLA_ESTABLECIMIENTOS.CREATE, AddressOf oTABLA_ESTADOS_VENTAS_FACTURAS.CREATE, AddressOf oTABLA_PROVEEDORES.CREATE, AddressOf oPUNTOS_VENTAS_CIERRES_Z.CREATE}
        ' con_vinculos adds six more creations, which run after the base seventeen.
        If con_vinculos Then
            tablas.AddRange({AddressOf oTIPOS_PORCENTAJE_IVA.CREATE, AddressOf oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE, AddressOf oVENTAS_FACTURAS_REMITOS.CREATE,
                             AddressOf oVENTAS_FACTURAS_PEDIDOS.CREATE, AddressOf oRECIBOS.CREATE, AddressOf oRECIBOS_FACTURAS.CREATE})
        End If
        ' If a CREATE throws, the loop stops there and later tables are not created. Nothing is
        ' rolled back here; that is left to the caller's transaction.
        For Each crear In tablas
            crear(trs)
        Next
    End Sub

    ''' <summary>The value the first row shows in the grid column bound to that name.</summary>
    Private Shared Function Celda(dg As DataGridView, nombre As String) As Object
        ' Looks up the column by its DataPropertyName and uses its Index, so the column's display
        ' position does not matter. First throws if no column is bound to the name, and Rows(0)
        ' throws if the grid has no rows, so a missing column or an empty list fails the test.
        Return dg.Rows(0).Cells(dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = nombre).Index).Value
    End Function

    ''' <summary>Invoice B 2-15 of today to customer 10 in Misiones, seller 7, till 1, warehouse 1: 363.00, of which 100.00 paid; one line of 300.00 at 21 %.</summary>
    Private Shared Function Factura() As Integer
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' The returned registro is the key that the item line below and every linking row in
            ' the tests refer to. The totals follow from the line: 300 taxed plus 63 VAT (21 % of
            ' 300) gives 363, of which 100 is paid.
            Dim registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(mTiposGeneral.TiposComprobanteENUM.FacturaB), "B", 2, 15, 15, 10, 5, 99, "", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 914, "", CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente), 1,
                                    importe_gravado:=300D, importe_iva:=63D, importe_total:=363D, importe_pagado:=100D, numero_vendedor:=7, numero_caja:=1, numero_almacen:=1,
                                    tipo_moneda:=CInt(mTiposGeneral.TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test")
            ' Commits the invoice header before its item line is written by the following call.
            trs.Commit()
            ' registro is concatenated into the SQL text, while @R is left as a parameter for
            ' Ejecutar to fill. PRECIO_COMPRA is written as 0, which the cost-of-sales test
            ' depends on.
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO_NETO, PRECIO_COMPRA, TIPO_PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL) " &
                     "VALUES (@R, 1, " & registro & ", 1, 'GAS', 'GASEOSA', 1, 300, 0, 2, 300, 63, 363)")
            Return registro
        End Using
    End Function

    <Fact>
    Public Sub Facturacion_muestra_descripciones_importes_por_alicuota_y_comprobantes_vinculados()
        Dim registro = Factura()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, ACTIVO) VALUES (@R, 7, 'ANA', 1)",
                 "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                 "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'DEPOSITO CENTRAL')",
                 "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, LETRA, NUMERO1, NUMERO2) VALUES (@R, 1, 4, 'R', 2, 45)",
                 "INSERT INTO VENTAS_FACTURAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO, CANTIDAD) VALUES (@R, 1, " & registro & ", 1, 1, 4, 1, 1)",
                 "INSERT INTO RECIBOS (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, ANULADO) VALUES (@R, 3, '20260310', 2, 10, 10, 0)",
                 "INSERT INTO RECIBOS_FACTURAS (REGISTRO_CUIT, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, IMPORTE) VALUES (@R, 3, 1, 1, " & registro & ", 100)",
                 "INSERT INTO PUNTOS_VENTAS_CIERRES_Z (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, ANTERIOR_ULTIMO_REGISTRO, ULTIMO_REGISTRO) VALUES (@R, 1, 1, 1, 2, 27, 0, " & registro & ")")
        Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
            frm.Show()
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal(oTIPOS_PROVINCIA.SELECT_NOMBRE(914), Celda(frm.dg, "NOMBRE_PROVINCIA"))
            Assert.Equal("ANA", Celda(frm.dg, "NOMBRE_VENDEDOR"))
            Assert.Equal("CAJA 1", Celda(frm.dg, "DESCRIPCION_CAJA"))
            Assert.Equal("DEPOSITO CENTRAL", Celda(frm.dg, "DESCRIPCION_ALMACEN"))
            ' The whole 300 taxed amount must fall in the 21 % column and nothing in the 10.5 %
            ' column; this follows from the VAT type on Factura's line.
            Assert.Equal(300D, CDec(Celda(frm.dg, "IMPORTE_GRAVADO_210")))
            Assert.Equal(0D, CDec(Celda(frm.dg, "IMPORTE_GRAVADO_105")))
            ' The sale is on current account, so the full 363 is shown on account. The balance is
            ' 363 − 100 paid = 263.
            Assert.Equal(363D, CDec(Celda(frm.dg, "IMPORTE_CUENTA_CORRIENTE")))
            Assert.Equal(263D, CDec(Celda(frm.dg, "IMPORTE_SALDO")))
            Assert.Equal(1, CInt(Celda(frm.dg, "HOJAS")))
            ' Both numbers are padded as first part to five digits and second part to eight:
            ' delivery note 2-45 gives 00002-00000045, and receipt 2-10 gives 00002-00000010.
            Assert.Equal("00002-00000045", Celda(frm.dg, "NUMEROS_REMITOS"))
            Assert.Equal("00002-00000010", Celda(frm.dg, "NUMERO_RECIBO"))
            Assert.Equal(New Date(2026, 3, 10), CDate(Celda(frm.dg, "FECHA_RECIBO")))
            Assert.Equal(27, CInt(Celda(frm.dg, "NUMERO2_CIERRE_Z")))
            ' Buscar by the number of the Z closing that holds it
            cajero.Acciones("frmBuscar_ventas_factura1") = Sub(f)
                                                               DirectCast(f, GALBERIX.frmBuscar_ventas_factura1).txtNumero2_cierrez.Text = "27"
                                                               DirectCast(f, GALBERIX.frmBuscar_ventas_factura1).cmdAceptar.PerformClick()
                                                           End Sub
            ' The click opens the search dialog, and the registered action types closing 27 and
            ' accepts. One row must still be listed, which shows the invoice is found by the
            ' number of its Z closing.
            frm.BuscarParametrizadoToolStripMenuItem.PerformClick()
            Assert.Equal(1, frm.dg.Rows.Count)
        End Using
        ' Checked after the form is disposed, so messages raised while it closes also fail the
        ' test.
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Buscar_facturas_en_moneda_extranjera_de_un_cliente_trae_solo_las_suyas()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' Two dollar invoices at a rate of 1000, one for customer 10 and one for customer 11.
            ' The loop value is also used as the second number and in the two arguments that
            ' follow it.
            For Each cliente In {10, 11}
                oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(mTiposGeneral.TiposComprobanteENUM.FacturaB), "B", 2, cliente, cliente, cliente, 5, 99, "", "CLIENTE " & cliente, "", "", "", "", "POSADAS", "3300", 914, "", CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente), 1,
                                        importe_gravado:=300D, importe_iva:=63D, importe_total:=363D, tipo_moneda:=CInt(mTiposGeneral.TiposMonedaENUM.DOLARES), cotizacion_moneda:=1000D, version:="test")
            Next
            trs.Commit()
        End Using
        ' The action is registered before the form exists, because the dialog only opens on the
        ' click further down. Unchecking chkMoneda_local lets foreign-currency invoices match. The
        ' single row with customer 10 proves that customer 11's invoice was filtered out.
        cajero.Acciones("frmBuscar_ventas_factura1") = Sub(f)
                                                           Dim buscar = DirectCast(f, GALBERIX.frmBuscar_ventas_factura1)
                                                           buscar.txtNumero_cliente.Text = "10"
                                                           buscar.chkMoneda_local.Checked = False
                                                           buscar.cmdAceptar.PerformClick()
                                                       End Sub
        Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
            frm.Show()
            frm.BuscarParametrizadoToolStripMenuItem.PerformClick()
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal(10, CInt(Celda(frm.dg, "NUMERO_CLIENTE")))
        End Using
    End Sub

    <Fact>
    Public Sub Facturas_por_lista_muestra_las_descripciones_de_sus_codigos()
        ' A draft invoice carrying only codes (voucher type 6, VAT condition 5, document type 99,
        ' province 914, sale condition 1). Its descriptions are expected to come from the lookups.
        PointOfSaleTests.Ejecutar("INSERT INTO BORRADOR_VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, HOJA, FECHA, TIPO_COMPROBANTE, NUMERO1, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, CODIGO_PROVINCIA, CONDICION_VENTA, IMPORTE_TOTAL) " &
                 "VALUES (@R, 1, 1, 1, CAST(GETDATE() AS DATE), 6, 2, 'CLIENTE 10', 5, 99, 914, 1, 100)")
        Using frm As New GALBERIX.frmMovimientos_ventas_facturas_listas()
            frm.Show()
            ' The expected text is read through the same data-layer lookups rather than written as
            ' literals, so the test does not depend on the wording stored in the lookup tables.
            Assert.Equal(oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(6), Celda(frm.dg, "DESCRIPCION_TIPO_COMPROBANTE"))
            Assert.Equal(oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(99), Celda(frm.dg, "DESCRIPCION_TIPO_DOCUMENTO"))
            Assert.Equal(oTIPOS_PROVINCIA.SELECT_NOMBRE(914), Celda(frm.dg, "NOMBRE_PROVINCIA"))
            ' If(…, "") turns a Nothing cell into "", so a missing description fails this
            ' non-empty check instead of throwing.
            Assert.NotEqual("", If(Celda(frm.dg, "DESCRIPCION_CONDICION_IVA"), "").ToString)
            Assert.NotEqual("", If(Celda(frm.dg, "DESCRIPCION_CONDICION_VENTA"), "").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub Costos_de_venta_muestra_punto_de_venta_y_cliente_y_marca_la_linea_sin_costo()
        ' The item row gives code GAS a description. Factura's line has a purchase price of 0,
        ' which is what the Hoy filter is expected to flag.
        Factura()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, ITEM_VENTA, ACTIVO) VALUES (@R, 'GAS', 'GASEOSA', 'UN', 1, 1)")
        Using frm As New GALBERIX.frmMovimientos_costos_actaulizar_costo_ventas()
            frm.Show()
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal(2, CInt(Celda(frm.dg, "NUMERO1")))
            Assert.Equal(10, CInt(Celda(frm.dg, "NUMERO_CLIENTE")))
            ' Filtro > Hoy marks the line sold without a purchase price
            frm.FiltroHoyToolStripMenuItem.PerformClick()
            Assert.True(CBool(Celda(frm.dg, "ERROR")))
        End Using
    End Sub

    <Fact>
    Public Sub Resumen_de_deuda_en_pantalla_lista_las_facturas_del_cliente_elegido()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' Customer 10 gets a LIMITE current account of 5000 before the invoice is written.
            ' lvClientes is then expected to list exactly this customer, and on failure the
            ' message includes the messages that were shown.
            oTABLA_CLIENTES.INSERT(trs, 10, "CLIENTE 10", 1, 1, 80, "20123456786", "", "", "", "", "", "POSADAS", "3300", 914, "", 1, "", "", "", 1, 0D, 0D, False,
                                   CByte(mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE), 5000D, "", "", Nothing)
            trs.Commit()
        End Using
        Factura()
        ' Stays Nothing if the per-customer screen never opens, in which case the final
        ' Assert.Equal fails.
        Dim filas As String() = Nothing
        cajero.Acciones("frmListados_movimientos_ventas_resumen_deuda_pantalla_por_cliente") =
            Sub(f)
                Dim dg2 = CType(f, GALBERIX.frmListados_movimientos_ventas_resumen_deuda_pantalla_por_cliente).dg2
                ' Each dg2 row becomes its NUMERO1, NUMERO2 and customer name joined by spaces,
                ' with Nothing cells written as "". Factura's invoice gives "2 15 CLIENTE 10". The
                ' form is then closed so that the click can return.
                filas = dg2.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join(" ", {"NUMERO1", "NUMERO2", "NOMBRE_CLIENTE"}.Select(Function(n) If(r.Cells(dg2.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = n).Index).Value, "").ToString))).ToArray()
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_ventas_resumen_deuda()
            frm.Show()
            Assert.True(frm.lvClientes.Items.Count = 1, String.Join(" | ", cajero.Mensajes))
            frm.lvClientes.Items(0).Checked = True
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Equal({"2 15 CLIENTE 10"}, filas)
    End Sub

    <Fact>
    Public Sub Ventas_por_item_muestran_los_comprobantes_del_item_de_la_fila_elegida()
        ' Sales lines as the calling screen's query gives them: group 1 (customer, family, point of sale, ... 1, March)
        ' sold item A on documents 11 and 12; group 2 (all 2, April) sold item A on document 21 and item B on 22.
        PointOfSaleTests.Ejecutar("CREATE TABLE VENTAS_POR_ITEM (NUMERO_CLIENTE INT, NOMBRE NVARCHAR(50), CODIGO_FAMILIA INT, DESCRIPCION_FAMILIA NVARCHAR(50), NUMERO_ESTABLECIMIENTO INT, DESCRIPCION_ESTABLECIMIENTO NVARCHAR(50), " &
                 "NUMERO_ALMACEN INT, DESCRIPCION_ALMACEN NVARCHAR(50), NUMERO_UNIDAD_NEGOCIO INT, DESCRIPCION_UNIDAD_NEGOCIO NVARCHAR(50), OBSERVACIONES_PUNTO_VENTA NVARCHAR(50), TIPO_COMPROBANTE SMALLINT, DESCRIPCION_CORTA_TIPO_COMPROBANTE NVARCHAR(10), " &
                 "CODIGO NVARCHAR(20), DESCRIPCION_ITEM_VENTA NVARCHAR(50), UNIDAD_MEDIDA_ITEMS NVARCHAR(10), CANTIDAD DECIMAL(18,4), IMPORTE_NETO MONEY, IMPORTE_IVA MONEY, IMPORTE_IMPUESTOS MONEY, FECHA DATETIME, NUMERO1 INT, NUMERO2 INT)",
                 "INSERT INTO VENTAS_POR_ITEM VALUES (1, 'UNO', 1, 'UNO', 1, 'UNO', 1, 'UNO', 1, 'UNO', 'UNO', 1, 'UNO', 'A', 'ITEM A', 'UN', 1, 100, 21, 0, '20260305', 1, 11), (1, 'UNO', 1, 'UNO', 1, 'UNO', 1, 'UNO', 1, 'UNO', 'UNO', 1, 'UNO', 'A', 'ITEM A', 'UN', 1, 100, 21, 0, '20260306', 1, 12)",
                 "INSERT INTO VENTAS_POR_ITEM VALUES (2, 'DOS', 2, 'DOS', 2, 'DOS', 2, 'DOS', 2, 'DOS', 'DOS', 2, 'DOS', 'A', 'ITEM A', 'UN', 1, 100, 21, 0, '20260405', 2, 21), (2, 'DOS', 2, 'DOS', 2, 'DOS', 2, 'DOS', 2, 'DOS', 'DOS', 2, 'DOS', 'B', 'ITEM B', 'UN', 1, 100, 21, 0, '20260406', 2, 22)")
        ' The per-customer screen takes this query through PARAMETRO_CONSULTA_SQL; every other
        ' screen takes it through PARAMETRO_SQL_SUBCONSULTA. The month screen's list is keyed by
        ' year/month strings instead of numbers.
        Dim consulta As String = "SELECT * FROM VENTAS_POR_ITEM"
        Dim pantallas As Form() = {
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_cliente With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_CONSULTA_SQL = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_establecimiento With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_familia With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_mes With {.lv = ReportsTests.Marcados("2026/03", "2026/04"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_numero_almacen With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_punto_venta With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_tipo_comprobante With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_unidad_negocio With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta}}
        For Each pantalla In pantallas
            Using pantalla
                pantalla.Show()
                ' Find with True also searches nested containers. Index (0) throws if a screen has
                ' no grid by that name.
                Dim dg1 = CType(pantalla.Controls.Find("dg1", True)(0), DataGridView)
                Dim dg3 = CType(pantalla.Controls.Find("dg3", True)(0), DataGridView)
                ' on opening, the documents of the first item of the first row; then those of the second row's first item
                Assert.True("11;12" = ReportsTests.Comprobantes(dg3), pantalla.Name & ": " & ReportsTests.Comprobantes(dg3))
                ' Moving to the second row must show only document 21, which is item A of group 2.
                ' Document 22 belongs to item B and must not appear.
                dg1.CurrentCell = dg1.Rows(1).Cells(0)
                Assert.True("21" = ReportsTests.Comprobantes(dg3), pantalla.Name & ": " & ReportsTests.Comprobantes(dg3))
            End Using
        Next
    End Sub

    ''' <summary>Clicks the button while the database server cannot be reached; what the click throws, or Nothing.</summary>
    Private Shared Function SinServidor(boton As ToolStripButton) As Exception
        Dim servidor = mDB.SERVIDOR_SQLSERVER
        mDB.SERVIDOR_SQLSERVER = "127.0.0.1,1"
        Try
            Return Record.Exception(Sub() boton.PerformClick())
        Finally
            mDB.SERVIDOR_SQLSERVER = servidor
        End Try
    End Function

    <Fact>
    Public Sub Facturacion_impresa_por_cliente_sin_servidor_avisa_y_devuelve_el_cursor()
        Factura()
        Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas()
            frm.Show()
            ' Hoy selects today's invoices, which is why Factura's customer is the one checked on
            ' the customer tab.
            frm.FiltroHoyToolStripMenuItem.PerformClick()
            frm.tc.SelectedTab = frm.TabPageCliente
            Assert.Equal(1, frm.lvClientes.CheckedItems.Count)
            ' The click must not throw; it is expected to show exactly one message and leave the
            ' cursor back at Default.
            Assert.Null(SinServidor(frm.ImpresoraToolStripButton))
            Assert.Equal(Cursors.Default, frm.Cursor)
        End Using
        Assert.Single(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Facturacion_a_Excel_por_cliente_y_por_vendedor_sin_servidor_devuelve_el_cursor()
        Factura()
        ' A GUID in "N" format keeps the file name unique. The DialogForm action hands this path
        ' to the save dialog.
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "gt-facturacion-" & Guid.NewGuid().ToString("N") & ".xlsx")
        cajero.Acciones("DialogForm") = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
        For Each pagina In {"TabPageCliente", "TabPageVendedor"}
            Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas()
                frm.Show()
                frm.FiltroHoyToolStripMenuItem.PerformClick()
                frm.tc.SelectedTab = frm.tc.TabPages(pagina)
                ' On both tabs the SqlException must reach the caller, and the cursor must still
                ' be restored.
                Assert.IsAssignableFrom(Of SqlClient.SqlException)(SinServidor(frm.ExcelToolStripButton))
                Assert.True(Cursors.Default Is frm.Cursor, pagina)
            End Using
        Next
        ' No file exists, which shows the failed query wrote no workbook.
        Assert.False(IO.File.Exists(archivo))
    End Sub

End Class
