' Tests of the listings of 006 (GALBERIX) against the SQL Server stand-in (127.0.0.1:1433): the sales VAT book of a
' month, shown on screen through the screen's own button, the customers' current-account balances of a range, the
' receipts of a range, the suppliers' debt summary, the tool that finds the voucher numbers missing in a range, the
' valued stock of one warehouse, the suppliers by raw material of one company and the SF160 payments of a company with
' no green-leaf item code.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' A database of its own on the stand-in, with the sales tables made by the data layer's own CREATE methods.
''' </summary>
<Collection("mDB")>
Public Class ListingsTests

    ''' <summary>
    ''' Each xUnit test gets a new instance of this class, so every test runs against a database of
    ''' its own. Its name is GT_LISTADOS_ plus the first eight hex digits of a fresh GUID in upper
    ''' case, such as GT_LISTADOS_3F2A9C1B, so rows inserted by one test are never seen by another.
    ''' </summary>
    Private ReadOnly base As String = "GT_LISTADOS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' SqlClient takes the port after a comma, so this addresses port 1433 on the local machine.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Builds the database, points the data layer's shared settings at it and creates every table
    ''' the tests below read. The order matters: EnTransaccion builds its connection string from
    ''' mDB, so ParametrosConexionBaseDatos must run before the first transaction opens.
    ''' </summary>
    Public Sub New()
        ' The database must exist before any connection below opens on it.
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' Company record 7 is the value the hand-written INSERTs in the tests put in
        ' REGISTRO_CUIT, so those rows carry the same company as this setting.
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
        ' All tables are made in one transaction. If any CREATE throws, Commit is never reached
        ' and the open transaction is rolled back when the connection is disposed, so no
        ' half-built schema is left behind.
        EnTransaccion(Sub(trs)
                          oTABLA_CUITS.CREATE(trs)
                          oTIPOS_PORCENTAJE_IVA.CREATE(trs)
                          oTIPOS_COMPROBANTE.CREATE(trs)
                          ' Fills the voucher types, which the gap-finding test reads back through
                          ' SELECT_DESCRIPCION_CORTA to build its expected text.
                          oTIPOS_COMPROBANTE.INICIALIZA(trs)
                          oTABLA_PUNTOS_VENTA.CREATE(trs)
                          oTABLA_LISTAS_PRECIOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA.CREATE(trs)
                          oTABLA_ITEMS_VENTA_BULTOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA_PRECIOS.CREATE(trs)
                          oTABLA_CLIENTES.CREATE(trs)
                          oTABLA_CLIENTES.CREATE_TABLA_CLIENTES_EXCLUSION_IMPUESTOS(trs)
                          oVENTAS_FACTURAS.CREATE(trs)
                          oVENTAS_FACTURAS_ITEMS.CREATE(trs)
                          oVENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
                          oVENTAS_FACTURAS_REMITOS.CREATE(trs)
                          oVENTAS_FACTURAS_PEDIDOS.CREATE(trs)
                          oVENTAS_FACTURAS_FACTURAS.CREATE(trs)
                          oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(trs)
                          oRECIBOS.CREATE(trs)
                          oRECIBOS_FACTURAS.CREATE(trs)
                          oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.CREATE(trs)
                          oRECIBOS_OTROS_CONCEPTOS.CREATE(trs)
                          oRECIBOS_VALES_COMPRA.CREATE(trs)
                          ' the accounts the receipts name (their cash boxes, units and suppliers come with the invoices' tables)
                          oTABLA_CUENTAS_CONTABLES.CREATE(trs)
                          ' lookups of other parts that the invoice statement reads
                          Ejecutar(trs, "CREATE TABLE TIPOS_DOCUMENTO (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Ejecutar(trs, "CREATE TABLE TIPOS_CONDICION_VENTA (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100))")
                          Ejecutar(trs, "CREATE TABLE TIPOS_MONEDA (TIPO SMALLINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), SIGNO NVARCHAR(5))")
                          Ejecutar(trs, "CREATE TABLE VALES_COMPRA (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, FECHA DATETIME, NUMERO_CLIENTE INT, IMPORTE MONEY, IMPORTE_PAGADO MONEY, ANULADO BIT, REGISTRO_PRIMITIVO INT, NUMERO_UNIDAD_NEGOCIO TINYINT)")
                          Ejecutar(trs, "CREATE TABLE TIPOS_CONDICION_IVA_CLIENTES (TIPO TINYINT NOT NULL PRIMARY KEY, DESCRIPCION NVARCHAR(100), DESCRIPCION_CORTA NVARCHAR(10))")
                          ' Condition 1 is the only row, with short text 'RI'. The VAT book test
                          ' expects that text on the first row of the book.
                          Ejecutar(trs, "INSERT INTO TIPOS_CONDICION_IVA_CLIENTES (TIPO, DESCRIPCION, DESCRIPCION_CORTA) VALUES (1, 'RESPONSABLE INSCRIPTO', 'RI')")
                          ' The remaining tables the invoice list needs come from the helper of
                          ' SalesInvoiceListColumnsTests, run inside this same transaction.
                          SalesInvoiceListColumnsTests.TablasDeLaListaDeFacturas(trs)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Runs one unit of work on its own connection and transaction, and commits only when the
    ''' action returns. An exception propagates, and the uncommitted work is rolled back on dispose.
    ''' Because each call commits, its rows are visible to every later connection.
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
    ''' The command is given the transaction because SqlClient refuses to run a command on a
    ''' connection with a pending local transaction unless that transaction is assigned to it.
    ''' </summary>
    Private Shared Sub Ejecutar(ByVal trs As SqlTransaction, ByVal sql As String)
        Using cmd As New SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts one sales invoice of customer 10 and returns the REGISTRO the data layer gives it.
    ''' The total is split so that gravado plus IVA equals it exactly: 121 gives Math.Round(121 /
    ''' 1.21, 2) = 100 and 21, while 10 gives 8.26 and 1.74. A numero2_hasta of 0 makes the voucher
    ''' cover only numero2, and contado is written both as the cash amount and as the amount paid.
    ''' </summary>
    Private Shared Function NuevaFactura(ByVal tipo As Short, ByVal numero2 As Integer, ByVal fecha As Date, ByVal total As Decimal,
                                         Optional ByVal condicion_venta As Integer = 1, Optional ByVal contado As Decimal = 0D,
                                         Optional ByVal numero1 As Integer = 3, Optional ByVal numero2_hasta As Integer = 0) As Integer
        ' Assigned inside the lambda and read after EnTransaccion returns; the closure shares the
        ' variable.
        Dim registro As Integer
        EnTransaccion(Sub(trs)
                          registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, fecha, tipo, "A", numero1, numero2, If(numero2_hasta = 0, numero2, numero2_hasta), 10, 1, 80, "20123456786", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 14, "",
                                                             condicion_venta, 1, importe_gravado:=Math.Round(total / 1.21D, 2), importe_iva:=total - Math.Round(total / 1.21D, 2), importe_total:=total,
                                                             importe_contado:=contado, importe_pagado:=contado,
                                                             tipo_moneda:=CInt(mTiposGeneral.TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test")
                      End Sub)
        Return registro
    End Function

    ''' <summary>
    ''' Sets up three March invoices (one voided afterwards), one April invoice and one March credit
    ''' note. The book for 03/2026 must hold exactly the three March invoices, and its total must be
    ''' 121 + 242 = 363, because the voided 605 is listed but not added.
    ''' </summary>
    <Fact>
    Public Sub Libro_IVA_ventas_de_un_mes_muestra_sus_facturas_y_suma_las_no_anuladas()
        Dim factura As Short = CShort(mTiposGeneral.TiposComprobanteENUM.FacturaA)
        NuevaFactura(factura, 11, New Date(2026, 3, 5), 121D)
        NuevaFactura(factura, 12, New Date(2026, 3, 20), 242D)
        Dim anulada = NuevaFactura(factura, 13, New Date(2026, 3, 25), 605D)
        ' Voids invoice 13 after it is inserted. The row count of 3 below shows it stays in the
        ' table.
        EnTransaccion(Sub(trs) oVENTAS_FACTURAS.UPDATE_ANULAR(trs, Nothing, mDB.P_NUMERO_LOCAL, anulada))
        ' another month, and a credit note of the month: neither is in the book
        NuevaFactura(factura, 14, New Date(2026, 4, 1), 1000D)
        NuevaFactura(CShort(TIPO_COMPROBANTE.NOTA_CREDITO), 1, New Date(2026, 3, 21), 50D)

        ' The screen is not shown: its Load reads the local configuration that Main loads at start.
        Using frm As New GALBERIX.frmListados_movimientos_ventas_libro_iva
            ' The period is typed as month/year.
            frm.txtPeriodo.Text = "03/2026"
            ' PerformClick raises the button's Click handler directly, so the listing is built
            ' without the form ever being shown.
            frm.PantallaToolStripButton.PerformClick()

            Dim libro = CType(frm.dg.DataSource, DataTable)
            Assert.Equal(3, libro.Rows.Count)
            ' Rows come back as 11, 12, 13, which is the order of both their numbers and their
            ' dates (5, 20 and 25 March).
            Assert.Equal({11, 12, 13}, libro.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NUMERO2"))).ToArray())
            ' The first two rows are the non-voided ones: 121 + 242 = 363.
            Assert.Equal(363D, libro.Rows.Cast(Of DataRow).Take(2).Sum(Function(r) CDec(r("MONTO_TOTAL"))))
            Assert.Equal("RI", libro.Rows(0)("DESCRIPCION_CORTA_CONDICION_IVA"))
            ' the voided invoice is listed but left out of the total on screen
            Assert.Equal(Format$(363D, "#,###,##0.00"), frm.txtImporte_total.Text)
            ' The status count includes the voided row: 3, not 2.
            Assert.Equal("REGISTROS: 3", frm.RegistrosToolStripStatusLabel.Text)

            ' another period empties the grid until the screen is asked again
            frm.txtPeriodo.Text = "04/2026"
            ' No click has happened yet, so the grid was emptied by editing the period alone.
            Assert.Null(frm.dg.DataSource)
            frm.PantallaToolStripButton.PerformClick()
            ' April holds only invoice 14, of 1000.
            Assert.Equal(1, CType(frm.dg.DataSource, DataTable).Rows.Count)
        End Using
    End Sub

    ''' <summary>Customer 10, VAT condition 1, province 14, price list 1, with the current-account types its screens join.</summary>
    Private Shared Sub ClienteDeMisiones()
        ' Also creates TIPOS_CUENTA_CORRIENTE, which only the customer-screen tests call for. Each
        ' test has a fresh database, so the CREATE never meets an existing table.
        EnTransaccion(Sub(trs)
                          oTIPOS_CUENTA_CORRIENTE.CREATE(trs)
                          oTABLA_CLIENTES.INSERT(trs, 10, "CLIENTE 10", 1, 1, 80, "20123456786", "", "", "", "", "", "POSADAS", "3300", 14, "", 1, "", "", "", 1, 0D, 0D, False,
                                                 CByte(mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE), 5000D, "", "", Nothing)
                      End Sub)
    End Sub

    ''' <summary>
    ''' The screen takes its VAT conditions as a table handed in, so the test builds a one-row typed
    ''' table with condition 1 and expects the one customer of that condition.
    ''' </summary>
    <Fact>
    Public Sub Clientes_por_condicion_de_IVA_muestra_los_clientes_de_la_fila()
        ClienteDeMisiones()
        Dim condiciones As New GALBERIX.DataSetListados_archivos_clientes_pantalla_por_condicion_iva
        Dim condicion = condiciones.TIPOS_CONDICON_IVA.NewTIPOS_CONDICON_IVARow
        condicion.TIPO = 1
        condicion.DESCRIPCION = "RESPONSABLE INSCRIPTO"
        condiciones.TIPOS_CONDICON_IVA.Rows.Add(condicion)
        ' the joined price list has a company column too
        Using pantalla As New GALBERIX.frmListados_archivos_clientes_pantalla_por_condicion_iva
            ' Both properties are set before Show, because Show raises Load and the status text is
            ' asserted right after it.
            pantalla.dtDataGrid1 = condiciones.TIPOS_CONDICON_IVA
            pantalla.FiltroSelect = mCONSTANTES.CONST_FILTRO_NULO
            pantalla.Show()
            Assert.Equal("Registros 1", pantalla.RegistrosToolStripStatusLabel.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Same pattern by province. The row carries code 14, the province the customer was inserted
    ''' with, so exactly one customer matches.
    ''' </summary>
    <Fact>
    Public Sub Clientes_por_provincia_muestra_los_clientes_de_la_fila()
        ClienteDeMisiones()
        Dim provincias As New GALBERIX.DataSetListados_archivos_clientes_pantalla_por_provincia
        Dim provincia = provincias.TIPOS_PROVINCIAS.NewTIPOS_PROVINCIASRow
        provincia.CODIGO = 14
        provincia.NOMBRE = "MISIONES"
        provincias.TIPOS_PROVINCIAS.Rows.Add(provincia)
        Using pantalla As New GALBERIX.frmListados_archivos_clientes_pantalla_por_provincia
            pantalla.dtDataGrid1 = provincias.TIPOS_PROVINCIAS
            pantalla.FiltroSelect = mCONSTANTES.CONST_FILTRO_NULO
            pantalla.Show()
            Assert.Equal("Registros 1", pantalla.RegistrosToolStripStatusLabel.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Worked figures for March 2024. The February invoice of 500 falls before the range and
    ''' becomes the opening balance. March adds 1000 to debit, and 200 paid at the sale plus the 300
    ''' receipt to credit, so the closing balance is 500 + 1000 - 500 = 1000.
    ''' </summary>
    <Fact>
    Public Sub Saldos_de_clientes_de_un_rango_parten_del_saldo_anterior_y_suman_debe_y_haber()
        ' The customer is inserted directly; this test does not create TIPOS_CUENTA_CORRIENTE.
        EnTransaccion(Sub(trs) oTABLA_CLIENTES.INSERT(trs, 10, "CLIENTE 10", 1, 1, 80, "20123456786", "", "", "", "", "", "POSADAS", "3300", 14, "", 1, "", "", "", 1, 0D, 0D, False,
                                                      CByte(mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE), 5000D, "", "", Nothing))
        Dim ctacte As Integer = mTiposGeneral.CondicionVentaENUM.Cuenta_corriente
        Dim factura As Short = CShort(mTiposGeneral.TiposComprobanteENUM.FacturaA)
        ' February leaves 500 owed; in March an invoice of 1000 with 200 paid at the sale and a receipt paying 300 of it
        NuevaFactura(factura, 1, New Date(2024, 2, 10), 500D, ctacte)
        Dim marzo = NuevaFactura(factura, 2, New Date(2024, 3, 5), 1000D, ctacte, contado:=200D)
        ' The receipt's detail row applies 300 to the March invoice, identified by its local
        ' number and REGISTRO. oRECIBOS.INSERT receives it through the dataset.
        Dim ds As New DataSetVENTAS_RECIBOS
        Dim pago = ds.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow
        pago.NUMERO_LOCAL_FACTURA = mDB.P_NUMERO_LOCAL
        pago.REGISTRO_FACTURA = marzo
        pago.IMPORTE = 300D
        ds.RECIBOS_FACTURAS.AddRECIBOS_FACTURASRow(pago)
        ' Dated 20 March, inside the range, so it counts toward credit rather than toward the
        ' opening balance.
        EnTransaccion(Sub(trs) oRECIBOS.INSERT(trs, 1, New Date(2024, 3, 20), 3, 1, "", 10, "CLIENTE 10", 80, "20123456786", "", "", "", "", "POSADAS", "3300", 14, "", 300D, 0D, 0D, 0D, 0D, 0D,
                                               300D, 0D, 0D, 0D, CInt(mTiposGeneral.TiposMonedaENUM.PESOS), 1D, 1, 1, 0, "", ds, Nothing))

        ' Records the first argument of every progress event. With one customer, the expected
        ' sequence is a single 0.
        Dim avances As New List(Of Integer)
        Dim progreso = Sub(i As Integer, n As Integer) avances.Add(i)
        ' The listing object is reached without an instance and outlives the test. The handler is
        ' therefore removed in Finally, even when Calcular throws, so later runs do not keep
        ' adding to this list.
        AddHandler GALBERIX.oListados_movimientos_ventas_cuentas.EventoProgreso, progreso
        Try
            GALBERIX.oListados_movimientos_ventas_cuentas.Calcular(New Date(2024, 3, 1), New Date(2024, 3, 31), False, True, CByte(mTiposGeneral.TiposMonedaENUM.PESOS))
        Finally
            RemoveHandler GALBERIX.oListados_movimientos_ventas_cuentas.EventoProgreso, progreso
        End Try

        ' CANCELAR is expected to stay False after a run that completes.
        Assert.False(GALBERIX.oListados_movimientos_ventas_cuentas.CANCELAR)
        Assert.Equal({0}, avances.ToArray())
        Dim cuentas = GALBERIX.oListados_movimientos_ventas_cuentas.ds.CUENTAS_CORRIENTE
        Assert.Equal(1, cuentas.Count)
        Dim cliente = cuentas(0)
        Assert.Equal(10, CInt(cliente("NUMERO")))
        Assert.Equal("CLIENTE 10", cliente("NOMBRE"))
        Assert.Equal(500D, cliente.SALDO_INICIAL)
        Assert.Equal(1000D, cliente.TOTAL_DEBE)
        Assert.Equal(200D + 300D, cliente.TOTAL_HABER)
        ' The credit of 500 splits into its two sources: 200 paid at the sale and 300 applied by
        ' the receipt.
        Assert.Equal(200D, CDec(cliente("TOTAL_HABER_FACTURAS_IMPORTE_CONTADO")))
        Assert.Equal(300D, CDec(cliente("TOTAL_HABER_RECIBOS_IMPORTE_FACTURAS")))
        Assert.Equal(1000D, CDec(cliente("TOTAL_SALDO")))
        ' what is still unpaid of both invoices, whatever the range
        Assert.Equal(500D + 500D, CDec(cliente("OPCIONAL_RESUMEN_DEUDA")))
    End Sub

    ''' <summary>
    ''' Inserts a receipt of customer 10 numbered numero2, passing the amount in two positions of
    ''' INSERT. The empty dataset applies it to no invoice, and the listing test reads the amount
    ''' back as both the total and the on-account amount.
    ''' </summary>
    Private Shared Function NuevoRecibo(ByVal fecha As Date, ByVal numero2 As Integer, ByVal adelanto As Decimal) As Integer
        Dim registro As Integer
        EnTransaccion(Sub(trs)
                          registro = oRECIBOS.INSERT(trs, 1, fecha, 3, numero2, "", 10, "CLIENTE 10", 80, "20123456786", "", "", "", "", "POSADAS", "3300", 14, "", 0D, 0D, 0D, 0D, adelanto, 0D,
                                                     adelanto, 0D, 0D, 0D, CInt(mTiposGeneral.TiposMonedaENUM.PESOS), 1D, 1, 1, 0, "", New DataSetVENTAS_RECIBOS, Nothing)
                      End Sub)
        Return registro
    End Function

    ''' <summary>
    ''' May 2024 holds receipts 1 (100), 2 (250) and the voided 3 (1000); receipt 4 falls in June.
    ''' The listing must show the three May receipts in date order (1, 3, 2) and total only 100 +
    ''' 250 = 350.
    ''' </summary>
    <Fact>
    Public Sub Listado_de_recibos_muestra_los_del_rango_y_no_suma_los_anulados()
        NuevoRecibo(New Date(2024, 5, 2), 1, 100D)
        NuevoRecibo(New Date(2024, 5, 31), 2, 250D)
        Dim anulado = NuevoRecibo(New Date(2024, 5, 10), 3, 1000D)
        ' Voids receipt 3, which is still listed below but not added to the totals.
        EnTransaccion(Sub(trs) oRECIBOS.UPDATE_ANULAR(trs, anulado))
        NuevoRecibo(New Date(2024, 6, 1), 4, 7D)

        ' The screens read the dates typed in the program's culture (day first).
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-AR")
        Try
            Listar_recibos_de_mayo()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    ''' <summary>
    ''' The listing screen both fills the customers list and produces the SQL subquery that the
    ''' result screen runs, so the two screens are exercised in that order.
    ''' </summary>
    Private Shared Sub Listar_recibos_de_mayo()
        Using listado As New GALBERIX.frmListados_movimientos_ventas_recibos
            listado.txtFecha_desde.Text = "01/05/2024"
            listado.txtFecha_hasta.Text = "31/05/2024"
            ' the customers tab lists who has receipts in the range
            listado.tc.SelectedIndex = 1
            listado.CargaLV()
            Assert.Equal(1, listado.lvClientes.Items.Count)
            ' Only customer 10 has receipts in May, and its number sits in the second column.
            Assert.Equal("10", listado.lvClientes.Items(0).SubItems(1).Text)

            Using pantalla As New GALBERIX.frmListados_movimientos_ventas_recibos_pantalla_no_agrupado
                ' The range is passed here as dates, while the listing's own fields hold the same
                ' range as text.
                pantalla.PARAMETRO_SUBCONSULTA_SQL = listado.SubconsultaSQL(New Date(2024, 5, 1), New Date(2024, 5, 31))
                pantalla.Show()
                Dim recibos = CType(pantalla.dg.DataSource, DataTable)
                ' Ordered by date: 2 May, 10 May, 31 May.
                Assert.Equal({1, 3, 2}, recibos.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("NUMERO2"))).ToArray())
                ' The voided 1000 is left out of both totals. The on-account total equals the
                ' total because no receipt applies to an invoice.
                Assert.Equal(Format(350D, "###,###,##0.00"), pantalla.txtTotal_importe_total.Text)
                Assert.Equal(Format(350D, "###,###,##0.00"), pantalla.txtTotal_importe_pago_a_cuenta.Text)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Point of sale 3 has numbers 1, 2 and 5 in July, so 3 and 4 are missing. Point 4 has one
    ''' voucher covering 10 to 12 followed by 13, so it has no gap. Number 9 of point 3 is dated in
    ''' August, outside the range.
    ''' </summary>
    <Fact>
    Public Sub Control_de_correlatividad_lista_los_numeros_que_faltan_por_tipo_y_punto_de_venta()
        Dim factura As Short = CShort(mTiposGeneral.TiposComprobanteENUM.FacturaA)
        NuevaFactura(factura, 1, New Date(2024, 7, 1), 10D)
        NuevaFactura(factura, 2, New Date(2024, 7, 2), 10D)
        NuevaFactura(factura, 5, New Date(2024, 7, 3), 10D)
        ' another point of sale keeps its own numbers; a voucher covering 10 to 12 leaves no gap before 13
        NuevaFactura(factura, 10, New Date(2024, 7, 1), 10D, numero1:=4, numero2_hasta:=12)
        NuevaFactura(factura, 13, New Date(2024, 7, 4), 10D, numero1:=4)
        ' out of the range
        NuevaFactura(factura, 9, New Date(2024, 8, 1), 10D)

        ' BuscarInexistentes is called on the first screen's type and returns the dataset that the
        ' second screen displays.
        Dim ds = GALBERIX.frmHerramientasVentasCorrelatividadComprobanes.BuscarInexistentes(New Date(2024, 7, 1), New Date(2024, 7, 31))

        Using pantalla As New GALBERIX.frmHerramientasVentasCorrelatividadComprobanes2
            pantalla.PARAMETRO_DATASET_HERRAMIENTAS_VENTAS_CORRELATIVIDAD_COMPROVBANTES = ds
            pantalla.Show()
            Assert.Equal(2, pantalla.dg.Rows.Count)
            ' Column2 holds the missing number itself.
            Assert.Equal({3, 4}, pantalla.dg.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(pantalla.Column2.Index).Value)).ToArray())
            ' Column1 joins the voucher type's short description with the point of sale padded to
            ' five digits.
            Assert.Equal(oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(factura) & " 00003", pantalla.dg.Rows(0).Cells(pantalla.Column1.Index).Value)
            ' Number 4 lies in the gap between the existing 2 and 5, which are written padded to
            ' eight digits.
            Assert.Equal("FALTA ENTRE 00000002 Y 00000005", pantalla.dg.Rows(1).Cells(pantalla.Column3.Index).Value)
            Assert.Equal("2", pantalla.RegistrosToolStripStatusLabel1.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Worked figures for September 2024, supplier 20: the invoice of 1000 with 400 paid leaves
    ''' 600. The 300 invoice is fully paid, the 900 one is voided and the 700 one is not on current
    ''' account, so none of them adds debt. Supplier 21's 50 falls in October. Of the advances, 250
    ''' with 100 applied leaves 150 open, and the 60 one is wholly applied.
    ''' </summary>
    <Fact>
    Public Sub Resumen_de_deuda_con_proveedores_suma_lo_impago_menos_los_adelantos_sin_imputar()
        EnTransaccion(Sub(trs)
                          oCOMPRAS_FACTURAS.CREATE(trs)
                          oORDENES_PAGO.CREATE(trs)
                          ' REGISTRO_CUIT 7 in every row matches mDB.REGISTRO_CUIT set in the
                          ' constructor.
                          Const FACTURA As String = "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, CONDICION_VENTA, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, ANULADO) VALUES "
                          Const ctacte As Integer = mTiposGeneral.CondicionVentaENUM.Cuenta_corriente
                          ' supplier 20: 1000 owed with 400 paid, 300 paid in full, a voided one and a cash one; supplier 21: 50 in the next month
                          Ejecutar(trs, FACTURA & "(7, 1, '20240905', '20240905', 1, 'A', 1, 1, 20, 'PROVEEDOR 20', " & ctacte & ", 1000, 400, 0, 0)")
                          Ejecutar(trs, FACTURA & "(7, 2, '20240906', '20240906', 1, 'A', 1, 2, 20, 'PROVEEDOR 20', " & ctacte & ", 300, 300, 0, 0)")
                          Ejecutar(trs, FACTURA & "(7, 3, '20240907', '20240907', 1, 'A', 1, 3, 20, 'PROVEEDOR 20', " & ctacte & ", 900, 0, 0, 1)")
                          ' ctacte + 100 is simply a sale condition different from current
                          ' account.
                          Ejecutar(trs, FACTURA & "(7, 4, '20240908', '20240908', 1, 'A', 1, 4, 20, 'PROVEEDOR 20', " & (ctacte + 100) & ", 700, 0, 0, 0)")
                          Ejecutar(trs, FACTURA & "(7, 5, '20241001', '20241001', 1, 'A', 1, 5, 21, 'PROVEEDOR 21', " & ctacte & ", 50, 0, 0, 0)")
                          ' an advance of 250 to supplier 20 with 100 applied, and one wholly applied
                          Const ORDEN As String = "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, IMPORTE_PAGO_A_CUENTA, IMPORTE_PAGO_A_CUENTA_IMPUTADO, ANULADO) VALUES "
                          Ejecutar(trs, ORDEN & "(7, 1, '20240910', 1, 1, 20, 'PROVEEDOR 20', 80, 250, 100, 0)")
                          Ejecutar(trs, ORDEN & "(7, 2, '20240911', 1, 2, 20, 'PROVEEDOR 20', 80, 60, 60, 0)")
                      End Sub)

        Dim desde As New Date(2024, 9, 1), hasta As New Date(2024, 9, 30)
        Dim deuda As New DataTable
        ' CONSULTA_FACTURAS returns SQL text, which is wrapped as a derived table and summed per
        ' supplier. Only supplier 20 has open debt in September, giving one row of 600.
        Using da As New SqlDataAdapter("SELECT NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR, SUM(IMPORTE_SALDO) AS SALDO FROM (" & GALBERIX.oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(desde, hasta) & ") AS COMPRAS_FACTURAS GROUP BY NUMERO_PROVEEDOR, NOMBRE_PROVEEDOR", mDB.CADENA_CONEXION_SQLSERVER())
            da.Fill(deuda)
        End Using
        Assert.Equal(1, deuda.Rows.Count)
        Assert.Equal(20, CInt(deuda.Rows(0)("NUMERO_PROVEEDOR")))
        Assert.Equal(600D, CDec(deuda.Rows(0)("SALDO")))

        Dim adelantos As New DataTable
        ' The orders query is read whole. The fully applied 60 advance is absent, leaving one row
        ' whose open part is 250 - 100 = 150.
        Using da As New SqlDataAdapter("SELECT * FROM (" & GALBERIX.oListados_movimientos_compras_resumen_deuda.CONSULTA_ORDENES_PAGO(desde, hasta) & ") AS ORDENES_PAGO", mDB.CADENA_CONEXION_SQLSERVER())
            da.Fill(adelantos)
        End Using
        Assert.Equal(1, adelantos.Rows.Count)
        Assert.Equal(250D - 100D, CDec(adelantos.Rows(0)("IMPORTE_PAGO_A_CUENTA")) - CDec(adelantos.Rows(0)("IMPORTE_PAGO_A_CUENTA_IMPUTADO")))

        ' with no dates every open invoice counts, the next month's too
        Using da As New SqlDataAdapter("SELECT COUNT(*) AS N FROM (" & GALBERIX.oListados_movimientos_compras_resumen_deuda.CONSULTA_FACTURAS(Nothing, Nothing) & ") AS COMPRAS_FACTURAS", mDB.CADENA_CONEXION_SQLSERVER())
            ' With Nothing for both dates, the range is not applied. The 1000 invoice and supplier
            ' 21's 50 both count, while the paid, voided and cash invoices are still excluded,
            ' giving 2.
            Dim todas As New DataTable
            da.Fill(todas)
            Assert.Equal(2, CInt(todas.Rows(0)("N")))
        End Using
    End Sub

    ''' <summary>A database made by frmBase_datos_crear with SUPERVISOR logged in and a company chosen; the screen is run in the user's culture.</summary>
    Private Shared Sub EnLaEstacion(ByVal accion As Action(Of PointOfSaleTests.Cajero))
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-AR")
        Try
            Using cajero As New PointOfSaleTests.Cajero()
                PointOfSaleTests.Estacion("GTLIS", cajero)
                accion(cajero)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
            oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
        End Try
    End Sub

    ''' <summary>
    ''' Warehouse 5 starts February with 100, takes 0 in and 30 out, and ends with 70; at price 10
    ''' from list 1 that is worth 700. Warehouse 6's 40 and 7 must not appear.
    ''' </summary>
    <Fact>
    Public Sub Stock_valorizado_por_almacen_lista_y_suma_solo_el_almacen_elegido()
        EnLaEstacion(
            Sub(cajero)
                ' Yerba in warehouses 5 and 6: 100 and 40 in before February, then 30 out of 5 and 7 into 6 in February.
                Dim tipo As Integer = CInt(mTiposGeneral.TiposMovimientoStockENUM.TIPO_COMPRAS_FACTURAS)
                ' Each statement writes @R as REGISTRO_CUIT, which PointOfSaleTests.Ejecutar
                ' binds. Both movement headers are of the purchase-invoice type.
                For Each orden In {
                    "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 5, 'DEPOSITO 5')",
                    "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 6, 'DEPOSITO 6')",
                    "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (@R, 'YER', 'YERBA', 'KG')",
                    "INSERT INTO TABLA_ITEMS_VENTA_ALMACENES (REGISTRO_CUIT, CODIGO, NUMERO_ALMACEN) VALUES (@R, 'YER', 5)",
                    "INSERT INTO TABLA_ITEMS_VENTA_ALMACENES (REGISTRO_CUIT, CODIGO, NUMERO_ALMACEN) VALUES (@R, 'YER', 6)",
                    "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, 'YER', 1, 10)",
                    "INSERT INTO ASIENTOS_STOCK (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, F_ALTA) VALUES (@R, 1, 1, '20260110', " & tipo & ", 1, '20260110')",
                    "INSERT INTO ASIENTOS_STOCK (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, F_ALTA) VALUES (@R, 1, 2, '20260210', " & tipo & ", 2, '20260210')",
                    "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, NUMERO_ALMACEN, TIPO_ITEM_STOCK, CANTIDAD_INGRESO, CANTIDAD_EGRESO) VALUES (@R, 1, 1, 1, 'YER', 5, '', 100, 0)",
                    "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, NUMERO_ALMACEN, TIPO_ITEM_STOCK, CANTIDAD_INGRESO, CANTIDAD_EGRESO) VALUES (@R, 1, 1, 2, 'YER', 6, '', 40, 0)",
                    "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, NUMERO_ALMACEN, TIPO_ITEM_STOCK, CANTIDAD_INGRESO, CANTIDAD_EGRESO) VALUES (@R, 1, 2, 1, 'YER', 5, '', 0, 30)",
                    "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, NUMERO_ALMACEN, TIPO_ITEM_STOCK, CANTIDAD_INGRESO, CANTIDAD_EGRESO) VALUES (@R, 1, 2, 2, 'YER', 6, '', 7, 0)"}
                    PointOfSaleTests.Ejecutar(orden)
                Next
                Dim ds As GALBERIX.DataSetListados_movimientos_stock_valorizado = Nothing
                ' The hook runs when the result screen opens: it keeps the screen's dataset and
                ' closes the screen so the test can go on. If the screen never opens, ds stays
                ' Nothing and the assertion message lists what was seen and reported.
                cajero.Acciones("frmListados_archivos_stock_valorizado_por_almacen_pantalla") =
                    Sub(f)
                        ds = CType(f, GALBERIX.frmListados_archivos_stock_valorizado_por_almacen_pantalla).ds
                        f.Close()
                    End Sub
                Using listado As New GALBERIX.frmListados_archivos_stock_valorizado_por_almacen
                    ' Day-first dates, read under the es-AR culture set by EnLaEstacion.
                    listado.txtFecha_desde.Text = "01/02/2026"
                    listado.txtFecha_hasta.Text = "28/02/2026"
                    listado.txtCodigo_lista_precios.Text = "1"
                    listado.txtNumero_almacen.Text = "5"
                    listado.PantallaToolStripButton.PerformClick()
                End Using
                Assert.True(ds IsNot Nothing, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
                Assert.Equal(1, ds.STOCK_ITEMS.Count)
                Dim fila = ds.STOCK_ITEMS(0)
                Assert.Equal(5, CInt(fila.NUMERO_ALMACEN))
                ' Order of the values: opening stock, quantity in, quantity out, closing stock,
                ' closing value.
                Assert.Equal({100D, 0D, 30D, 70D, 700D}, {fila.STOCK_INICIAL, fila.CANTIDAD_INGRESO, fila.CANTIDAD_EGRESO, fila.STOCK_FINAL, fila.IMPORTE_FINAL})
                ' the subreport's movements: February's one of warehouse 5, once
                Assert.Equal(1, ds.ASIENTOS_STOCK_ITEMS.Rows.Count)
            End Sub)
    End Sub

    ''' <summary>
    ''' Opens the declaration screen and double-clicks its payments node. The test passes when the
    ''' payments screen's name turns up among the screens the cashier saw.
    ''' </summary>
    <Fact>
    Public Sub DDJJ_SF160_pagos_abre_sin_codigo_de_hoja_verde()
        EnLaEstacion(
            Sub(cajero)
                ' The company has no green-leaf item code; the payments report does not need it.
                Using f As New GALBERIX.frmListados_movimientos_DDJJ_SF160()
                    f.Show()
                    f.txtPeriodo.Text = "03/2026"
                    ' Single throws unless exactly one node with that key exists anywhere in the
                    ' tree.
                    Dim nodo = f.tv.Nodes.Find("NodoPagos", True).Single()
                    ' TreeView offers no public way to raise NodeMouseDoubleClick, so its
                    ' protected OnNodeMouseDoubleClick is invoked by reflection with a
                    ' left-button, two-click event on the node.
                    GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.tv, {New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 2, 0, 0)})
                End Using
                Assert.Contains("frmListados_movimientos_DDJJ_SF160_pagos", cajero.Vistos)
            End Sub)
    End Sub

    ''' <summary>
    ''' Rows of company 999 must not leak in. The current company has no items, so the screen's
    ''' table must come back empty.
    ''' </summary>
    <Fact>
    Public Sub Proveedores_por_materia_prima_en_pantalla_no_lista_los_items_de_otra_empresa()
        EnLaEstacion(
            Sub(cajero)
                ' Company 999 has an item with a supplier; this company has none.
                PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (999, 'HV', 'HOJA VERDE', 'KG')",
                                          "INSERT INTO TABLA_ITEMS_VENTA_PROVEEDORES (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR) VALUES (999, 'HV', 3)")
                Dim items As DataTable = Nothing
                ' Same hook pattern as the stock test: it captures dt1 and closes the screen.
                cajero.Acciones("frmListados_archivos_proveedores_por_materia_prima_pantalla") =
                    Sub(f)
                        items = CType(f, GALBERIX.frmListados_archivos_proveedores_por_materia_prima_pantalla).dt1
                        f.Close()
                    End Sub
                Using listado As New GALBERIX.frmListados_archivos_proveedores_por_materia_prima
                    listado.PantallaToolStripButton.PerformClick()
                End Using
                Assert.True(items IsNot Nothing, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
                Assert.Equal(0, items.Rows.Count)
            End Sub)
    End Sub

    ''' <summary>
    ''' Sets up invoice 123 of 121, with one item of 100 gravado under activity X99, which has no
    ''' row in TABLA_ACTIVIDADES. It adds an IIBB withholding of 3.5 suffered on a compensation that
    ''' points at this invoice.
    ''' </summary>
    <Fact>
    Public Sub DDJJ_IIBB_resumen_y_retenciones_sufridas_de_convenio_con_un_item_sin_actividad_y_una_compensacion()
        Dim factura = NuevaFactura(CShort(mTiposGeneral.TiposComprobanteENUM.FacturaA), 123, New Date(2026, 3, 5), 121D)
        EnTransaccion(Sub(trs)
                          oTABLA_ACTIVIDADES.CREATE(trs)
                          oASIENTOS_TESORERIA.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_IIBB.CREATE(trs)
                          ' an item whose activity code has no row in the activity table
                          Ejecutar(trs, "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO_ACTIVIDAD, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO) VALUES (7, " & mDB.P_NUMERO_LOCAL & ", " & factura & ", 1, 'X99', 100, 0, 0)")
                          ' a withholding suffered on a compensation of that invoice
                          Ejecutar(trs, "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, NUMERO_LOCAL_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_DOCUMENTO, NOMBRE) VALUES (7, 0, 1, '20260310', " &
                                        CInt(mTiposGeneral.TiposMovimientosTesoreriaENUM.Compensacion__Orden_Pago) & ", " & mDB.P_NUMERO_LOCAL & ", " & factura & ", 1, 123, '20123456786', 'CLIENTE 10')")
                          ' Same key (7, 0, 1) as the treasury entry above, so the withholding
                          ' belongs to it.
                          Ejecutar(trs, "INSERT INTO ASIENTOS_TESORERIA_RETENCION_IIBB (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, CODIGO_JURISDICCION, FECHA, NUMERO_SUCURSAL, NUMERO_CONSTANCIA, IMPORTE) VALUES (7, 0, 1, 914, '20260310', '1', 42, 3.5)")
                      End Sub)

        Dim resumen = oDDJJIIBB.RESUMEN(2026, 3)
        ' The unknown activity still gets its own row, followed by the TOTAL row.
        Assert.Equal({"X99", "TOTAL"}, {resumen(0).CODIGO, resumen(1).DESCRIPCION})
        ' The total row carries the item's 100 net and no tax.
        Assert.Equal({100D, 0D}, {resumen(1).TOTAL_NETO, resumen(1).TOTAL_IMPUESTO})

        ' GetTempFileName creates an empty file; Finally deletes it whether or not the assertions
        ' pass.
        Dim archivo = IO.Path.GetTempFileName()
        Try
            ' The single exported line must end with the invoice data ending in 123, followed by
            ' 3.5 formatted as 00000003.50 with a comma in place of the point.
            oDDJJ_CM.EXPORTAR_RETENCIONES_SUFRIDAS_TXT(oDDJJ_CM.SELECT_RETENCIONES(2026, 3), archivo)
            ' the compensation writes the type and letter of the invoice it compensates
            Assert.EndsWith("FA00000000000100000123" & Replace(Format(3.5D, "00000000.00"), ".", ","), IO.File.ReadAllLines(archivo).Single())
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

    ''' <summary>
    ''' Payment order 5 has no invoice rows, yet its income-tax withholding of 20 on 1000 under
    ''' regime 78 must reach the exported file.
    ''' </summary>
    <Fact>
    Public Sub Retenciones_de_ganancias_de_una_orden_sin_facturas_se_exportan_al_archivo()
        EnTransaccion(Sub(trs)
                          oASIENTOS_TESORERIA.CREATE(trs)
                          oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.CREATE(trs)
                          oORDENES_PAGO.CREATE(trs)
                          oORDENES_PAGO_FACTURAS.CREATE_ORDENES_PAGO_FACTURAS(trs)
                          ' a payment order with no invoices (all on account) that withheld income tax
                          Ejecutar(trs, "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO) VALUES (7, 5)")
                          ' REGISTRO_MOVIMIENTO 5 points at the order inserted just above.
                          Ejecutar(trs, "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, REGISTRO_MOVIMIENTO, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_DOCUMENTO, NOMBRE) VALUES (7, 0, 2, '20260315', 5, 1, 9, '20123456786', 'PROVEEDOR 1')")
                          Ejecutar(trs, "INSERT INTO ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, CODIGO_REGIMEN, IMPORTE_NETO, IMPORTE_RETENIDO) VALUES (7, 0, 2, '20260315', 78, 1000, 20)")
                      End Sub)

        ' The dataset is created first, the calculation for 03/2026 runs next, and GrabarTXT then
        ' writes the file, so these three calls keep this order.
        oListados_movimientos_afip_agentes.NuevoDSF744()
        oListados_movimientos_afip_agentes.CalculosRetencionesGanancias("03/2026")
        Dim archivo = IO.Path.GetTempFileName()
        Try
            oListados_movimientos_afip_agentes.GrabarTXT(archivo)
            ' The file holds one line. Substring(28, 16) is zero-based and covers columns 29 to
            ' 44, where 0.00 is right-aligned in 16 characters.
            Dim linea = IO.File.ReadAllLines(archivo).Single()
            ' the order's operation amount is 0, and the bulletin date is ten spaces at 100-109
            Assert.Equal(Space(12) & "0.00", linea.Substring(28, 16))
            ' Likewise zero-based: Substring(99, 10) covers columns 100 to 109.
            Assert.Equal(Space(10), linea.Substring(99, 10))
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

End Class
