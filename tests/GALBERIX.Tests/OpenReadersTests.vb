' Runs accounting, tax-return, listing and sales screens end to end on a station built by
' PointOfSaleTests.Estacion, and checks that each job finishes and yields its data. Mostrador
' seeds the counter seller, till, business unit, point of sale 9 and items ALF and GAS, and sets
' the company settings the sales screens read. Factura then adds invoice B 9-1, whose lines come
' from Renglones; the quote test uses Renglones for its quote lines too. Tests that need the
' invoice call Mostrador before Factura. Dialogs are answered by actions registered on the Cajero
' before the click that opens them.
Imports Fenix_Datos_GT
Imports Xunit

' Jobs whose screens read a row with a data reader and then run the next command on the same
' connection. SqlClient under Mono has no multiple active result sets, so each reader must be
' closed before that command, or the job stops with "There is already an open DataReader".
' Each job runs through its screen on a station made by PointOfSaleTests.Estacion.
<Collection("mDB")>
Public Class OpenReadersTests
    Implements IDisposable

    ''' <summary>
    ''' Records the messages and forms seen, and answers forms through its Acciones; it is disposed
    ''' with the class.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' Local 1 is the local the invoice and the credit note use.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRD", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Resets the licence's variable expiry so a value set during this test does not reach the
        ' next test in the collection.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Imputation_screen_lists_its_six_tables()
        Using f As New GALBERIX.frmArchivosImputacionesContables()
            f.Show()
            Application.DoEvents()
            ' Grids and table suffixes are listed in the same order, so grillas(i) is checked
            ' against TIPOS_IMPUTACION_CONTABLE_ plus tablas(i).
            Dim grillas = {f.dgVentas, f.dgCompras, f.dgRecibos, f.dgOrdenes_pago, f.dgValesCompra, f.dgImpuestos}
            Dim tablas = {"VENTAS", "COMPRAS", "RECIBOS", "ORDENES_PAGO", "VALES_COMPRA", "IMPUESTOS"}
            Dim total = 0
            For i = 0 To 5
                Dim filas = PointOfSaleTests.Leer("SELECT TIPO FROM TIPOS_IMPUTACION_CONTABLE_" & tablas(i)).Rows.Count
                Assert.Equal(filas, grillas(i).Rows.Count)
                total += filas
            Next
            ' Requires at least one table to have rows, so six empty grids cannot pass.
            Assert.True(total > 0)
        End Using
    End Sub

    <Fact>
    Public Sub Imputation_code_still_being_typed_is_saved_by_Aplicar()
        ' The account whose code is typed into the grid below.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUENTAS_CONTABLES (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, '4.1.01', 'VENTAS')")
        Using f As New GALBERIX.frmArchivosImputacionesContables()
            f.Show()
            Application.DoEvents()
            ' TIPO of the first sales row, used later to read back what was saved for that type.
            Dim tipo = CInt(CType(f.dgVentas.Rows(0).DataBoundItem, DataRowView)("TIPO"))
            f.dgVentas.CurrentCell = f.dgVentas.Rows(0).Cells("dgcCodigo_cuenta_ventas")
            ' Edit mode is left open with the text typed but not committed, so the save button
            ' must take the value from the editing control.
            f.dgVentas.BeginEdit(True)
            f.dgVentas.EditingControl.Text = "4.1.01"
            f.GrabarVentasToolStripButton1.PerformClick()
            ' Read back through the imputation table's own SELECT_CODIGO for that TIPO.
            Assert.Equal("4.1.01", oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(CType(tipo, mTiposGeneral.TiposImputacionContableVentasENUM)))
        End Using
    End Sub

    <Fact>
    Public Sub F2002_calculation_ends_and_gives_back_its_screen()
        Mostrador()
        Factura()
        Using f As New GALBERIX.frmListados_ddjj_f2002_calculos()
            ' This month as MM/yyyy, the month of today's invoice.
            f.PERIODO = Format(Today, "MM/yyyy")
            f.Show()
            ' The screen stays disabled while it calculates. The loop pumps messages every 20 ms
            ' for up to 60 seconds, until the screen is enabled again.
            Dim limite = Now.AddSeconds(60)
            While Not f.Enabled AndAlso Now < limite
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            ' Any messages shown go into the failure text.
            Assert.True(f.Enabled, String.Join(" | ", cajero.Mensajes))
            Dim debitos = GALBERIX.oDDJJF2002.dtRESUMEN.Rows.Cast(Of DataSetListados_ddjj_IVA_F2002.RESUMENRow)().Single(Function(r) r.CONCEPTO = "DEBITOS FISCALES")
            ' The invoice's VAT: 21 % of 250 net is 52.5.
            Assert.Equal(52.5D, CDec(debitos.AFIP))
        End Using
    End Sub

    <Fact>
    Public Sub Producer_account_summary_opens_with_the_balance_before_the_period()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR YERBATERO')")
        ' A cash purchase invoice of the producer dated before the period.
        PointOfSaleTests.Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, CONDICION_VENTA, TIPO_FORMA_EMISION, IMPORTE_TOTAL, ANULADO) VALUES (@R, 1, 1, 1, 1, '20240101', '20240101', 20, 1, 1, 500, 0)")
        ' The invoice of 500 is dated before the period entered below.
        Using f As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores()
            f.Show()
            f.txtNumero_proveedor.Text = "20"
            ' Day and month alike, so the dates read the same in any culture.
            f.txtFecha_desde.Text = "02/02/2024"
            f.txtFecha_hasta.Text = "03/03/2024"
            ' Messages are counted before the click, so any box the summary shows fails the test.
            Dim antes = cajero.Mensajes.Count
            f.MostrarToolStripButton.PerformClick()
            Assert.Equal(antes, cajero.Mensajes.Count)
            ' The earlier invoice of 500 appears as the debit, in the screen's #,###,##0.00
            ' format.
            Assert.Equal(Format(500D, "#,###,##0.00"), f.txtImporte_debe.Text)
        End Using
    End Sub

    ''' <summary>
    ''' What the sales screens need of the station: a counter seller for SUPERVISOR, the till, the
    ''' point of sale of "other" vouchers (9) and two items; the voucher dialog offers type 1001.
    ''' </summary>
    Private Shared Sub Mostrador()
        ' The table classes' INSERT calls share this transaction, and Commit makes their rows
        ' visible to the screens' own connections.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The profile's returned key is handed to the SUPERVISOR seller.
                Dim perfil = oTABLA_PERFILES_VENTA.INSERT(trs, "MOSTRADOR", mTiposGeneral.TiposControlEntregaFacturaVentaENUM.SI, False, False, 0D)
                oTABLA_VENDEDORES.INSERT(trs, 1, "VENDEDOR", "SUPERVISOR", perfil, True)
                oTABLA_CAJAS.INSERT(trs, 1, "CAJA 1", 0)
                oTABLA_UNIDADES_NEGOCIO.INSERT(trs, 1, "COMERCIO")
                ' Point of sale 9, issuing manual non-fiscal invoices.
                oTABLA_PUNTOS_VENTA.INSERT(trs, 9, 14S, mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal, "CALLE", "POSADAS", "", Nothing, "", Integer.MinValue, 1, 1, 1)
                trs.Commit()
            End Using
        End Using
        ' Establishment 1 and the two items ALF and GAS, both with VAT type 2.
        For Each orden In {
            "INSERT INTO TABLA_ESTABLECIMIENTOS (NUMERO, DESCRIPCION) VALUES (1, 'CASA CENTRAL')",
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'ALF', 'ALFAJOR', 'UN', 2, 0, 0, 0, 0, 0)",
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'GAS', 'GASEOSA', 'UN', 2, 0, 0, 0, 0, 0)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = mTiposGeneral.TiposActividadENUM.BLANCOS
        ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA = 1
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = 9
        ' Type 1001 at point 9 is the only type offered, and it is the one the quote test clicks
        ' as TIPO_1001.
        ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = New List(Of ZenlaNix.ClassComprobante) From {New ZenlaNix.ClassComprobante With {.tipo = 1001, .punto_venta = 9}}
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
    End Sub

    ''' <summary>The ALF and GAS lines of a quote's or an invoice's items table, 2 at 100 and 1 at 50 net.</summary>
    Private Shared Sub Renglones(tabla As String, local As Integer, registro As Integer)
        ' Each entry holds the line number, code, description, quantity and net price.
        For Each r In {New Object() {1, "ALF", "ALFAJOR", 2, 100}, New Object() {2, "GAS", "GASEOSA", 1, 50}}
            ' ALF is 2 × 100 = 200 and GAS is 1 × 50 = 50. VAT at 21 % is 42 and 10.5, the line
            ' totals are 242 and 60.5, and together they make 302.5.
            Dim neto As Integer = CInt(r(3)) * CInt(r(4))
            ' Str writes VAT and total with a period as the decimal mark in any culture, which is
            ' the form T-SQL accepts in a literal.
            PointOfSaleTests.Ejecutar("INSERT INTO " & tabla & " (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO_NETO, PRECIO_TABLA_ITEMS, PORCENTAJE_BONIFICACION, IMPORTE_BONIFICACION, " &
                                      "TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CODIGO_LISTA_PRECIOS, TIPO_ITEM_STOCK, NUMERO_LOTE, " &
                                      "IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_DESCUENTO, IMPORTE_IVA, IMPORTE_TOTAL) VALUES (@R, " & local & ", " & registro & ", " & r(0) & ", '" & r(1) & "', '" & r(2) & "', " & r(3) & ", " & r(4) & ", " & r(4) & ", 0, 0, " &
                                      "2, 21, 0, 0, 0, 0, 1, 'UN', 1, '', '', " & neto & ", 0, 0, 0, " & Str(neto * 0.21) & ", " & Str(neto * 1.21) & ")")
        Next
    End Sub

    ''' <summary>The codes of the lines an invoice screen shows.</summary>
    Private Shared Function Codigos(f As GALBERIX.frmMovimientos_ventas_facturas_B) As String()
        ' Reads the rows behind the grid's BindingSource rather than its cells, and drops empty
        ' codes.
        Return CType(f.dg.DataSource, BindingSource).Cast(Of DataRowView)().Select(Function(r) r("CODIGO").ToString).Where(Function(c) c <> "").ToArray()
    End Function

    <Fact>
    Public Sub Quote_invoiced_from_its_list_carries_its_items()
        Mostrador()
        ' The quote sits on the central database, which for this station is its own.
        oDBCentral.ParametrosConexionBaseDatosCentral(ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER, ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER, ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER, ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)
        ' Quote 1-1, local 0 and register 1, totalling 302.5, the sum of its Renglones lines.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_PRESUPUESTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NOMBRE, NUMERO_DOCUMENTO, TIPO_DOCUMENTO, CONDICION_IVA, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CODIGO_PROVINCIA, " &
                                  "CONDICION_VENTA, CODIGO_LISTA_PRECIOS, PORCENTAJE_DESCUENTO, IMPORTE_DESCUENTO, IMPORTE_TOTAL, ANULADO) VALUES (@R, 0, 1, " & Hoy() & ", 1, 1, 'JUAN PEREZ', '28111222', 96, 5, 'BELGRANO', '55', '', '', 'POSADAS', 14, 1, 1, 0, 0, 302.5, 0)")
        Renglones("VENTAS_PRESUPUESTOS_ITEMS", 0, 1)
        ' Stays Nothing if the invoice screen never opens, which the assertion below reports.
        Dim vistos As String() = Nothing
        ' The voucher-type dialog clicks TIPO_1001; the invoice screen then records its codes and
        ' closes itself.
        cajero.Acciones("frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion") = Sub(f) CType(f, GALBERIX.frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion).ToolStrip1.Items("TIPO_1001").PerformClick()
        cajero.Acciones("frmMovimientos_ventas_facturas_B") = Sub(f)
                                                                  vistos = Codigos(CType(f, GALBERIX.frmMovimientos_ventas_facturas_B))
                                                                  f.Close()
                                                              End Sub
        Using lista As New GALBERIX.frmMovimientos_ventas_facturacion_de_presupuestos()
            lista.Show()
            Application.DoEvents()
            Assert.Equal(1, lista.dg.Rows.Count)
            lista.FacturarToolStripButton2.PerformClick()
        End Using
        ' If the invoice screen never opened, the forms seen and messages shown explain why.
        Assert.True(vistos IsNot Nothing, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
        Assert.Equal({"ALF", "GAS"}, vistos)
    End Sub

    <Fact>
    Public Sub Credit_note_against_an_invoice_carries_its_items()
        Mostrador()
        Factura()
        ' The credit note B screen as oMovimientosVentasFacturacion.Nuevo hands it the chosen invoice.
        Using f As New GALBERIX.frmMovimientos_ventas_facturas_B
            ' Type 8 against invoice register 1 of local 1, the invoice Factura writes.
            f.PARAMETRO_TIPO_COMPROBANTE = 8
            f.PARAMETRO_PUNTO_VENTA = 9
            f.PARAMETRO_NUMERO_CAJA = 1
            f.PARAMETRO_NUMERO_ALMACEN = Short.MinValue
            f.PARAMETRO_NUMERO_VENDEDOR = 1
            f.PARAMETRO_TIPO_FORMA_EMISION = mTiposGeneral.TiposFormaEmisionFacturaENUM.FacturaManualNoFiscal
            f.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
            f.PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaVentaENUM.SI
            f.PARAMETRO_NUMERO_LOCAL_NC = 1
            f.PARAMETRO_REGISTRO_FACTURA_NC = 1
            f.PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue
            f.PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
            f.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1
            f.PARAMETRO_NUMERO_ESTABLECIMIENTO = 1
            f.Show()
            Application.DoEvents()
            ' The credit note takes over the invoice's two lines.
            Assert.Equal({"ALF", "GAS"}, Codigos(f))
        End Using
    End Sub

    ''' <summary>
    ''' Invoice B 9-1 (local 1, register 1) of today to a final consumer: 250 net of ALF and GAS,
    ''' 52.50 VAT, 302.50 in all.
    ''' </summary>
    Private Shared Sub Factura()
        ' The figures agree with Renglones: 250 taxed, 52.5 VAT, 302.5 in total and paid in cash.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, NOMBRE, NUMERO_DOCUMENTO, TIPO_DOCUMENTO, CONDICION_IVA, CALLE, NUMERO_CASA, PISO, DPTO, LOCALIDAD, CODIGO_PROVINCIA, " &
                                  "CONDICION_VENTA, TIPO_MONEDA, COTIZACION_MONEDA, IMPORTE_DESCUENTO, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_IVA, IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, IMPORTE_PERCEPCION_IVA, IMPORTE_PERCEPCION_IIBB, " &
                                  "IMPORTE_PERCEPCION_MUNICIPAL, IMPORTE_IMPUESTOS_INTERNOS, IMPORTE_IMPUESTO_ICLYGN, IMPORTE_IMPUESTO_TH, IMPORTE_TASA_FORESTAL, IMPORTE_TOTAL, IMPORTE_CONTADO, ANULADO) " &
                                  "VALUES (@R, 1, 1, 6, 9, 1, " & Hoy() & ", 'CONSUMIDOR FINAL', '0', 96, 5, '', '', '', '', '', 14, 1, 1, 1, 0, 250, 0, 0, 52.5, 0, 0, 0, 0, 0, 0, 0, 0, 302.5, 302.5, 0)")
        ' The invoice's lines reuse Renglones, so the header totals above match them.
        Renglones("VENTAS_FACTURAS_ITEMS", 1, 1)
    End Sub

    <Fact>
    Public Sub Sales_entries_file_is_written_for_the_month()
        Mostrador()
        Factura()
        For Each tipo In {mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES, mTiposGeneral.TiposImputacionContableVentasENUM.IVA, mTiposGeneral.TiposImputacionContableVentasENUM.VENTAS}
            ' An account code for each of CLIENTES, IVA and VENTAS, built as "1.1." followed by
            ' the type's number.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_IMPUTACIONES_CONTABLES_VENTAS (REGISTRO_CUIT, TIPO, CODIGO_IMPUTACION) VALUES (@R, " & CInt(tipo) & ", '1.1." & CInt(tipo) & "')")
        Next
        ' A new empty folder for each run, so the file found can only come from this run.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-asientos-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' Mono's folder browser: the path is set on the dialog its tree belongs to, then OK.
        cajero.Acciones("DialogForm") = Sub(f)
                                            ' Finds the tree by its type name and reads its
                                            ' private parentDialog field by reflection to reach
                                            ' the FolderBrowserDialog.
                                            Dim arbol = f.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                                            CType(arbol.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(arbol), FolderBrowserDialog).SelectedPath = carpeta
                                            f.DialogResult = DialogResult.OK
                                        End Sub
        Using f As New GALBERIX.frmListados_contabilidad_archivos_asientos_xml()
            f.Show()
            f.txtPeriodo.Text = Format(Today, "MM/yyyy")
            For Each item As ListViewItem In f.lv.Items
                ' Only the sales-entries item stays checked.
                item.Checked = item.Name = CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)
            Next
            f.ProcesarToolStripButton1.PerformClick()
            ' The file is named VENTAS followed by yyyy-MM and .XML.
            Dim archivo = IO.Path.Combine(carpeta, "VENTAS " & Format(Today, "yyyy-MM") & ".XML")
            ' On failure, shows the forms seen, the messages and the error column of the sales
            ' item.
            Assert.True(IO.File.Exists(archivo), String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)) & " " & f.lv.Items(CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_VENTA)).SubItems(f.lvcError.Index).Text)
            Dim xml = IO.File.ReadAllText(archivo)
            ' These are Factura's total (302.5) and VAT (52.5).
            Assert.Contains("302.5", xml)
            Assert.Contains("52.5", xml)
        End Using
    End Sub

    ''' <summary>Today as T-SQL reads it.</summary>
    Private Shared Function Hoy() As String
        ' Quoted yyyyMMdd, a form T-SQL reads as a date in any session language.
        Return "'" & Format(Today, "yyyyMMdd") & "'"
    End Function
End Class
