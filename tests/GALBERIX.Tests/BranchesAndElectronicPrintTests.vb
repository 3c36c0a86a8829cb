' Each test builds its data with shared helpers and then drives a GALBERIX screen. Central creates
' and opens a central database with one company. ItemYCliente, Encolar, CompraDeHojaVerde, Caja,
' Efectivo and OrdenDePago then write rows as the program's own screens would. The Cajero answers
' modal screens by form name through actions registered before the click that opens them, and
' keeps the names it saw (Vistos) and the messages shown (Mensajes) for the assertions. Thread
' culture, mDB's connection and local number, and the licence due date are process-wide. The
' constructor and Dispose set and restore them around each test. Caja comes before OrdenDePago,
' whose order pays purchase register 1 from CompraDeHojaVerde.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' Jobs that join a central database and its branches, print an electronic invoice and read codes
' back, through the program's screens on databases created by frmBase_datos_crear on the SQL Server
' stand-in: the central tables sent to a branch from each side's menu, an electronic invoice B
' printed in the A4 and roll formats, a branch's queued voucher in the recovery screens, the
' statistics of expenses and sales receipts, the SF160 purchases and payments, the cash closing's
' summary by origin and the IVA book mailed to the accountant. The screens are driven by
' PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class BranchesAndElectronicPrintTests
    Implements IDisposable

    ''' <summary>
    ''' Point of sale of every electronic invoice B the tests queue or store.
    ''' </summary>
    Private Const PUNTO_VENTA As Integer = 31

    ' The periods the screens take (MM/yyyy) are read as the user's Argentine culture reads them.
    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' Periods such as "03/2026" and the amounts the screens format are read in es-AR for the
        ' whole test. Dispose puts the saved culture back.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-AR")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
        ' Central sets local number 0 and the branch test sets 1; both are reset here so the next
        ' test starts from 0.
        mDB.P_NUMERO_LOCAL = 0
    End Sub

    ''' <summary>A central database (local number 0) made by the program's form, brought up to date, SUPERVISOR logged in and one company; returns its name.</summary>
    Private Shared Function Central(cajero As PointOfSaleTests.Cajero) As String
        ' A unique temporary folder and a unique database name let tests run repeatedly without
        ' colliding, e.g. "GTCEN" plus the first 8 hex digits of a GUID in upper case.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-central-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' The path settings are initialised before PATH_ACTUAL is set, and the local settings
        ' before NOVEDADES_VERSION is set.
        oConfiguracionPATHs.Init()
        oConfiguracionPATHs.PATH_ACTUAL = carpeta
        oConfiguracionLocal.Init()
        oConfiguracionLocal.NOVEDADES_VERSION = "0099"
        Dim nombre = "GTCEN" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Using crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            ' Local number 0 marks the new database as the central one.
            crear.txtNumero_local.Value = 0
            crear.cmdIniciar.PerformClick()
            ' cancelado stays False only when the form carried the creation through.
            Assert.False(crear.cancelado)
        End Using
        ' mDB is pointed at the new database before its schema is updated and before any later
        ' query.
        mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "gt", nombre)
        mDB.P_NUMERO_LOCAL = 0
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        ' oSeguridad.Login shows frmLogin; this action accepts it as shown, so the login returns
        ' True.
        cajero.Acciones("frmLogin") = Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        ' The licence is kept valid for a year, so screens that check it do not refuse. Dispose
        ' clears the date again.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddYears(1)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' The company's register becomes mDB.REGISTRO_CUIT. The local settings and company
                ' settings are then loaded for it.
                mDB.REGISTRO_CUIT = oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA SA", TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, "30712345671", "", "", Today, "", "", "", "CALLE", "1", "", "", "", "", "", "POSADAS", "3300", 14, TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                trs.Commit()
            End Using
        End Using
        oConfiguracionLocal.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        oConfiguracionLocalEmpresa.Init(mDB.REGISTRO_CUIT)
        Return nombre
    End Function

    ''' <summary>An item with its price of list 1 and a customer, as the master-file screens leave them.</summary>
    Private Shared Sub ItemYCliente(codigo As String, cliente As Integer)
        ' The code is spliced into the SQL text: ItemYCliente("YER", 10) writes item YER named
        ' "ITEM YER" at 100 in list 1, and customer 10 "CLIENTE 10" with CONDICION_IVA 5.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO, F_ALTA, F_MODI) VALUES (@R, '" & codigo & "', 'ITEM " & codigo & "', 'UN', 2, 0, 0, 0, 0, 0, GETDATE(), GETDATE())")
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, '" & codigo & "', 1, 100)")
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, F_ALTA, F_MODI) VALUES (@R, " & cliente & ", 'CLIENTE " & cliente & "', 5, GETDATE(), GETDATE())")
    End Sub

    ''' <summary>Checks in the table menu the tables named and accepts it.</summary>
    Private Shared Sub ElegirTablas(f As Form, ParamArray tablas() As String)
        ' Rows are matched on the table name in their second column. Every row not named is
        ' unchecked, so only the named tables are transmitted.
        Dim menu = CType(f, GALBERIX.frmArchivos_descargas_tablas_menu_apareo)
        For Each li As ListViewItem In menu.lv.Items
            li.Checked = tablas.Contains(li.SubItems(1).Text)
        Next
        menu.cmdAceptar.PerformClick()
    End Sub

    <Fact>
    Public Sub Items_y_clientes_del_central_llegan_a_la_sucursal_por_los_dos_menus()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTSUC", cajero)
            ' The branch database's name is taken before Central replaces the station's settings
            ' with the central ones.
            Dim sucursal = oConfiguracionLocal.NOMBRE_BASE_DATOS
            Dim central = BranchesAndElectronicPrintTests.Central(cajero)
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA GENERAL')")
            ItemYCliente("YER", 10)
            ' The central's table of branches: branch 1 and where its database is (password "gt", encrypted).
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    ' Branch 1 is only inserted when missing. Its SQL Server location is always
                    ' rewritten with the branch database and the encrypted password.
                    If Not oTABLA_LOCALES.EXISTE(1) Then oTABLA_LOCALES.INSERT(trs, 1, "SUCURSAL 1")
                    oTABLA_LOCALES.UPDATE_DATOS_SQLSERVER(trs, 1, "127.0.0.1", "", sucursal, "sa", Fenix_Encripta_Lib.Module1.EncriptaDES("gt", Fenix_Encripta_Lib.Module1.KeyDES, Fenix_Encripta_Lib.Module1.KeyDES))
                    trs.Commit()
                End Using
            End Using

            ' Central: Herramientas > Actualizar bases de datos locales, items and customers, Transmitir.
            cajero.Acciones("frmArchivos_subir_tablas_por_apareo") =
                Sub(f)
                    Dim subir = CType(f, GALBERIX.frmArchivos_subir_tablas_por_apareo)
                    ' Transmitir sends the checked tables. The dialog result is set after it so
                    ' that ShowDialog returns.
                    subir.TransmitirToolStripButton2.PerformClick()
                    ' Mono keeps this modal screen open on Close; the dialog result ends it.
                    subir.DialogResult = DialogResult.Cancel
                End Sub
            cajero.Acciones("frmArchivos_descargas_tablas_menu_apareo") = Sub(f) ElegirTablas(f, "TABLA_ITEMS_VENTA", "TABLA_CLIENTES")
            ' Only messages from the menu's run are kept for the assertion below.
            cajero.Mensajes.Clear()
            Using menu As New GALBERIX.frmMenu()
                menu.Show()
                menu.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8.PerformClick()
                menu.Close()
            End Using
            Assert.Contains("frmArchivos_descargas_tablas_menu_apareo", cajero.Vistos)
            ' Only "Proceso concluído"; a failure shows its message under ATENCION.
            Assert.Equal({"OKARCHIVOS > DESCARGAR TABLAS POR APAREO"}, cajero.Mensajes.ToArray())

            ' Another item and customer on the central, then the branch: Archivos > Descargar tablas actualizadas.
            ItemYCliente("MAT", 11)
            ' From here mDB works on the branch with local number 1, and oDBCentral points at the
            ' central the download reads from.
            mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "gt", sucursal)
            mDB.P_NUMERO_LOCAL = 1
            oDBCentral.ParametrosConexionBaseDatosCentral("127.0.0.1", "", "sa", "gt", central)
            cajero.Acciones("frmArchivos_descargar_tablas_por_apareo") =
                Sub(f)
                    Dim descargar = CType(f, GALBERIX.frmArchivos_descargar_tablas_por_apareo)
                    descargar.DescargarToolStripButton2.PerformClick()
                    descargar.DialogResult = DialogResult.Cancel
                End Sub
            cajero.Mensajes.Clear()
            Using pv As New GALBERIX.frmPV_Menu()
                pv.Show()
                pv.DescargarTablasActualizadasToolStripMenuItem.PerformClick()
                pv.Close()
            End Using
            ' The tables menu was opened twice in all: once from the central's menu and once from
            ' the branch's.
            Assert.Equal(2, cajero.Vistos.Where(Function(v) v = "frmArchivos_descargas_tablas_menu_apareo").Count())
            Assert.Equal({"OKARCHIVOS > DESCARGAR TABLAS POR APAREO"}, cajero.Mensajes.ToArray())

            Dim items = PointOfSaleTests.Leer("SELECT I.CODIGO, P.PRECIO FROM TABLA_ITEMS_VENTA I INNER JOIN TABLA_ITEMS_VENTA_PRECIOS P ON P.REGISTRO_CUIT = I.REGISTRO_CUIT AND P.CODIGO = I.CODIGO WHERE I.REGISTRO_CUIT = @R AND I.CODIGO IN ('YER', 'MAT') ORDER BY I.CODIGO")
            ' Both items are on the branch. Ordered by code, row 0 is MAT, whose list price must
            ' be the 100 written by ItemYCliente.
            Assert.Equal({"MAT", "YER"}, items.Rows.Cast(Of DataRow)().Select(Function(r) r("CODIGO").ToString()).ToArray())
            Assert.Equal(100D, CDec(items.Rows(0)("PRECIO")))
            Dim clientes = PointOfSaleTests.Leer("SELECT NOMBRE FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @R AND NUMERO IN (10, 11) ORDER BY NUMERO")
            Assert.Equal({"CLIENTE 10", "CLIENTE 11"}, clientes.Rows.Cast(Of DataRow)().Select(Function(r) r("NOMBRE").ToString()).ToArray())
        End Using
    End Sub

    ''' <summary>An electronic voucher queued as oMovimientos_ventas_fe queues it before asking for its CAE.</summary>
    Private Shared Function Encolar(forma_emision As TiposFormaEmisionFacturaENUM, Optional ds As DataSetVENTAS_FACTURAS = Nothing) As Integer
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' Queues an invoice B at point of sale 31, number 8, for a final consumer, 100 +
                ' 21 = 121 in cash. The optional data set carries its lines. The queue's register
                ' is returned.
                Dim registro = oCOLA_VENTAS_FACTURAS.INSERT(trs, TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA, forma_emision, Today, CShort(TiposComprobanteENUM.Factura_electronica_B), "B", PUNTO_VENTA, 8, 8,
                                                            10, CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL), CInt(TiposDocumentoENUM.DNI), "28111222", "JUAN PEREZ", "BELGRANO", "55", "", "", "POSADAS", "3300", 14, "",
                                                            CInt(TiposCondicionVentaENUM.CONTADO), 1, importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, dataset_factura:=ds, version:="test")
                trs.Commit()
                Return registro
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Un_comprobante_de_sucursal_no_transmitido_se_ve_en_las_pantallas_de_recuperacion()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTREC", cajero)
            ' An electronic invoice whose CAE never came, and one for the fiscal printer still queued.
            Encolar(TiposFormaEmisionFacturaENUM.PUNTO_DE_VENTA)
            ' One voucher is queued for each emission form, so each recovery screen must list
            ' exactly one of them.
            Encolar(TiposFormaEmisionFacturaENUM.Factura_impresa_RG_1415)
            Using pv As New GALBERIX.frmPV_Menu()
                pv.Show()
                pv.HerramientasRecuperarCAEToolStripMenuItem.PerformClick()
                pv.HerramientasRecuperaTiqueFiscalToolStripMenuItem4.PerformClick()
                ' The menu opens the recovery screens as My.Forms default instances, so they are
                ' read and closed there.
                Assert.Equal(1, Global.GALBERIX.My.MyProject.Forms.frmHerramientas_recuperar_fe.dg.Rows.Count)
                Assert.Equal(1, Global.GALBERIX.My.MyProject.Forms.frmHerramientas_recuperar_tique_fiscal.dg.Rows.Count)
                Global.GALBERIX.My.MyProject.Forms.frmHerramientas_recuperar_fe.Close()
                Global.GALBERIX.My.MyProject.Forms.frmHerramientas_recuperar_tique_fiscal.Close()
                pv.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub En_la_central_recuperar_tique_fiscal_lista_los_de_dos_sucursales_con_el_mismo_registro()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            ' Each branch numbers its own queue, so both send their first ticket as REGISTRO 1.
            For Each local In {1, 2}
                ' Both rows share REGISTRO 1 and differ only in NUMERO_LOCAL, NUMERO1 and the name
                ' (ANA or LUIS).
                PointOfSaleTests.Ejecutar("INSERT INTO COLA_VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_FORMA_EMISION, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NOMBRE, IMPORTE_TOTAL, BORRADO, FLAG_ARCHIVAR) " &
                                          "VALUES (@R, " & local & ", 1, " & CInt(TiposFormaEmisionFacturaENUM.Factura_impresa_RG_1415) & ", GETDATE(), 1, 'A', " & local & ", 11, '" & If(local = 1, "ANA", "LUIS") & "', 121, 0, 0)")
            Next
            Using frm As New GALBERIX.frmHerramientas_recuperar_tique_fiscal()
                frm.Show()
                Assert.Equal(2, frm.dg.Rows.Count)
                frm.txtBuscar.Text = "LUIS"
                ' Searching "LUIS" leaves only branch 2's ticket.
                Assert.Equal(1, frm.dg.Rows.Count)
            End Using
        End Using
    End Sub

    ''' <summary>The text of a PostScript file, as ghostscript reads it back.</summary>
    Private Shared Function TextoPostScript(archivo As String) As String
        ' ghostscript's txtwrite device prints the page text to standard output. The output is
        ' read to the end before WaitForExit, so a full pipe cannot block the process. gs must be
        ' on the PATH.
        Dim inicio As New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -dSAFER -sDEVICE=txtwrite -sOutputFile=- """ & archivo & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using gs As Process = Process.Start(inicio)
            Dim texto As String = gs.StandardOutput.ReadToEnd()
            gs.WaitForExit()
            Return texto
        End Using
    End Function

    <Fact>
    Public Sub Una_factura_electronica_B_con_su_CAE_se_imprime_en_A4_y_en_rollo()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            ' The invoice as oMovimientos_ventas_fe leaves it once the service gave its CAE: queued with its line, then copied to the sales.
            Dim ds As New DataSetVENTAS_FACTURAS
            Dim linea = ds.VENTAS_FACTURAS_ITEMS.NewVENTAS_FACTURAS_ITEMSRow
            ' Every decimal and double column of the line starts at 0, so no numeric field the
            ' print reads is left null. The fields set below then overwrite their own.
            For Each c As DataColumn In ds.VENTAS_FACTURAS_ITEMS.Columns
                If c.DataType Is GetType(Decimal) OrElse c.DataType Is GetType(Double) Then linea(c) = 0
            Next
            linea.RENGLON = 1
            linea.CODIGO = "YER"
            linea.DESCRIPCION = "YERBA MATE"
            linea.CANTIDAD = 1
            linea.PRECIO = 121
            linea.PORCENTAJE_IVA = 21
            linea.IMPORTE_GRAVADO = 100
            linea.IMPORTE_IVA = 21
            linea.IMPORTE_TOTAL = 121
            ds.VENTAS_FACTURAS_ITEMS.AddVENTAS_FACTURAS_ITEMSRow(linea)
            Dim cola = Encolar(TiposFormaEmisionFacturaENUM.PUNTO_DE_VENTA, ds)
            Dim registro As Integer
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    ' The queued voucher is copied to VENTAS_FACTURAS with its CAE and a due date
                    ' ten days ahead. The queue row is then marked deleted as IMPACTADO, in the
                    ' same transaction.
                    registro = oVENTAS_FACTURAS.INSERT_FROM_COLA_VENTAS_FACTURAS(trs, mDB.P_NUMERO_LOCAL, cola, "71234567890123", Today.AddDays(10), "test")
                    oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(trs, mDB.P_NUMERO_LOCAL, cola, TiposEstadoColaENUM.IMPACTADO)
                    trs.Commit()
                End Using
            End Using

            ' A4: Imprimir on the generated-voucher dialog shows the report with the CAE; its QR image reads the CAE back.
            oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_ELECTRONICA = 1
            Dim visto As String = Nothing
            ' The viewer is the My.Forms default instance. On Shown its report text is kept, and
            ' Close is posted through BeginInvoke, so it runs after the Shown handler returns.
            Dim visor As GALBERIX.frmReportesViewer = Global.GALBERIX.My.MyProject.Forms.frmReportesViewer
            AddHandler visor.Shown,
                Sub()
                    visto = visor.crv.Controls(0).Text
                    visor.BeginInvoke(New Action(AddressOf visor.Close))
                End Sub
            ' The roll: the same button prints on the station's default printer, the file printer GT_ARCHIVO.
            Dim archivo = IO.Path.Combine(IO.Path.GetDirectoryName(Environment.GetEnvironmentVariable("CUPS_SERVER")), "out", "GT_ARCHIVO.ps")
            IO.File.Delete(archivo)
            Using generado As New GALBERIX.frmMovimientos_ventas_facturas_mostrar_fe_generado With {.PARAMETRO_NUMERO_LOCAL = CByte(mDB.P_NUMERO_LOCAL), .PARAMETRO_REGISTRO = registro}
                generado.Show()
                generado.cmdImprimir.PerformClick()
                Assert.NotNull(visto)
                Assert.Contains("71234567890123", visto)
                ' The first run of non-space characters ending in ".jpeg" in the report text is
                ' taken as the QR image's path.
                Dim qr = System.Text.RegularExpressions.Regex.Match(visto, "\S+\.jpeg").Value
                Using imagen As New Drawing.Bitmap(qr)
                    Dim lector As New ZXing.BarcodeReader
                    ' The QR's text is base64; decoded as UTF-8 it must contain the CAE as codAut.
                    Dim leido = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(lector.Decode(imagen).Text))
                    Assert.Contains("""codAut"":71234567890123", leido)
                End Using

                oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_ELECTRONICA = 2
                ' The form is enabled again before the second PerformClick, so the roll print goes
                ' through the same button.
                generado.Enabled = True
                generado.cmdImprimir.PerformClick()
            End Using
            Dim texto As String = ""
            ' Polls for at most 50 × 200 ms = 10 s. It reads the spooled file only once it is not
            ' empty, and stops as soon as its text holds "CAE".
            For intento As Integer = 1 To 50
                If IO.File.Exists(archivo) AndAlso New IO.FileInfo(archivo).Length > 0 Then
                    texto = TextoPostScript(archivo)
                    If texto.Contains("CAE") Then Exit For
                End If
                Threading.Thread.Sleep(200)
            Next
            Assert.Contains("71234567890123", texto)
            Assert.Contains("YERBA MATE", texto)
        End Using
    End Sub

    <Fact>
    Public Sub Gastos_comparativo_mensual_muestra_los_conceptos_de_gasto_de_las_facturas_de_compra()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            ' A purchase invoice of March 2026 with an expense line (TIPO_CONCEPTO 2, as the purchase screen stores it) and an item line.
            For Each orden In {
                "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 'FLETE', 'FLETES')",
                "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, IMPORTE_GRAVADO, IMPORTE_TOTAL, ANULADO) VALUES (@R, 1, '20260310', '20260310', 5, 'A', 1, 77, 1, 3, 800, 968, 0)",
                "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_GRAVADO) VALUES (@R, 1, 1, 2, 'FLETE', 'FLETES', 1, 500, 500)",
                "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_GRAVADO) VALUES (@R, 1, 2, 1, 'YER', 'YERBA', 1, 300, 300)"}
                ' The invoice totals 800 gravado: 500 on the FLETE expense line and 300 on the YER
                ' item line.
                PointOfSaleTests.Ejecutar(orden)
            Next
            Using f As New GALBERIX.frmListados_movimientos_estadisticas_compras_gastos()
                f.Show()
                f.txtPeriodo_desde.Text = "03/2026"
                f.txtPeriodo_hasta.Text = "03/2026"
                f.tb.SelectedTab = f.TabPageCodigo
                f.EjecutarToolStripButton1.PerformClick()
                Dim filas = f.dgCodigo.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CType(r.DataBoundItem, DataRowView).Row).ToList()
                ' The failure message lists the screens and messages the Cajero saw, to show why
                ' the grid did not fill.
                Assert.True(filas.Count = 2, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
                Assert.Equal("FLETE", filas(0)("CODIGO").ToString())
                ' The first row is the FLETE concept with 500, its expense line alone.
                Assert.Equal(500D, CDec(filas(0)("TOTAL")))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Ingresos_por_ventas_muestra_los_cobros_de_las_facturas()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)")
            ' A cash invoice of March 2026 paid 121 in cash: its treasury entry, as the invoice screens record it.
            Dim ds As New DataSetASIENTOS_TESORERIA
            Dim cobro = ds.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
            cobro.RENGLON = 1
            cobro.CODIGO_MEDIO_PAGO = 1
            cobro.TIPO_MEDIO_PAGO = 1
            cobro.CODIGO_CUENTA = 1
            cobro.IMPORTE_DEBE = 121D
            cobro.IMPORTE_HABER = 0D
            cobro.TIPO_MONEDA = 1
            cobro.TIPO_CAMBIO = 1
            ds.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(cobro)
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    ' A cash invoice B of 2026-03-12 for 121. Its treasury entry debits cash
                    ' (payment method 1) with 121, which the statistics group by payment method.
                    oVENTAS_FACTURAS.INSERT(trs, TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA, TiposFormaEmisionFacturaENUM.PUNTO_DE_VENTA, New Date(2026, 3, 12), CShort(TiposComprobanteENUM.Factura_electronica_B), "B", PUNTO_VENTA, 5, 5,
                                            Integer.MinValue, CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL), CInt(TiposDocumentoENUM.DNI), "28111222", "JUAN PEREZ", "", "", "", "", "POSADAS", "3300", 14, "",
                                            CInt(TiposCondicionVentaENUM.CONTADO), 1, importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, importe_contado:=121D, importe_pagado:=121D, dataset_tesoreria:=ds, version:="test")
                    trs.Commit()
                End Using
            End Using
            Using f As New GALBERIX.frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas()
                f.Show()
                f.txtPeriodo_desde.Text = "03/2026"
                f.txtPeriodo_hasta.Text = "03/2026"
                f.tb.SelectedTab = f.TabPageCodigoMedioPago
                f.EjecutarToolStripButton1.PerformClick()
                Dim filas = f.dgCodigoMedioPago.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CType(r.DataBoundItem, DataRowView).Row).ToList()
                Assert.True(filas.Count = 2, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
                Assert.Equal("EFECTIVO", filas(0)("DESCRIPCION").ToString())
                ' The first row is EFECTIVO with the 121 collected.
                Assert.Equal(121D, CDec(filas(0)("TOTAL")))
            End Using
        End Using
    End Sub

    ''' <summary>The company's green-leaf item and a purchase invoice A of March 2026 (register 1) of 1000 kg of it, to be declared in the SF160.</summary>
    Private Shared Sub CompraDeHojaVerde()
        ' The company names HV as its green-leaf item. Invoice A 0002-00000015 buys 1000 kg at 10:
        ' 10000 gravado, 10.5% VAT 1050, total 11050, flagged for the SF160.
        For Each orden In {
            "UPDATE TABLA_CUITS SET CODIGO_ITEM_HOJA_VERDE = 'HV' WHERE REGISTRO = @R",
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (@R, 'HV', 'HOJA VERDE', 'KG')",
            "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, NUMERO_DOCUMENTO, NOMBRE, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, INCLUIR_SF160, ANULADO) VALUES (@R, 1, '20260310', '20260310', 5, 'A', 2, 15, 1, 3, '20123456786', 'PRODUCTOR', 10000, 1050, 11050, 1, 0)",
            "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, PORCENTAJE_IVA, IMPORTE_GRAVADO) VALUES (@R, 1, 1, 1, 'HV', 'HOJA VERDE', 1000, 10, 10.5, 10000)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
    End Sub

    ''' <summary>Cash (code 1, account 1) for collections and payments, and till 1 of this database at its closing 1.</summary>
    Private Shared Sub Caja()
        ' Till 1 belongs to local 0 and sits at closing 1. Payment method 1 (cash) posts to
        ' treasury account 1 and is enabled for till 1.
        For Each orden In {
            "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 0)",
            "INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
            "INSERT INTO TABLA_MEDIOS_PAGO (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_MEDIO_PAGO, COBROS, PAGOS, CODIGO_CUENTA_TESORERIA, TIPO_MONEDA, NOMBRE, ADMITE_VUELTO) VALUES (@R, 1, 'EFECTIVO', 1, 1, 1, 1, 1, 'EFECTIVO', 1)",
            "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO (REGISTRO_CUIT, NUMERO, CODIGO) VALUES (@R, 1, 1)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
    End Sub

    ''' <summary>A payment's or a collection's cash line, as the payment screens leave it in the entry's data set.</summary>
    Private Shared Function Efectivo(debe As Decimal, haber As Decimal) As DataSetASIENTOS_TESORERIA
        ' Debe is used for a collection (Efectivo(121, 0) on the invoice) and haber for a payment
        ' (Efectivo(0, importe) on an order).
        Dim ds As New DataSetASIENTOS_TESORERIA
        Dim linea = ds.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
        linea.RENGLON = 1
        linea.CODIGO_MEDIO_PAGO = 1
        linea.DESCRIPCION_MEDIO_PAGO = "EFECTIVO"
        linea.TIPO_MEDIO_PAGO = 1
        linea.CODIGO_CUENTA = 1
        linea.DETALLE = "EFECTIVO"
        linea.IMPORTE_DEBE = debe
        linea.IMPORTE_HABER = haber
        linea.TIPO_MONEDA = 1
        linea.TIPO_CAMBIO = 1
        ds.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(linea)
        Return ds
    End Function

    ''' <summary>A payment order of 2026-03-20 paying purchase invoice 1 in cash from till 1, as the order screen saves it.</summary>
    Private Shared Function OrdenDePago(importe As Decimal) As Integer
        Dim ds As New DataSetORDENES_PAGO
        ' The order pays purchase register 1, the green-leaf invoice from CompraDeHojaVerde, with
        ' the whole amount in cash.
        Dim factura = ds.ORDENES_PAGO_FACTURAS.NewORDENES_PAGO_FACTURASRow
        factura.REGISTRO_FACTURA = 1
        factura.DESCRIPCION = "FA A 0002-00000015"
        factura.IMPORTE = importe
        ds.ORDENES_PAGO_FACTURAS.AddORDENES_PAGO_FACTURASRow(factura)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                Dim registro = oORDENES_PAGO.INSERT(trs, TiposFormaEmisionOrdenPagoENUM.PROVEEDORES, New Date(2026, 3, 20), 1, 7, "", 3, "PRODUCTOR", CShort(TiposDocumentoENUM.CUIT), "20123456786", "", "", "", "", "POSADAS", "3300", 14, "",
                                                    importe, 0D, 0D, 0D, importe, 0D, CShort(TiposMonedaENUM.PESOS), 1D, 1, 1, Integer.MinValue, ds, Efectivo(0D, importe), Nothing, Nothing, Nothing, "test")
                trs.Commit()
                Return registro
            End Using
        End Using
    End Function

    <Fact>
    Public Sub DDJJ_SF160_compra_de_hoja_verde_lista_sus_facturas_con_su_tipo_de_comprobante()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            CompraDeHojaVerde()
            Dim filas As New List(Of String)
            cajero.Acciones("frmListados_movimientos_DDJJ_SF160_facturas_compra") =
                Sub(f)
                    For Each r As GALBERIX.DataSetListados_movimientos_DDJJ_SF160.COMPRASRow In GALBERIX.oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.COMPRAS
                        ' The action runs when the SF160 purchases screen opens. It copies the
                        ' rows the listing loaded into its data set, then closes the screen.
                        filas.Add(r.TIPO_COMPROBANTE & " " & r.PUNTO_VENTA & "-" & r.NUMERO & " " & CInt(r.PESO))
                    Next
                    f.Close()
                End Sub
            Using f As New GALBERIX.frmListados_movimientos_DDJJ_SF160()
                f.Show()
                f.txtPeriodo.Text = "03/2026"
                ' Compra de hoja verde, double-clicked in the tree.
                Dim nodo = f.tv.Nodes.Find("NodoCompraHojaVerde", True).Single()
                ' OnNodeMouseDoubleClick is protected. Invoking it raises NodeMouseDoubleClick for
                ' the node as a real double click would.
                GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.tv, {New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 2, 0, 0)})
            End Using
            ' "FA 2-15 1000" is the invoice A's type, point of sale 2 and number 15, with 1000 kg,
            ' the quantity of its HV line.
            Assert.Equal({"FA 2-15 1000"}, filas.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DDJJ_SF160_pagos_lista_la_orden_que_paga_la_hoja_verde()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            Caja()
            CompraDeHojaVerde()
            OrdenDePago(11050D)
            Dim filas As New List(Of String)
            cajero.Acciones("frmListados_movimientos_DDJJ_SF160_pagos") =
                Sub(f)
                    For Each r As GALBERIX.DataSetListados_movimientos_DDJJ_SF160.PAGOSRow In GALBERIX.oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.PAGOS
                        filas.Add(r.TIPO_COMPROBANTE & " " & r.PUNTO_VENTA & "-" & r.NUMERO & " " & r.NUMERO_ORDEN_PAGO & " " & r.DETALLE & " " & CInt(r.MONTO_UTILIZADO))
                    Next
                    f.Close()
                End Sub
            Using f As New GALBERIX.frmListados_movimientos_DDJJ_SF160()
                f.Show()
                f.txtPeriodo.Text = "03/2026"
                ' Pagos, double-clicked in the tree.
                Dim nodo = f.tv.Nodes.Find("NodoPagos", True).Single()
                GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.tv, {New TreeNodeMouseClickEventArgs(nodo, MouseButtons.Left, 2, 0, 0)})
            End Using
            ' Exactly one payment row, paying the whole 11050 of the green-leaf invoice in cash.
            Assert.True(filas.Count = 1, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
            Assert.Equal("FA 2-15 X 0000100000007 EFECTIVO 11050", filas(0))
        End Using
    End Sub

    <Fact>
    Public Sub El_cierre_de_caja_pone_el_cobro_de_la_factura_en_FACTURAS_y_la_orden_de_pago_aparte()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            Caja()
            CompraDeHojaVerde()
            ' The day in till 1: an invoice B collected in cash (121) and a payment order paid in cash (500).
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    oVENTAS_FACTURAS.INSERT(trs, TiposRegimenFacturacionENUM.FACTURA_ELECTRONICA, TiposFormaEmisionFacturaENUM.PUNTO_DE_VENTA, New Date(2026, 3, 20), CShort(TiposComprobanteENUM.Factura_electronica_B), "B", PUNTO_VENTA, 5, 5,
                                            Integer.MinValue, CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL), CInt(TiposDocumentoENUM.DNI), "28111222", "JUAN PEREZ", "", "", "", "", "POSADAS", "3300", 14, "",
                                            CInt(TiposCondicionVentaENUM.CONTADO), 1, importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, importe_contado:=121D, importe_pagado:=121D,
                                            numero_caja:=1, numero_cierre_caja:=1, dataset_tesoreria:=Efectivo(121D, 0D), version:="test")
                    trs.Commit()
                End Using
            End Using
            OrdenDePago(500D)
            ' The draft of the till's next closing; its summary is the viewer's first report.
            Dim resumen As String = Nothing
            cajero.Acciones("frmMovimientos_tesoreria_cierres_caja3_viewer") =
                Sub(f)
                    resumen = CType(f, GALBERIX.frmMovimientos_tesoreria_cierres_caja3_viewer).crv1.Controls(0).Text
                    f.Close()
                End Sub
            Using frm As New GALBERIX.frmMovimientos_tesoreria_cierres_caja_cajeros()
                frm.PRAMETRO_NUMERO_CAJA = 1
                frm.Show()
                frm.BorradorToolStripMenuItem.PerformClick()
            End Using
            Assert.True(resumen IsNot Nothing, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
            ' Lines are split on CRLF or LF. Everything before the RESUMEN_POR_TIPO_COMPROBANTE
            ' line is skipped, then that line and the next, and lines are taken up to the first
            ' blank one.
            Dim porTipo = resumen.Split({vbCrLf, vbLf}, StringSplitOptions.None).SkipWhile(Function(l) Not l.StartsWith("RESUMEN_POR_TIPO_COMPROBANTE")).Skip(2).TakeWhile(Function(l) l <> "").ToList()
            Assert.True(porTipo.Count = 2, resumen)
            Assert.Contains(porTipo, Function(l) l.Contains(";FACTURAS;1;121"))
            ' The invoice adds 121 under FACTURAS; the payment order of 500 shows apart, as -500
            ' under ORDENES PAGO.
            Assert.Contains(porTipo, Function(l) l.Contains(";ORDENES PAGO;1;-500"))
        End Using
    End Sub

    <Fact>
    Public Sub Mi_estudio_contable_envia_el_libro_de_IVA_por_mail()
        Using cajero As New PointOfSaleTests.Cajero()
            Central(cajero)
            ' The company keeps its SMTP port as a SMALLINT, so the listener takes a free port below 32768.
            Dim servidor As AlsaTroTests.ServidorSmtp = Nothing
            ' Starts at a random port from 20000 to 29999 and moves up by one on each
            ' SocketException until a listener binds. E.g. if 23456 is taken it tries 23457.
            Dim puerto = 20000 + New Random().Next(10000)
            Do While servidor Is Nothing
                Try
                    servidor = New AlsaTroTests.ServidorSmtp(puerto)
                Catch ex As Net.Sockets.SocketException
                    puerto += 1
                End Try
            Loop
            ' The company's mail as Parámetros > SMTP leaves it, and its accountant's address.
            PointOfSaleTests.Ejecutar("UPDATE TABLA_CUITS SET FE_MAIL_SMTP_MAIL = 'empresa@example.com', FE_MAIL_SMTP_USER_NAME = 'empresa', FE_MAIL_SMTP_PASSWORD = 'clave', FE_MAIL_SMTP_HOST = '127.0.0.1', FE_MAIL_SMTP_PORT = " & servidor.Puerto & ", FE_MAIL_SMTP_ENABLE_SSL = 0, MAIL_ESTUDIO_CONTABLE = 'estudio@example.com' WHERE REGISTRO = @R")
            Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-estudio-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(carpeta)
            ' Mono's folder browser: the path is set on the dialog its tree belongs to, then OK; the mail dialog is sent as shown.
            cajero.Acciones("DialogForm") = Sub(f)
                                                Dim arbol = f.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                                                CType(arbol.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(arbol), FolderBrowserDialog).SelectedPath = carpeta
                                                f.DialogResult = DialogResult.OK
                                            End Sub
            ' The mail dialog is sent as soon as it opens.
            cajero.Acciones("frmMail") = Sub(f) CType(f, AlsaTro.frmMail).cmdEnviar.PerformClick()
            Using f As New GALBERIX.frmListados_DDJJ_email_estudio_contable()
                f.Show()
                f.txtPeriodo.Text = "03/2026"
                ' Only the IVA settlement is chosen, so the mail carries the IVA book alone.
                f.chkLiquidacion_iva.Checked = True
                f.chkIngresos_brutos.Checked = False
                f.chkRegimen_informativo.Checked = False
                f.EnviarMailToolStripButton1.PerformClick()
            End Using
            ' Waits on the listener before reading what it received.
            servidor.Esperar()
            ' The attachment's name carries the period, here 2026-03. The failure message lists
            ' what the Cajero saw.
            Assert.True(servidor.Datos.Contains("LIBRO_IVA_VENTAS_DETALLADO_2026-03.pdf"), String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
            Assert.Contains("estudio@example.com", String.Join(" ", servidor.Destinatarios))
        End Using
    End Sub

End Class
