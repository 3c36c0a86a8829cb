' Test of a listing run from its screen over the Crystal Reports stand-in: the purchase vouchers listing of
' frmListados_movimientos_tesoreria_vales_compra, on data in the SQL Server stand-in (127.0.0.1:1433), shown in
' frmReportesViewer and exported from there to a PDF file whose text the test reads. Then the purchases-by-item
' drill-down screens, the totals of the sales-by-item drill-down screens and the monthly statistics screens (order,
' business-unit filter, Excel export), on tables of their own in the same database.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Shares the mDB collection with the other test classes, so xUnit runs them one at a time, and
''' this constructor repoints the shared mDB connection settings at its own database.
''' </summary>
<Collection("mDB")>
Public Class ReportsTests

    ''' <summary>
    ''' Names a new database for each test, since xUnit builds a fresh instance per test. The same
    ''' name is reused for the temporary folder and for the PDF and workbook files, so runs do not
    ''' collide.
    ''' </summary>
    Private ReadOnly base As String = "GT_REPO_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' Server and port in the host,port form of a SQL Server data source.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>A company, a customer and three vouchers: two in March 2026 (a voucher and its counter-voucher), one in April.</summary>
    Public Sub New()
        ' The database is created first and mDB is then pointed at it. The connections opened in
        ' this class go through mDB.CADENA_CONEXION_SQLSERVER.
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' Company 1, the REGISTRO_CUIT that every row seeded in this class carries.
        mDB.REGISTRO_CUIT = 1
        mDB.P_NUMERO_LOCAL = 1
        mDB.USUARIO = "PRUEBA"
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Tables and rows go in one transaction that is committed once at the end. If a step
            ' throws, the connection is disposed with the transaction uncommitted and nothing of
            ' it is kept.
            Dim trs As SqlTransaction = cn.BeginTransaction()
            oTABLA_CUITS.CREATE(trs)
            oTABLA_CLIENTES.CREATE(trs)
            oVALES_COMPRA.CREATE(trs)
            oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(trs)
            Using cmd As New SqlCommand("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE) VALUES (1, '20-12345678-6', 'EMPRESA DE PRUEBA SA')", cn, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (1, 15, 'CLIENTE DEL VALE')", cn, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' The register returned for the first voucher is passed into the second as the voucher
            ' it stands against. The other two pass Integer.MinValue in that place.
            Dim vale As Integer = oVALES_COMPRA.INSERT(trs, 15, New Date(2026, 3, 5), "A", 101, 500D, 500D, 0D, "", Integer.MinValue, Integer.MinValue, 1)
            oVALES_COMPRA.INSERT(trs, 15, New Date(2026, 3, 20), "A", 102, 200D, 0D, 0D, "", vale, Integer.MinValue, 1)
            ' Dated 2 April, outside the March range the screen is given, so 103 must be absent.
            oVALES_COMPRA.INSERT(trs, 15, New Date(2026, 4, 2), "A", 103, 999D, 999D, 0D, "", Integer.MinValue, Integer.MinValue, 1)
            trs.Commit()
        End Using
        ' the screen places itself by the local configuration (CONFIGURACION.XML, made from its template)
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), base)
        Directory.CreateDirectory(carpeta)
        ' PATH_ACTUAL is set before Init runs, pointing it at this test's own folder.
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
    End Sub

    Private Shared Function TextoPdf(archivo As String) As String
        ' Joins the words of each page with spaces and joins the pages likewise. The checks on the
        ' PDF therefore look only for runs without spaces, such as ;101;.
        Using doc = UglyToad.PdfPig.PdfDocument.Open(archivo)
            Return String.Join(" ", doc.GetPages().Select(Function(p) String.Join(" ", p.GetWords().Select(Function(w) w.Text))))
        End Using
    End Function

    <Fact>
    Public Sub ListadoValesCompra_DesdeSuPantalla_MuestraSusFilasEnElVisorYLasExporta()
        ' The culture is switched to es-AR for this test and put back in Finally. Under it the
        ' range is typed and shown day first, as in FECHA_DESDE = 01/03/2026.
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
        Dim archivo As String = Path.Combine(Path.GetTempPath(), base & ".pdf")
        Dim visto As String = Nothing
        Try
            ' The screen shows the viewer's default instance modally; when it is up, the user reads it, exports the
            ' report it shows to a PDF file and closes it.
            Dim visor As GALBERIX.frmReportesViewer = Global.GALBERIX.My.MyProject.Forms.frmReportesViewer
            ' The handler is attached before the click, because the viewer is shown modally and
            ' PerformClick returns only after the viewer closes.
            AddHandler visor.Shown,
                Sub()
                    ' The text of the viewer control's first child is what the assertions below
                    ' read as the shown report.
                    visto = visor.crv.Controls(0).Text
                    Dim informe As ReportDocument = DirectCast(visor.crv.ReportSource, ReportDocument)
                    With informe.ExportOptions
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                        .DestinationOptions = New CrystalDecisions.Shared.DiskFileDestinationOptions With {.DiskFileName = archivo}
                    End With
                    informe.Export()
                    ' Close is posted with BeginInvoke, so it runs after the Shown handler has
                    ' returned and then ends the modal loop.
                    visor.BeginInvoke(New Action(AddressOf visor.Close))
                End Sub

            Using pantalla As New GALBERIX.frmListados_movimientos_tesoreria_vales_compra()
                pantalla.Show()
                pantalla.txtFecha_desde.Text = "01/03/2026"
                pantalla.txtFecha_hasta.Text = "31/03/2026"
                pantalla.ImpresoraToolStripButton.PerformClick()
            End Using

            Assert.NotNull(visto)
            Assert.StartsWith("crListados_movimientos_tesoreria_vales_compra", visto)
            Assert.Contains("NOMBRE_EMPRESA = EMPRESA DE PRUEBA SA", visto)
            Assert.Contains("FECHA_DESDE = 01/03/2026", visto)
            ' Two rows: 101 of 5 March and 102 of 20 March fall within 01/03 to 31/03/2026, while
            ' 103 of 2 April does not.
            Assert.Contains("VALES_COMPRA (2 filas)", visto)
            Assert.Contains(";101;", visto)
            Assert.Contains(";102;", visto)
            Assert.DoesNotContain(";103;", visto)
            Assert.Contains("CLIENTE DEL VALE", visto)
            ' the counter-voucher names the voucher it stands against
            Assert.Contains(";A-00000101;", visto)

            ' The PDF was written inside the Shown handler, so it exists by now. Its text must
            ' carry the same company, row count and rows as the viewer showed.
            Dim texto As String = TextoPdf(archivo)
            Assert.Contains("EMPRESA DE PRUEBA SA", texto)
            Assert.Contains("VALES_COMPRA (2 filas)", texto)
            Assert.Contains(";101;", texto)
            Assert.Contains(";102;", texto)
            Assert.DoesNotContain(";103;", texto)
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
            ' Deletes the PDF only when it was written, so a failure before the export leaves
            ' nothing to clean up.
            If File.Exists(archivo) Then File.Delete(archivo)
        End Try
    End Sub

    Private Shared Sub Crear(ParamArray tablas() As Action(Of SqlTransaction))
        ' Runs each table action with the same transaction, in argument order, and commits once. A
        ' failure disposes the connection before Commit, so no table from that call is kept.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            For Each tabla In tablas
                tabla(trs)
            Next
            trs.Commit()
        End Using
    End Sub

    ''' <summary>The checked list of the calling screen: the key in the second column of each item.</summary>
    Friend Shared Function Marcados(ParamArray claves() As String) As ListView
        ' For example, Marcados("2026/03") gives one checked item whose text and second column are
        ' both 2026/03.
        Dim lv As New ListView With {.CheckBoxes = True}
        For Each clave In claves
            Dim item As New ListViewItem(clave)
            item.SubItems.Add(clave)
            item.Checked = True
            lv.Items.Add(item)
        Next
        Return lv
    End Function

    ''' <summary>The column of the rows a grid shows, in the grid's order.</summary>
    Private Shared Function Columna(dg As DataGridView, nombre As String) As String
        ' Reads each row's bound DataRowView, so the grid must be bound through a DataView. An
        ' empty or DBNull cell becomes an empty entry, which is where the trailing ';' in
        ' expectations such as 2;10; comes from.
        Return String.Join(";", dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CType(r.DataBoundItem, DataRowView).Row(nombre).ToString()))
    End Function

    ''' <summary>The documents (NUMERO2) the lowest grid shows, or Nothing when it is empty.</summary>
    Friend Shared Function Comprobantes(dg As DataGridView) As String
        If dg.DataSource Is Nothing Then Return Nothing
        ' Reads the DataTable behind the grid rather than its visible rows, so the cast fails if
        ' the source is of any other type.
        Return String.Join(";", CType(dg.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("NUMERO2").ToString()))
    End Function

    ''' <summary>
    ''' Each screen is handed two checked keys and the query, as its calling screen would hand them.
    ''' </summary>
    <Fact>
    Public Sub Compras_por_item_muestran_los_comprobantes_del_item_del_proveedor_familia_o_mes_elegido()
        ' Purchase lines as the calling screen's query gives them: supplier 1 (family 1, March) bought item A on
        ' documents 11 and 12; supplier 2 (family 2, April) bought item A on document 21 and item B on 22.
        PointOfSaleTests.Ejecutar("CREATE TABLE COMPRAS_POR_ITEM (TIPO_CONCEPTO TINYINT, NUMERO_PROVEEDOR INT, NOMBRE_PROVEEDOR NVARCHAR(50), CODIGO_FAMILIA INT, DESCRIPCION_FAMILIA NVARCHAR(50), CODIGO NVARCHAR(20), DESCRIPCION_ITEM NVARCHAR(50), UNIDAD_MEDIDA_ITEMS NVARCHAR(10), CANTIDAD DECIMAL(18,4), IMPORTE_NETO MONEY, IMPORTE_IVA MONEY, FECHA DATETIME, FECHA_CONTABLE DATETIME, NUMERO1 INT, TIPO_COMPROBANTE SMALLINT, NUMERO2 INT)",
                 "INSERT INTO COMPRAS_POR_ITEM VALUES (1, 1, 'PROVEEDOR UNO', 1, 'YERBAS', 'A', 'ITEM A', 'KG', 1, 100, 21, '20260305', '20260305', 1, 1, 11)",
                 "INSERT INTO COMPRAS_POR_ITEM VALUES (1, 1, 'PROVEEDOR UNO', 1, 'YERBAS', 'A', 'ITEM A', 'KG', 1, 100, 21, '20260306', '20260306', 1, 1, 12)",
                 "INSERT INTO COMPRAS_POR_ITEM VALUES (1, 2, 'PROVEEDOR DOS', 2, 'ENVASES', 'A', 'ITEM A', 'KG', 1, 100, 21, '20260405', '20260405', 1, 1, 21)",
                 "INSERT INTO COMPRAS_POR_ITEM VALUES (1, 2, 'PROVEEDOR DOS', 2, 'ENVASES', 'B', 'ITEM B', 'KG', 1, 100, 21, '20260406', '20260406', 1, 1, 22)")
        ' Every drill-down screen gets the same query over this plain table, through
        ' PARAMETRO_CONSULTA_SQL or PARAMETRO_SQL_SUBCONSULTA as each screen declares.
        Dim consulta As String = "SELECT * FROM COMPRAS_POR_ITEM"
        Dim proveedor As New GALBERIX.frmListados_movimientos_compras_por_item_por_proveedor With {.lv = Marcados("1", "2"), .PARAMETRO_CONSULTA_SQL = consulta}
        Dim familia As New GALBERIX.frmListados_movimientos_compras_por_item_por_familia With {.lv = Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA = consulta}
        Dim mes As New GALBERIX.frmListados_movimientos_compras_por_item_por_mes With {.lv = Marcados("2026/03", "2026/04"), .PARAMETRO_CONSULTA_SQL = consulta}
        ' The screens are typed as Form here, so the grids are found by name with Controls.Find,
        ' which also searches child controls.
        For Each pantalla As Form In {proveedor, familia, mes}
            Using pantalla
                pantalla.Show()
                Dim dg1 = CType(pantalla.Controls.Find("dg1", True)(0), DataGridView)
                Dim dg3 = CType(pantalla.Controls.Find("dg3", True)(0), DataGridView)
                ' the first item of the first row is entered on opening, and its documents show
                Assert.Equal("11;12", Comprobantes(dg3))
                ' entering the second row shows that row's documents of its first item
                dg1.CurrentCell = dg1.Rows(1).Cells(0)
                ' Supplier 2's first item is A, so only document 21 shows, not 22 of item B. The
                ' same holds for family 2 and for 2026/04.
                Assert.Equal("21", Comprobantes(dg3))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Ventas_por_item_suman_en_el_total_la_venta_sin_impuestos()
        ' one sale line of item A (net 100, VAT 21) whose taxes are NULL, in every group of the sales-by-item screens
        PointOfSaleTests.Ejecutar("CREATE TABLE VENTAS_POR_ITEM (NUMERO_CLIENTE INT, NOMBRE NVARCHAR(50), CODIGO_FAMILIA INT, DESCRIPCION_FAMILIA NVARCHAR(50), NUMERO_ESTABLECIMIENTO INT, DESCRIPCION_ESTABLECIMIENTO NVARCHAR(50), " &
                 "NUMERO_ALMACEN INT, DESCRIPCION_ALMACEN NVARCHAR(50), NUMERO_UNIDAD_NEGOCIO INT, DESCRIPCION_UNIDAD_NEGOCIO NVARCHAR(50), OBSERVACIONES_PUNTO_VENTA NVARCHAR(50), TIPO_COMPROBANTE SMALLINT, DESCRIPCION_CORTA_TIPO_COMPROBANTE NVARCHAR(10), " &
                 "TIPO_PORCENTAJE_IVA INT, DESCRIPCION_TIPO_PORCENTAJE_IVA NVARCHAR(20), CODIGO NVARCHAR(20), DESCRIPCION_ITEM_VENTA NVARCHAR(50), UNIDAD_MEDIDA_ITEMS NVARCHAR(10), CANTIDAD DECIMAL(18,4), IMPORTE_NETO MONEY, IMPORTE_IVA MONEY, IMPORTE_IMPUESTOS MONEY, FECHA DATETIME, NUMERO1 INT, NUMERO2 INT)",
                 "INSERT INTO VENTAS_POR_ITEM VALUES (1, 'UNO', 1, 'UNO', 1, 'UNO', 1, 'UNO', 1, 'UNO', 'UNO', 1, 'UNO', 1, 'UNO', 'A', 'ITEM A', 'UN', 1, 100, 21, NULL, '20260305', 1, 11)")
        Dim consulta As String = "SELECT * FROM VENTAS_POR_ITEM"
        ' Each SUM_IMPORTE_TOTAL is parsed with CDec and reprinted with no decimals, both in the
        ' current culture, so 121.0000 in the grid compares as 121.
        Dim totales = Function(dg As DataGridView) String.Join(";", Columna(dg, "SUM_IMPORTE_TOTAL").Split(";"c).Select(Function(v) CDec(v).ToString("0")))
        ' Each screen gets one checked key that matches the single row: 1 for the numeric groups
        ' and 2026/03 for the month.
        Dim pantallas As Form() = {
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_familia With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_tipo_comprobante With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_cliente With {.lv = Marcados("1"), .PARAMETRO_CONSULTA_SQL = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_establecimiento With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_mes With {.lv = Marcados("2026/03"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_numero_almacen With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_punto_venta With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_item_por_unidad_negocio With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta},
            New GALBERIX.frmListados_movimientos_ventas_por_porcentaje_iva With {.lv = Marcados("1"), .PARAMETRO_SQL_SUBCONSULTA = consulta}}
        For Each pantalla In pantallas
            Using pantalla
                pantalla.Show()
                Dim dg1 = CType(pantalla.Controls.Find("dg1", True)(0), DataGridView)
                Dim dg2 = CType(pantalla.Controls.Find("dg2", True)(0), DataGridView)
                ' the group and the TOTAL row (dg1), and the item (dg2), each total net plus VAT: 121
                Assert.True("121;121" = totales(dg1), pantalla.Name & ": " & totales(dg1))
                ' The expected 121 is net 100 plus VAT 21. The NULL IMPORTE_IMPUESTOS must neither
                ' turn the total NULL nor add to it.
                Assert.True("121" = totales(dg2), pantalla.Name & ": " & totales(dg2))
            End Using
        Next
    End Sub

    ''' <summary>Purchase invoices of March and April 2026: items of families 10 and 2, and an expense each month.</summary>
    Private Shared Sub ComprasDeMarzoYAbril()
        ' The March invoice's 350 is item A at 100, item B at 200 and freight at 50, and April's
        ' 80 is freight alone. Item A belongs to family 10 and item B to family 2.
        Crear(AddressOf oCOMPRAS_FACTURAS.CREATE, AddressOf oCOMPRAS_FACTURAS_ITEMS.CREATE, AddressOf oTABLA_ITEMS_VENTA.CREATE, AddressOf oTABLA_PROVEEDORES.CREATE,
              AddressOf oTABLA_FAMILIAS_ITEMS.CREATE, AddressOf oTABLA_CONCEPTOS_GASTOS.CREATE, AddressOf oTIPOS_PROVINCIA.CREATE)
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 2, 'YERBAS'), (1, 10, 'ENVASES')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, CODIGO_FAMILIA) VALUES (1, 'A', 'BOLSA', 10), (1, 'B', 'YERBA', 2)",
                 "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 'FLETE', 'FLETES')",
                 "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, IMPORTE_GRAVADO, IMPORTE_TOTAL, ANULADO) VALUES (1, 1, '20260310', '20260310', 1, 'A', 1, 77, 1, 3, 350, 350, 0)",
                 "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, IMPORTE_GRAVADO, IMPORTE_TOTAL, ANULADO) VALUES (1, 2, '20260410', '20260410', 1, 'A', 1, 78, 1, 3, 80, 80, 0)",
                 "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_GRAVADO) VALUES (1, 1, 1, 1, 'A', 'BOLSA', 1, 100, 100), (1, 1, 2, 1, 'B', 'YERBA', 1, 200, 200)",
                 "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_GRAVADO) VALUES (1, 1, 3, 2, 'FLETE', 'FLETES', 1, 50, 50), (1, 2, 1, 2, 'FLETE', 'FLETES', 1, 80, 80)")
    End Sub

    <Fact>
    Public Sub Estadisticas_ordenan_los_codigos_numericos_por_su_valor()
        ComprasDeMarzoYAbril()
        Using f As New GALBERIX.frmListados_movimientos_estadisticas_facturas_compras()
            f.Show()
            f.txtPeriodo_desde.Text = "03/2026"
            f.txtPeriodo_hasta.Text = "03/2026"
            f.tb.SelectedTab = f.TabPageFamilia
            f.EjecutarToolStripButton1.PerformClick()
            ' Sorted as text, 10 would come before 2, so the expected 2;10; is numeric order. The
            ' trailing ';' is a last row with an empty CODIGO.
            Assert.Equal("2;10;", Columna(f.dgFamilia, "CODIGO"))
        End Using

        ' treasury accounts 2 and 10 moved in March 2026
        Crear(AddressOf oTABLA_CUENTAS_TESORERIA.CREATE, AddressOf oASIENTOS_TESORERIA.CREATE, AddressOf oASIENTOS_TESORERIA_IMPUTACIONES.CREATE)
        ' These tables are added to the same database after the first check. The entry debits 100
        ' to account 2 and credits 100 to account 10.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 2, 'BANCO'), (1, 10, 'CAJA')",
                 "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA) VALUES (1, 1, 1, '20260310')",
                 "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO_CUENTA, IMPORTE_DEBE, IMPORTE_HABER) VALUES (1, 1, 1, 1, 2, 100, 0), (1, 1, 1, 2, 10, 0, 100)")
        Using f As New GALBERIX.frmListados_movimientos_estadisticas_tesoreria_flujo_fondos()
            f.Show()
            f.txtPeriodo_desde.Text = "03/2026"
            f.txtPeriodo_hasta.Text = "03/2026"
            f.tb.SelectedTab = f.TabPageCodigoCuentaTesoreria
            f.EjecutarToolStripButton1.PerformClick()
            ' The same numeric order is required for the treasury account codes.
            Assert.Equal("2;10;", Columna(f.dgCodigoCuentaTesoreria, "CODIGO"))
        End Using
    End Sub

    <Fact>
    Public Sub Gastos_exportados_dos_veces_conservan_todos_los_meses()
        ComprasDeMarzoYAbril()
        ' The workbook path is typed into txtTitulo below, and the file is read back from that
        ' path after each export.
        Dim archivo As String = Path.Combine(Path.GetTempPath(), base & ".xlsx")
        Try
            Using f As New GALBERIX.frmListados_movimientos_estadisticas_compras_gastos()
                f.Show()
                f.txtPeriodo_desde.Text = "03/2026"
                f.txtPeriodo_hasta.Text = "04/2026"
                f.tb.SelectedTab = f.TabPageCodigo
                f.EjecutarToolStripButton1.PerformClick()
                f.txtTitulo.Text = archivo
                ' Exported twice from the same screen; the second export must still hold both
                ' month columns.
                For vez As Integer = 1 To 2
                    ' Removed before each export so the workbook read below is the one just
                    ' written. File.Delete does nothing when the file is absent.
                    File.Delete(archivo)
                    Try
                        f.ExcelToolStripButton.PerformClick()
                    Catch ex As ComponentModel.Win32Exception
                        ' the workbook written is then opened with the desktop's program for it, which this station lacks
                    End Try
                    Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
                        Dim hoja = libro.Worksheet(1)
                        ' Row 9 is the header: code, description and total, then one column for
                        ' each month of the range, 2026/03 and 2026/04, and nothing after them.
                        Assert.Equal({"CODIGO", "DESCRIPCION", "TOTAL", "2026/03", "2026/04", ""}, Enumerable.Range(1, 6).Select(Function(c) hoja.Cell(9, c).GetString()).ToArray())
                        ' April's 80 of freight, in the first data row under 2026/04.
                        Assert.Equal(80.0, hoja.Cell(10, 5).GetDouble())
                    End Using
                Next
            End Using
        Finally
            ' Removed even when an assertion failed.
            File.Delete(archivo)
        End Try
    End Sub

    <Fact>
    Public Sub Estadisticas_de_ventas_filtran_por_unidad_de_negocio()
        Crear(AddressOf oVENTAS_FACTURAS.CREATE, AddressOf oVENTAS_FACTURAS_ITEMS.CREATE, AddressOf oTABLA_ITEMS_VENTA.CREATE, AddressOf oTABLA_PUNTOS_VENTA.CREATE,
              AddressOf oTABLA_ESTABLECIMIENTOS.CREATE, AddressOf oTABLA_UNIDADES_NEGOCIO.CREATE)
        ' two invoices of March 2026 of the same item, one of each business unit
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_UNIDADES_NEGOCIO (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (1, 1, 'MAYORISTA'), (1, 2, 'MINORISTA')",
                 "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO) VALUES (1, 3)",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 'A', 'YERBA')",
                 "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_INTERNO, NUMERO1, NUMERO2, ANULADO, NUMERO_UNIDAD_NEGOCIO) VALUES (1, 1, 1, '20260305', 1, 3, 1, 0, 1), (1, 1, 2, '20260306', 1, 3, 2, 0, 2)",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CANTIDAD, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO) VALUES (1, 1, 1, 1, 'A', 1, 100, 0, 0), (1, 1, 2, 1, 'A', 1, 40, 0, 0)")
        Using f As New GALBERIX.frmListados_movimientos_estadisticas_ventas()
            f.Show()
            f.txtPeriodo_desde.Text = "03/2026"
            f.txtPeriodo_hasta.Text = "03/2026"
            ' Unit 2 only: of the invoices of 100 (unit 1) and 40 (unit 2), only 40 may count.
            ' Without the filter the figure would be 140.
            f.txtNumero_unidad_negocio.Text = "2"
            f.tb.SelectedTab = f.TabPageCodigo
            f.EjecutarToolStripButton1.PerformClick()
            ' One code, A, plus the trailing empty entry of a row that has no CODIGO.
            Assert.Equal("A;", Columna(f.dgCodigo, "CODIGO"))
            ' Both rows carry 40: the item's row and the row with no code.
            Assert.Equal({40D, 40D}, f.dgCodigo.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDec(CType(r.DataBoundItem, DataRowView).Row("TOTAL"))).ToArray())
        End Using
    End Sub

End Class
