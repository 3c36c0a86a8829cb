' Tests of the jobs that came in with the Z-closing control report, the purchase invoice's second purchase-order
' dialog and the delivery note's route sheet, and of the hand-typed Z closing and the automatic stock adjustment, on
' the SQL Server stand-in (127.0.0.1:1433) and the Crystal Reports stand-in; screens are shown under Xvfb and the
' report viewer is read as the user sees it.
Imports System.Data.SqlClient
Imports System.IO
Imports Fenix_Datos_GT
Imports Xunit

<Collection("mDB")>
Public Class ZClosingAndPurchaseOrdersTests

    ''' <summary>
    ''' Each test gets its own database named from the first eight hex digits of a fresh GUID,
    ''' upper-cased, e.g. GT_ZORD_3F2A9C1B, because xUnit builds a new instance of the class for
    ''' every fact; the same name is reused for the temporary configuration folder.
    ''' </summary>
    Private ReadOnly base As String = "GT_ZORD_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    ''' <summary>
    ''' Host and port are separated by a comma, the form SQL Server connection strings expect for an
    ''' explicit port.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Runs before every fact, so each test starts with an empty database and creates only the
    ''' tables its screens read.
    ''' </summary>
    Public Sub New()
        ' The database must exist before ParametrosConexionBaseDatos points the shared mDB
        ' connection at it; every later connection in this class opens it through
        ' mDB.CADENA_CONEXION_SQLSERVER.
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        ' The globals the screens filter by: the inserted rows all carry REGISTRO_CUIT 1 and
        ' NUMERO_LOCAL 1 to match them, or the screens would find nothing.
        mDB.REGISTRO_CUIT = 1
        mDB.P_NUMERO_LOCAL = 1
        mDB.USUARIO = "SUPERVISOR"
        ' the screens place themselves by the local configuration (CONFIGURACION.XML, made from its template)
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), base)
        ' The folder must exist before PATH_ACTUAL names it and Init runs, since Init works from
        ' that path.
        Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
    End Sub

    ''' <summary>
    ''' Runs the statements in order on one connection without a transaction, so each commits as it
    ''' goes; a failing statement throws and leaves the earlier ones in the database.
    ''' </summary>
    Private Sub Ejecutar(ParamArray sentencias As String())
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            For Each sql As String In sentencias
                Using cmd As New SqlCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>Runs the action while, when the report viewer comes up, its text is read and it is closed.</summary>
    Private Shared Function TextoDelVisor(accion As Action) As String
        ' Stays Nothing if the viewer is never shown, which is why callers assert NotNull before
        ' reading it.
        Dim visto As String = Nothing
        ' The handler goes on the My.Forms default instance, so it only fires when the code under
        ' test shows that same instance; a viewer built with New would leave the result Nothing.
        Dim visor As GALBERIX.frmReportesViewer = Global.GALBERIX.My.MyProject.Forms.frmReportesViewer
        AddHandler visor.Shown,
            Sub()
                ' The viewer's first child control carries the report's text, which the callers
                ' check for the report name, its parameters as NAME = value and its tables as NAME
                ' (n filas).
                visto = visor.crv.Controls(0).Text
                ' Posted rather than called, so the form is not closed while it is still raising
                ' Shown; once closed, a modal viewer ends its ShowDialog and the action can
                ' return.
                visor.BeginInvoke(New Action(AddressOf visor.Close))
            End Sub
        accion()
        Return visto
    End Function

    ''' <summary>
    ''' Today's Z closing of point of sale 3 covers the tiques of registers 101 to 103; the fiscal memory says
    ''' 1815.00 billed with 300.00 of VAT, against 315.00 in the program's tiques: the control from the Z
    ''' closings screen stores the program's totals and shows the VAT difference in the viewer.
    ''' </summary>
    <Fact>
    Public Sub ControlDelCierreZ_DesdeSuPantalla_GuardaLosTotalesYMuestraLaDiferenciaEnElVisor()
        ' The tables are created in one transaction; if any CREATE throws, the Using block
        ' disposes the connection before the commit and nothing is kept.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            oVENTAS_FACTURAS.CREATE(trs)
            oVENTAS_FACTURAS_ITEMS.CREATE(trs)
            oTIPOS_COMPROBANTE.CREATE(trs)
            oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(trs)
            oTIPOS_CONDICION_VENTA.CREATE(trs)
            oTIPOS_MONEDA.CREATE(trs)
            oTIPOS_CONDICION_IVA_CLIENTE.CREATE(trs)
            SalesInvoiceListColumnsTests.TablasDeLaListaDeFacturas(trs, True)
            ' The closing of point of sale 3, number 27, reaching register 103, with 1815 billed
            ' and 300 of VAT, and 121 and 21 for credit notes: the program's tiques below give
            ' 1210 + 605 = 1815 billed but 210 + 105 = 315 of VAT, so only the VAT should differ.
            oPUNTOS_VENTAS_CIERRES_Z.INSERT(trs, 1, 1, 1, Date.Today, 3, 27, 103, 0, 0, 0, 100, 103, 3, 3, 0, 1, 1, 0,
                                            1815D, 300D, 0D, 0D, 0D, 121D, 21D, 0D, 0D, 0D, 1)
            trs.Commit()
        End Using
        ' tiques 101 and 102 (type 1, sign +), a credit note 103 (type 10, stored negative as the program keeps them), and 99, of the closing before
        Dim columnas As String = "REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, NUMERO1, IMPORTE_TOTAL, IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, IMPORTE_PERCEPCION_IVA, IMPORTE_PERCEPCION_IIBB, IMPORTE_PERCEPCION_MUNICIPAL, IMPORTE_IMPUESTOS_INTERNOS, IMPORTE_IMPUESTO_ICLYGN, IMPORTE_IMPUESTO_TH, IMPORTE_TASA_FORESTAL"
        ' Row 99 belongs to the closing before this one; had its 5000 and 868 been counted, the
        ' stored totals would read 6815 and 1183 instead of 1815 and 315.
        Ejecutar("INSERT INTO VENTAS_FACTURAS (" & columnas & ") VALUES (1, 1, 99, 1, 3, 5000, 0, 0, 0, 0, 0, 0, 0, 0)",
                 "INSERT INTO VENTAS_FACTURAS (" & columnas & ") VALUES (1, 1, 101, 1, 3, 1210, 0, 0, 0, 0, 0, 0, 0, 0)",
                 "INSERT INTO VENTAS_FACTURAS (" & columnas & ") VALUES (1, 1, 102, 1, 3, 605, 0, 0, 0, 0, 0, 0, 0, 0)",
                 "INSERT INTO VENTAS_FACTURAS (" & columnas & ") VALUES (1, 1, 103, 10, 3, -121, 0, 0, 0, 0, 0, 0, 0, 0)",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, IMPORTE_IVA) VALUES (1, 1, 99, 1, 868)",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, IMPORTE_IVA) VALUES (1, 1, 101, 1, 210)",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, IMPORTE_IVA) VALUES (1, 1, 102, 1, 105)",
                 "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, IMPORTE_IVA) VALUES (1, 1, 103, 1, -21)")

        Dim visto As String = Nothing
        Using pantalla As New GALBERIX.frmMovimientos_pv_cierre_z()
            pantalla.Show()
            Application.DoEvents()
            ' The screen fills its grid while showing, and only one closing exists, so exactly one
            ' row is expected.
            Assert.Equal(1, pantalla.dg.Rows.Count)
            ' Setting CurrentCell to a cell of a hidden column throws, hence the first visible
            ' column is looked up.
            pantalla.dg.CurrentCell = pantalla.dg.Rows(0).Cells(pantalla.dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
            visto = TextoDelVisor(Sub() pantalla.ImprimirControlZToolStripButton1.PerformClick())
        End Using

        Assert.NotNull(visto)
        Assert.StartsWith("Informe_control_z", visto)
        Assert.Contains("TITULO = *** INFORME DE ERRORES DEL CIERRE Z ***", visto)
        Assert.Contains("NUMERO1 = 3", visto)
        Assert.Contains("NUMERO2 = 27", visto)
        Assert.Contains("INFORME (1 filas)", visto)
        Assert.Contains("en el IVA de Documentos fiscales", visto)
        Assert.DoesNotContain("Totales de Documentos fiscales", visto)
        Assert.DoesNotContain("Notas de crédito", visto)

        ' the program's totals are kept beside the fiscal memory's
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The columns ending in _S hold the program's own totals, stored by the control beside
            ' the fiscal memory's.
            Using cmd As New SqlCommand("SELECT IMPORTE_TOTAL_FACTURADO_DF_S, IMPORTE_TOTAL_IVA_DF_S, IMPORTE_TOTAL_FACTURADO_NC_S FROM PUNTOS_VENTAS_CIERRES_Z WHERE REGISTRO_CUIT = 1 AND NUMERO_LOCAL = 1", cn)
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    Assert.True(dr.Read())
                    ' 1815 = 1210 + 605, 315 = 210 + 105, and −121 is the credit note kept
                    ' negative; row 99 counts in none of them.
                    Assert.Equal(1815D, CDec(dr(0)))
                    Assert.Equal(315D, CDec(dr(1)))
                    Assert.Equal(-121D, CDec(dr(2)))
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Z closing 3-27 of local 1 typed in by hand from the Z closings screen (Nuevo, Grabar, the activity
    ''' confirmed): it is stored under local 1 and the list shows it with its billed total.
    ''' </summary>
    <Fact>
    Public Sub CierreZManual_DesdeSuPantalla_QuedaGrabadoYSeMuestraEnLaLista()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            ' Only the closings table and the activity types exist here, which the manual entry
            ' path reads.
            oPUNTOS_VENTAS_CIERRES_Z.CREATE(trs)
            oTIPOS_ACTIVIDAD.CREATE(trs)
            trs.Commit()
        End Using
        ZenlaNix.oConfiguracionLocalEmpresa.Init(mDB.REGISTRO_CUIT)
        ' Activity BLANCOS is set on the company's local configuration before the screen opens;
        ' the activity dialog that then comes up is confirmed by the F12 action below.
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = mTiposGeneral.TiposActividadENUM.BLANCOS
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id

        ' The helper answers forms by name through Acciones while they are open, and Mensajes,
        ' asserted empty, gathers the messages raised meanwhile.
        Using cajero As New PointOfSaleTests.Cajero(), pantalla As New GALBERIX.frmMovimientos_pv_cierre_z()
            cajero.Acciones("frmBuscar_tipo_actividad") = Sub(f) PointOfSaleTests.Tecla(f, Keys.F12)
            cajero.Acciones("frmMovimientos_cierre_z_nuevo") =
                Sub(f)
                    Dim z = CType(f, GALBERIX.frmMovimientos_cierre_z_nuevo)
                    z.txtNumero_local.Text = "001"
                    z.txtFecha.Text = "05/05/2026"
                    z.txtNumero1.Text = "3"
                    z.txtNumero2.Text = "27"
                    ' Every other numeric box is set to 0 so none is left empty when Grabar runs.
                    For Each caja In {z.txtNumero_ultimo_df_bc, z.txtNumero_ultimo_df_a, z.txtNumero_ultimo_nc_bc, z.txtNumero_ultimo_nc_a, z.txtCantidad_df_bc, z.txtCantidad_df_a, z.txtCantidad_nc_bc, z.txtCantidad_nc_a,
                                      z.txtImporte_total_impuestos_internos_df, z.txtImporte_total_percepciones_df, z.txtImporte_total_nc, z.txtImporte_total_iva_nc, z.txtImporte_total_impuestos_internos_nc, z.txtImporte_total_percepciones_nc}
                        caja.Text = "0"
                    Next
                    z.txtImporte_total_df.Text = "1815"
                    z.txtImporte_total_iva_df.Text = "315"
                    z.cmdGrabar.PerformClick()
                End Sub
            pantalla.Show()
            Application.DoEvents()
            ' Nuevo opens the new-closing dialog, which the action registered above fills and
            ' saves before control returns here.
            pantalla.NuevoToolStripButton1.PerformClick()

            Assert.Empty(cajero.Mensajes)
            ' The grid is refreshed after the save and shows the new closing with its 1815.
            Assert.Equal(1, pantalla.dg.Rows.Count)
            Assert.Equal(1815D, CDec(pantalla.dg.Rows(0).Cells(pantalla.dgcImporte_total_facturado_df.Index).Value))
        End Using
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlCommand("SELECT NUMERO_LOCAL, NUMERO2, IMPORTE_TOTAL_IVA_DF FROM PUNTOS_VENTAS_CIERRES_Z WHERE REGISTRO_CUIT = 1", cn)
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    ' Exactly one row, checked by the second Read returning False, so the save
                    ' happened once.
                    Assert.True(dr.Read())
                    Assert.Equal(1, CInt(dr(0)))
                    Assert.Equal(27, CInt(dr(1)))
                    Assert.Equal(315D, CDec(dr(2)))
                    Assert.False(dr.Read())
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Yerba YER counted on 1 January in warehouse 5; since then an invoice and a reception brought 4 and 3
    ''' into warehouse 5, and another invoice and reception 10 and 20 into warehouse 6. The automatic stock
    ''' adjustment of warehouse 5 adds only the 4 and the 3 of its own purchases.
    ''' </summary>
    <Fact>
    Public Sub AjusteAutomaticoDeStock_SumaSoloLasComprasDeSuAlmacen()
        Using cajero As New PointOfSaleTests.Cajero()
            ' This fact uses the station set up by PointOfSaleTests and that class's Ejecutar with
            ' its @R parameter, not this class's database helper.
            PointOfSaleTests.Estacion("GTAJ", cajero)
            ' Cleared so the assertion at 281 sees only messages raised by the adjustment.
            cajero.Mensajes.Clear()
            ' Warehouse 5 gets invoice 1 with 4 and reception 1 with 3; warehouse 6 gets 10 and
            ' 20. All are dated now, after the 1 January count, so only the warehouse separates
            ' them: ignoring it would give 14 and 23.
            PointOfSaleTests.Ejecutar(
                "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 5, 'DEPOSITO'), (@R, 6, 'SECADERO')",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_DEPARTAMENTO) VALUES (@R, 'YER', 'YERBA', 'KG', 2, 0, 0, 0, 0, 0)",
                "INSERT INTO TABLA_ITEMS_VENTA_ALMACENES (REGISTRO_CUIT, CODIGO, NUMERO_ALMACEN) VALUES (@R, 'YER', 5)",
                "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, NUMERO_ALMACEN, ANULADO, BORRADO, F_ALTA) VALUES (@R, 1, 5, 0, 0, GETDATE()), (@R, 2, 6, 0, 0, GETDATE())",
                "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, CANTIDAD, COEFICIENTE_UNIDAD_MEDIDA, TIPO_ITEM_STOCK) VALUES (@R, 1, 1, 'YER', 4, 1, ''), (@R, 2, 1, 'YER', 10, 1, '')",
                "INSERT INTO COMPRAS_RECEPCION (REGISTRO_CUIT, REGISTRO, NUMERO_ALMACEN, ANULADO, F_ALTA) VALUES (@R, 1, 5, 0, GETDATE()), (@R, 2, 6, 0, GETDATE())",
                "INSERT INTO COMPRAS_RECEPCION_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, CANTIDAD_ACEPTADO, COEFICIENTE_UNIDAD_MEDIDA, TIPO_ITEM_STOCK) VALUES (@R, 1, 1, 'YER', 3, 1, ''), (@R, 2, 1, 'YER', 20, 1, '')")
            Dim facturas As String = Nothing, recepciones As String = Nothing
            ' The confirmation dialog is read for the additions it proposes and closed, so the
            ' assertions rest on what it showed.
            cajero.Acciones("frmMovimientos_stock_transacciones_ajuste_automatico_grabar") =
                Sub(f)
                    Dim confirmar = CType(f, GALBERIX.frmMovimientos_stock_transacciones_ajuste_automatico_grabar)
                    facturas = confirmar.txtAltas_compras_facturas.Text
                    recepciones = confirmar.txtAltas_compras_recepcion.Text
                    confirmar.Close()
                End Sub
            Using ajuste As New GALBERIX.frmMovimientos_stock_transacciones_ajuste_automatico()
                ajuste.Show()
                ajuste.txtCodigo.Text = "YER"
                ajuste.txtStock_fisico.Text = "0"
                ' Midnight of 1 January, so every purchase inserted with GETDATE() falls after the
                ' count.
                ajuste.txtFecha_recuento.Text = "01/01/2026 00:00"
                ajuste.txtNumero_almacen.Text = "5"
                ' Aceptar computes the movements since the count and opens the confirmation dialog
                ' answered above.
                ajuste.cmdAceptar.PerformClick()
            End Using

            Assert.Empty(cajero.Mensajes)
            ' Decimal.Parse reads the boxes in the current culture, as the dialog formatted them.
            Assert.Equal(4D, Decimal.Parse(facturas))
            Assert.Equal(3D, Decimal.Parse(recepciones))
        End Using
    End Sub

    ''' <summary>
    ''' Today's delivery note 5 carries two lines of yerba on a truck; from the delivery notes screen the route
    ''' sheet shows the note with its transport and its own two lines, not those of note 6.
    ''' </summary>
    <Fact>
    Public Sub HojaDeRuta_DesdeLosRemitos_MuestraElRemitoConSuTransporteYSusRenglones()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            oTABLA_CUITS.CREATE(trs)
            oVENTAS_REMITOS.CREATE(trs)
            oVENTAS_REMITOS_ITEMS.CREATE(trs)
            ' the tables whose descriptions the delivery notes' list gives
            oTIPOS_DESTINATARIO_REMITO.CREATE(trs) : oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(trs) : oTIPOS_CONDICION_IVA_CLIENTE.CREATE(trs) : oTIPOS_CONDICION_VENTA.CREATE(trs)
            oTIPOS_PROVINCIA.CREATE(trs) : oTABLA_TRANSPORTISTAS.CREATE(trs) : oTIPOS_CONTROL_FACTURACION_REMITO.CREATE(trs) : oTIPOS_FORMA_EMISION_REMITOS.CREATE(trs)
            oTABLA_VENDEDORES.CREATE(trs) : oTABLA_ALMACENES.CREATE(trs) : oTABLA_ESTABLECIMIENTOS.CREATE(trs) : oTABLA_UNIDADES_NEGOCIO.CREATE(trs) : oVENTAS_REMITOS_FACTURAS.CREATE(trs) : oVENTAS_FACTURAS.CREATE(trs)
            oGT_MODULOS_HABILITADOS.CREATE(trs)
            oSEGURIDAD_PERMISOS.CREATE(trs)
            oSEGURIDAD_USUARIOS_GRUPOS.CREATE(trs)
            ' Gives the supervisors group a permission entry for the sales delivery notes
            ' movements, the screen opened below, with the five flags as passed.
            oSEGURIDAD_PERMISOS.UPDATE(trs, oSEGURIDAD_GRUPOS.GRUPO_SUPERVISORES, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA", True, False, False, False, True)
            trs.Commit()
        End Using
        ' yyyyMMdd literals are read the same by SQL Server in any language; both notes are dated
        ' today.
        Dim hoy As String = Format(Date.Today, "yyyyMMdd")
        ' Registry 1 matches mDB.REGISTRO_CUIT, and its name reaches the report as NOMBRE_EMPRESA.
        Ejecutar("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE) VALUES (1, '30-71234567-1', 'YERBATERA DE PRUEBA SA')",
                 "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NOMBRE, NOMBRE_CONDUCTOR, PATENTE_CAMION, PATENTE_ACOPLADO, PESO_BRUTO, PESO_TARA, BULTOS, ANULADO) VALUES (1, 1, 5, '" & hoy & "', 'R', 2, 345, 'MOLINO DEL NORTE', 'JUAN PEREZ', 'AB123CD', 'XY987ZW', 12500, 4500, 160, 0)",
                 "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NOMBRE, ANULADO) VALUES (1, 1, 6, '" & hoy & "', 'R', 2, 346, 'OTRO CLIENTE', 0)",
                 "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD) VALUES (1, 1, 5, 1, 'YC01', 'YERBA CANCHADA', 6000)",
                 "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD) VALUES (1, 1, 5, 2, 'YC02', 'PALO DE YERBA', 2000)",
                 "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD) VALUES (1, 1, 6, 1, 'ZZ99', 'OTRO ARTICULO', 1)")

        Dim visto As String = Nothing
        Using pantalla As New GALBERIX.frmMovimientos_ventas_remitos()
            pantalla.Show()
            Application.DoEvents()
            Assert.Equal(2, pantalla.dg.Rows.Count)
            ' The row is found by its registry rather than its position, so the grid's order does
            ' not matter.
            Dim fila As DataGridViewRow = pantalla.dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("dgcRegistro").Value) = 5)
            pantalla.dg.CurrentCell = fila.Cells(pantalla.dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
            visto = TextoDelVisor(Sub() pantalla.HojaRutaYerbateraToolStripButton1.PerformClick())
        End Using

        Assert.NotNull(visto)
        Assert.StartsWith("crMovimientos_ventas_remitos_hoja_de_ruta", visto)
        Assert.Contains("NOMBRE_EMPRESA = YERBATERA DE PRUEBA SA", visto)
        Assert.Contains("VENTAS_REMITOS (1 filas)", visto)
        ' The report's rows are written with semicolon-separated fields, so each value is matched
        ' between separators.
        Assert.Contains(";MOLINO DEL NORTE;", visto)
        Assert.Contains(";JUAN PEREZ;", visto)
        Assert.Contains(";AB123CD;XY987ZW;", visto)
        Assert.Contains("VENTAS_REMITOS_ITEMS (2 filas)", visto)
        Assert.Contains(";YERBA CANCHADA;", visto)
        Assert.Contains(";PALO DE YERBA;", visto)
        ' Both of note 6's texts, OTRO CLIENTE and OTRO ARTICULO, contain OTRO, so neither note 6
        ' nor its line may appear.
        Assert.DoesNotContain("OTRO", visto)
    End Sub

    ''' <summary>
    ''' Answers the purchase-order dialogs as the user does: the first one adds orders from its list (Actualizar,
    ''' mark all, Aceptar) and accepts; the second one takes code G01 for a total of 62.50; a message box is noted.
    ''' </summary>
    Private Class RespondedorOrdenes
        Implements IDisposable
        ''' <summary>
        ''' The text of each message box closed, its controls' texts joined by spaces followed by
        ''' its title.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        Public SegundoDialogoVisto As Boolean
        ''' <summary>
        ''' Makes Agregar be clicked only once on the first dialog; later ticks accept it once it
        ''' has rows.
        ''' </summary>
        Private agregado As Boolean
        ''' <summary>
        ''' A Windows Forms Timer ticks from the UI message loop, including the loops of modal
        ''' dialogs, so it can answer them while the test is blocked in a click.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 100}

        Public Sub New()
            Reloj.Start()
        End Sub

        ''' <summary>
        ''' At most one list action runs per tick: the list is opened from the first dialog, so both
        ''' are open and modal, and the list on top is answered first, returning before the first
        ''' dialog is touched.
        ''' </summary>
        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            ' Copied to a list because the clicks close forms and change OpenForms while it is
            ' being walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Hidden and non-modal forms are skipped, among them the invoice screen itself.
                If Not f.Visible OrElse Not f.Modal Then Continue For
                If TypeOf f Is GALBERIX.frmMovimientos_compras_facturas_ordenes_compra1_lista Then
                    Dim lista = CType(f, GALBERIX.frmMovimientos_compras_facturas_ordenes_compra1_lista)
                    lista.ActualizarToolStripButton1.PerformClick()
                    lista.MarcarTodosToolStripButton.PerformClick()
                    lista.cmdAceptar.PerformClick()
                    Return
                End If
            Next
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Visible OrElse Not f.Modal Then Continue For
                If TypeOf f Is GALBERIX.frmMovimientos_compras_facturas_ordenes_compra1 Then
                    Dim primero = CType(f, GALBERIX.frmMovimientos_compras_facturas_ordenes_compra1)
                    If Not agregado Then
                        agregado = True
                        ' Posted rather than called, so this tick returns before the list opens
                        ' modally and later ticks, run from the list's own loop, can answer it.
                        primero.BeginInvoke(New Action(AddressOf primero.AgregarToolStripButton.PerformClick))
                    ElseIf primero.dg.Rows.Count > 0 Then
                        ' Mono leaves a dialog disabled after a dialog opened from it is hidden; Windows enables it again
                        primero.Enabled = True
                        primero.cmdAceptar.PerformClick()
                    End If
                ElseIf TypeOf f Is GALBERIX.frmMovimientos_compras_facturas_ordenes_compra2 Then
                    Dim segundo = CType(f, GALBERIX.frmMovimientos_compras_facturas_ordenes_compra2)
                    SegundoDialogoVisto = True
                    ' First throws if no G01 row is offered; G02 is left unchecked, so only G01 is
                    ' taken.
                    Dim fila As DataGridViewRow = segundo.dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("CODIGO").Value) = "G01")
                    fila.Cells("TOTAL").Value = 62.5D
                    fila.Cells("CHECKED").Value = True
                    segundo.cmdAceptar.PerformClick()
                ElseIf f.GetType().Name.Contains("MessageBox") Then
                    Mensajes.Add(String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & f.Text)
                    f.Close()
                End If
            Next
        End Sub

        ''' <summary>
        ''' Stops the ticks, so no dialog is answered after the fact ends.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Supplier 40 has two open orders: 900 with 3 of G01 and 1 of G02, 901 with 2 of G01. A new B/C invoice takes
    ''' both orders, then only G01, for 62.50: one invoice line of 5 at 12.50 that comes from both orders' G01 lines.
    ''' </summary>
    <Fact>
    Public Sub FacturaBC_TomaLasOrdenesDeCompra_ConLosDosDialogos_UnRenglonPorCodigoElegidoAlPrecioDado()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            oTABLA_CUITS.CREATE(trs)
            oTIPOS_COMPROBANTE.CREATE(trs)
            oTIPOS_CONDICION_IVA_EMPRESA.CREATE(trs)
            oTIPOS_CONDICION_VENTA.CREATE(trs)
            oTIPOS_ADUANA.CREATE(trs)
            oTIPOS_PROVINCIA.CREATE(trs)
            oTIPOS_CONCEPTO_COMPRA.CREATE(trs)
            oTABLA_PROVEEDORES.CREATE(trs)
            oTABLA_CONCEPTOS_GASTOS.CREATE(trs)
            oCOMPRAS_ORDENES_COMPRA.CREATE(trs)
            oCOMPRAS_ORDENES_COMPRA_ITEMS.CREATE(trs)
            oCOMPRAS_FACTURAS_ORDENES_COMPRA.CREATE(trs)
            oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(trs)
            ' Two expense concepts with 10.5 VAT: G01 FLETE by KM, and G02 PEAJE by UN, which the
            ' orders also carry.
            oTABLA_CONCEPTOS_GASTOS.INSERT(trs, "G01", "FLETE", "KM", CByte(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_105), 0, "", Integer.MinValue)
            oTABLA_CONCEPTOS_GASTOS.INSERT(trs, "G02", "PEAJE", "UN", CByte(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_105), 0, "", Integer.MinValue)
            trs.Commit()
        End Using
        Dim hoy As String = Format(Date.Today, "yyyyMMdd")
        Ejecutar("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE) VALUES (1, '30-71234567-1', 'EMPRESA DE PRUEBA SA')",
                 "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (1, 40, 'TRANSPORTES DEL SUR')",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, ANULADO) VALUES (1, 900, '" & hoy & "', 1, 77, 40, 0)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, ANULADO) VALUES (1, 901, '" & hoy & "', 1, 78, 40, 0)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, CANTIDAD) VALUES (1, 900, 1, 'G01', 3)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, CANTIDAD) VALUES (1, 900, 2, 'G02', 1)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, CANTIDAD) VALUES (1, 901, 1, 'G01', 2)")

        ' The responder starts ticking before the invoice opens any dialog, and since Using
        ' disposes in reverse order, it outlives the invoice.
        Using respondedor As New RespondedorOrdenes(), factura As New GALBERIX.frmMovimientos_compras_facturas_CB()
            ' Registry 0 and delivery control FACTURA make this a new invoice not tied to a
            ' reception.
            factura.PARAMETRO_REGISTRO = 0
            factura.PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.FACTURA
            factura.Show()
            factura.opProveedor_registrado.Checked = True
            factura.txtNumero_proveedor.Text = "40"
            ' Opens the first dialog modally; the click returns only after the responder has run
            ' the whole chain of dialogs.
            factura.ImputarOrdenesCompraToolStripButton1.PerformClick()

            Assert.Empty(respondedor.Mensajes)
            Assert.True(respondedor.SegundoDialogoVisto)
            Assert.Equal(1, factura.dg.Rows.Count)
            Dim fila As DataGridViewRow = factura.dg.Rows(0)
            Assert.Equal("G01", CStr(fila.Cells("dgcCodigo").Value))
            Assert.Equal("FLETE", CStr(fila.Cells("dgcDescripcion").Value))
            ' The G01 lines of both orders merge into one invoice line: 3 + 2 = 5, and 62.50 / 5 =
            ' 12.50 as its price.
            Assert.Equal(5D, CDec(fila.Cells("dgcCantidad").Value))
            Assert.Equal(12.5D, CDec(fila.Cells("dgcPrecio").Value))
            Assert.Equal(62.5D, CDec(fila.Cells("dgcImporte_total").Value))
        End Using
    End Sub

End Class
