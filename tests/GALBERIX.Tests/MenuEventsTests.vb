' Clicks frmMenu options and checks which screen each one opens, on a menu built by
' MenuDetrasDeLaLicencia the way Main builds it after the licence check. The first call in the
' class creates the database through frmBase_datos_crear and inserts the company, keeping the
' folder and company record in shared fields. Later calls reuse those and only repeat the
' settings, schema update and login. Most tests start a Respondedor before building the menu, so
' dialogs raised during setup or by an option never block, and what it saw is kept for the
' assertions. Non-modal screens are found in Application.OpenForms and closed by CerrarPantallas
' between options.
Imports Xunit

' frmMenu's options that no code handled, clicked on the menu that Main opens behind the
' licence check for a central database (created by frmBase_datos_crear against the SQL Server
' stand-in, SUPERVISOR logged in, one company). Modal screens and message boxes are noted and
' answered by Respondedor; the screens an option shows are found among the open forms.
<Collection("mDB")>
Public Class MenuEventsTests

    ''' <summary>
    ''' Notes every modal form shown: message boxes are answered with their first choice and their
    ''' text kept, the login is accepted (SUPERVISOR, no password), any other modal screen is closed.
    ''' </summary>
    Private Class Respondedor
        Implements IDisposable
        ''' <summary>
        ''' Type names of every visible modal form, added on each tick it is seen, so one that stays
        ''' open over several ticks can appear more than once. Tests clear it before the step they
        ''' check.
        ''' </summary>
        Public ReadOnly Vistos As New List(Of String)
        ''' <summary>
        ''' Message box texts, each joined with its caption.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' Declared WithEvents so Reloj_Tick can handle its Tick, 100 ms apart. It is started in
        ''' the constructor, so polling begins as soon as a Respondedor is made.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 100}

        Public Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Non-modal screens are skipped so the screens options open stay up for the test
                ' to find; only dialogs, which block the calling code, are handled.
                If Not f.Visible OrElse Not f.Modal Then Continue For
                Vistos.Add(f.GetType().Name)
                If f.GetType().Name.Contains("MessageBox") Then
                    ' Mono's message box draws its text itself, from a private field.
                    Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    ' Text and caption are joined with a space so tests can match either part with
                    ' Contains.
                    Mensajes.Add(If(texto Is Nothing, "", CStr(texto.GetValue(f))) & " " & f.Text)
                    ' Setting DialogResult on a modal form ends its ShowDialog, so the box returns
                    ' Yes to the code that showed it.
                    f.DialogResult = DialogResult.Yes
                ElseIf f.GetType().Name = "frmLogin" Then
                    ' First throws when no button on the login is captioned Aceptar.
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
                Else
                    ' Closing a modal form ends its ShowDialog, so any other dialog an option
                    ' opens is recorded in Vistos and dismissed.
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing the timer stops the polling; until then dialogs keep being answered.
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Shared by the class's tests: a temp folder, created on the first call and reused, used as
    ''' the station's current path.
    ''' </summary>
    Private Shared carpeta As String
    ''' <summary>
    ''' Company record inserted on the first call. 0 means the database and company are not made
    ''' yet, which both creation steps in MenuDetrasDeLaLicencia test for.
    ''' </summary>
    Private Shared registroCuit As Integer

    ''' <summary>
    ''' Main's steps after the licence check, on one database made once for the class: the station's
    ''' settings, the schema update, the login and the company; then the menu, shown.
    ''' </summary>
    Private Shared Function MenuDetrasDeLaLicencia() As GALBERIX.frmMenu
        ' The folder name carries a new GUID, so separate runs do not share a folder.
        If carpeta Is Nothing Then
            carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-menu-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(carpeta)
        End If
        ' PATH_ACTUAL is set after oConfiguracionPATHs.Init and before oConfiguracionLocal.Init.
        ' So the local settings are initialised with the class folder as the current path, in the
        ' same order on every call.
        ZenlaNix.oConfiguracionPATHs.Init()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
        ZenlaNix.oConfiguracionLocal.NOVEDADES_VERSION = "0099"
        ' Only the first call creates the database, through the creation screen as a user would:
        ' its fields are typed, Iniciar is clicked and cancelado must stay False.
        If registroCuit = 0 Then
            Dim nombre = "GTMENU" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
            Using crear As New GALBERIX.frmBase_datos_crear()
                crear.Show()
                ' The data folder goes under the temp path, named like the database, for example
                ' GTMENU1A2B3C4D.
                crear.txtFolder.Text = IO.Path.Combine(IO.Path.GetTempPath(), nombre)
                crear.txtNombreServidor.Text = "127.0.0.1"
                crear.txtNombreInstancia.Text = ""
                crear.txtLogin_name.Text = "sa"
                crear.txtPassword.Text = "gt"
                crear.txtNombre_base_datos.Text = nombre
                crear.txtNumero_local.Value = 0
                crear.cmdIniciar.PerformClick()
                Assert.False(crear.cancelado)
            End Using
        End If
        ' On every call, mDB is pointed at the server, instance, login, password and database name
        ' oConfiguracionLocal holds at this point, after the creation step when it runs.
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos(ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER, ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER, ZenlaNix.oConfiguracionLocal.LOGIN_NAME_SQLSERVER, ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER, ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)
        ' The schema update runs on each call, also on the database that already exists after the
        ' first one.
        GALBERIX.VERSION.ACTUALIZA_BASE_DATOS()
        ' SUPERVISOR must log in before the company is inserted and the menu built.
        Assert.True(Fenix_Seguridad_SQLServer_GT.oSeguridad.Login("SUPERVISOR"))
        If registroCuit = 0 Then
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    ' INSERT returns the new company's record. That record marks the class as set
                    ' up and becomes the company for this and every later call.
                    registroCuit = Fenix_Datos_GT.oTABLA_CUITS.INSERT(trs, "EMPRESA DE PRUEBA SA", Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, Fenix_Datos_GT.mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, "30-71234567-1", "", "", Today, "", "", "", "CALLE", "1", "", "", "", "", "", "POSADAS", "3300", 14, Fenix_Datos_GT.mTiposGeneral.TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
                    trs.Commit()
                End Using
            End Using
        End If
        ' The same record goes to the station settings and to mDB, and the per-company settings
        ' are initialised for it.
        ZenlaNix.oConfiguracionLocal.REGISTRO_CUIT = registroCuit
        Fenix_Datos_GT.mDB.REGISTRO_CUIT = registroCuit
        ZenlaNix.oConfiguracionLocalEmpresa.Init(registroCuit)

        Dim menu As New GALBERIX.frmMenu()
        ' MDI mode is taken from the station settings and set before Show.
        menu.IsMdiContainer = ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI
        menu.Show()
        ' DoEvents lets the menu's Load run before the menu is handed to the test.
        Application.DoEvents()
        Return menu
    End Function

    ''' <summary>Closes and disposes every open form but the menu.</summary>
    Private Shared Sub CerrarPantallas(menu As Form)
        ' The list is copied first because Close removes forms from Application.OpenForms. Each
        ' form is also disposed, so no screen outlives its option.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f IsNot menu Then
                f.Close()
                f.Dispose()
            End If
        Next
    End Sub

    <Fact>
    Public Sub Cada_opcion_abre_la_pantalla_que_su_nombre_pide()
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                Dim opciones As New List(Of Tuple(Of ToolStripMenuItem, String)) From {
                    Tuple.Create(menu.ArchivosCotizacionesToolStripMenuItem7, "frmArchivos_tesoreria_cotizaciones"),
                    Tuple.Create(menu.TablaDeBancosToolStripMenuItem, "frmBuscar_tabla_bancos"),
                    Tuple.Create(menu.ArchivosEstablecerFechaContableToolStripMenuItem7, "frmArchivos_establecer_fecha_contable"),
                    Tuple.Create(menu.ArchivosVentasEstadosComprobanteToolStripMenuItem, "frmArchivos_tabla_estados_ventas_facturas"),
                    Tuple.Create(menu.RodadosToolStripMenuItem, "frmArchivos_rodados"),
                    Tuple.Create(menu.FacturacionPresupuestosToolStripMenuItem4, "frmBuscar_ventas_presupuestos1"),
                    Tuple.Create(menu.ListadosDeStockPorAlmacenToolStripMenuItem, "frmListados_movimientos_stock_por_almacen"),
                    Tuple.Create(menu.NuevoMayorDeTesoreriakassabToolStripMenuItem1, "frmListados_movimientos_tesoreria_mayor2"),
                    Tuple.Create(menu.ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem, "frmListados_movimientos_recibos_por_comisionista"),
                    Tuple.Create(menu.ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem, "frmListados_movimientos_compras_tiques_bascula_para_imputacion"),
                    Tuple.Create(menu.ListadosDDJJConvenioToolStripMenuItem7, "frmListados_movimientos_ddjj_iibb_cm"),
                    Tuple.Create(menu.ListadosIVADigitalToolStripMenuItem7, "frmListados_ddjj_iva_digital"),
                    Tuple.Create(menu.AgentesAFIPToolStripMenuItem7, "frmListados_ddjj_agentes_afip"),
                    Tuple.Create(menu.ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7, "frmListados_movimientos_DDJJ_SF160"),
                    Tuple.Create(menu.HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7, "frmHerramientas_auditoria_compras_facturas"),
                    Tuple.Create(menu.CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem, "frmHerramientasTesoreriaCambiarCodigoCuentaTesoreria"),
                    Tuple.Create(menu.CambiarCódigoDeMedioDePagoToolStripMenuItem, "frmHerramientasTesoreriaCambiarCodigoMedioPago"),
                    Tuple.Create(menu.ConsultaAlWebSericeFecredToolStripMenuItem, "frmHerramientas_consultas_WS_MiPyME"),
                    Tuple.Create(menu.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8, "frmArchivos_subir_tablas_por_apareo"),
                    Tuple.Create(menu.GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem, "frmHerramientas_Brimerex_precios_alma_XLS"),
                    Tuple.Create(menu.ImpresoraHASAR2GToolStripMenuItem, "frmHerramientas_impresoras_hasar2G"),
                    Tuple.Create(menu.ReporteSemanalEpsonToolStripMenuItem7, "frmHerramientas_impresoras_fiscales_reporte_semanal_epson"),
                    Tuple.Create(menu.AyudaExtenderLicenciaDeUsoToolStripMenuItem, "frmHabilitacionLicenciaUso")}
                ' The licence expiry is read before any option is clicked, so the loop's end can
                ' check that the licence screen left it unchanged.
                Dim vence = Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE

                For Each o In opciones
                    ' Vistos is cleared per option, so the check and its failure text concern only
                    ' this option's dialogs.
                    respondedor.Vistos.Clear()
                    o.Item1.PerformClick()
                    Application.DoEvents()
                    Dim abiertas = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name).ToList()
                    ' A non-modal screen is still open after the click, while a modal one has
                    ' already been closed by the Respondedor and is found only in Vistos. Either
                    ' counts.
                    Assert.True(abiertas.Contains(o.Item2) OrElse respondedor.Vistos.Contains(o.Item2),
                                o.Item1.Name & " no abrió " & o.Item2 & " (vistas: " & String.Join(", ", respondedor.Vistos) & ")")
                    ' Closing every other screen before the next option keeps a screen opened
                    ' earlier from satisfying a later check.
                    CerrarPantallas(menu)
                Next

                ' The licence screen only asks the remote server; closed, the licence is as it was.
                Assert.Equal(vence, Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE)
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Sin_permiso_del_modulo_la_opcion_no_abre_su_pantalla()
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                ' A user in no group holds no permission.
                Fenix_Datos_GT.mDB.USUARIO = "CAJERO"
                menu.ArchivosCotizacionesToolStripMenuItem7.PerformClick()
                menu.HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7.PerformClick()
                Application.DoEvents()
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is GALBERIX.frmArchivos_tesoreria_cotizaciones OrElse TypeOf f Is GALBERIX.frmHerramientas_auditoria_compras_facturas)
                ' Exactly two refusals are expected, one per click, and the currency quotation
                ' refusal must name its module.
                Assert.Equal(2, respondedor.Mensajes.Where(Function(m) m.Contains("no tiene permiso")).Count())
                Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("COTIZACION DE MONEDAS"))
                CerrarPantallas(menu)
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Establecer_fecha_contable_graba_el_periodo_activo_de_la_empresa()
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                Using f As New GALBERIX.frmArchivos_establecer_fecha_contable()
                    f.Show()
                    f.txtPeriodo.Text = "03/2025"
                    f.cmdAceptar.PerformClick()
                    Assert.False(f.CANCELADO)
                    ' The period is stored as typed, month/year.
                    Assert.Equal("03/2025", Fenix_Datos_GT.oTABLA_CUITS.SELECT_FECHA_CONTABLE(registroCuit))
                End Using

                ' A month that does not exist is refused and the period stays.
                Using f As New GALBERIX.frmArchivos_establecer_fecha_contable()
                    f.Show()
                    ' A new screen must load the stored period.
                    Assert.Equal("03/2025", f.txtPeriodo.Text)
                    ' Month 00 is invalid, so the save is refused, CANCELADO is True and the
                    ' stored period stays 03/2025.
                    f.txtPeriodo.Text = "00/2025"
                    f.cmdAceptar.PerformClick()
                    Assert.True(f.CANCELADO)
                    Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("Período incorrecto."))
                    Assert.Equal("03/2025", Fenix_Datos_GT.oTABLA_CUITS.SELECT_FECHA_CONTABLE(registroCuit))

                    ' An empty period opens every period again.
                    f.txtPeriodo.Text = ""
                    ' The same screen saves again. CANCELADO is not checked here, only that the
                    ' stored period is now empty.
                    f.cmdAceptar.PerformClick()
                    Assert.Equal("", Fenix_Datos_GT.oTABLA_CUITS.SELECT_FECHA_CONTABLE(registroCuit))
                End Using
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Deshacer_recargo_BrimeRex_pone_el_recargo_en_cero_sin_tocar_el_tipo_de_cuenta_corriente()
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                ' Customer 31 starts with account type 1 and a surcharge of 5. After the option
                ' only the surcharge may change, to 0.
                PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, CODIGO_LISTA_PRECIOS, TIPO_CUENTA_CORRIENTE, PORCENTAJE_RECARGO_CTACTE) " &
                                          "VALUES (@R, 31, 'CLIENTE ILIMITADO', 1, 80, '30711111111', 'BELGRANO', 'POSADAS', 914, 2, 1, 1, 5)")
                ' The prompt, answered Yes, promises to leave the account type untouched.
                menu.HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7.PerformClick()
                ' Read back from the table, so the check is on what was written rather than on a
                ' screen.
                Dim cliente = PointOfSaleTests.Leer("SELECT TIPO_CUENTA_CORRIENTE, PORCENTAJE_RECARGO_CTACTE FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @R AND NUMERO = 31").Rows(0)
                Assert.Equal(0D, CDec(cliente("PORCENTAJE_RECARGO_CTACTE")))
                Assert.Equal(1, CInt(cliente("TIPO_CUENTA_CORRIENTE")))
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Estado_de_factura_de_credito_se_actualiza_en_notas_de_credito_y_debito_FCE()
        Using cajero As New PointOfSaleTests.Cajero()
            ' No Respondedor here: the login screen is accepted through the Cajero's action for
            ' frmLogin.
            cajero.Acciones("frmLogin") = Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Aceptar").PerformClick()
            Using menu = MenuDetrasDeLaLicencia()
                ' NOTA DE CREDITO FCE A (110) and NOTA DE DEBITO FCE B (112).
                Dim registros As New List(Of Integer)
                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim trs = cn.BeginTransaction()
                    For Each tipo In {110, 112}
                        ' Each INSERT returns the voucher's record number, kept to find its row on
                        ' the invoicing screen. Both are current-account vouchers, with a gravado
                        ' of 100, IVA of 21 and total of 121.
                        registros.Add(Fenix_Datos_GT.oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(tipo), If(tipo = 110, "A", "B"), 3, tipo, tipo, 10, 1, 80, "30711111111", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 914, "", CInt(Fenix_Datos_GT.mTiposGeneral.CondicionVentaENUM.Cuenta_corriente), 1,
                                                                              importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, tipo_moneda:=CInt(Fenix_Datos_GT.mTiposGeneral.TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test"))
                    Next
                    trs.Commit()
                End Using
                GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
                ' The state picked is the list's first, CONCILIADO.
                cajero.Acciones("frmBuscar_tipo_estado_factura_credito") = Sub(f) PointOfSaleTests.Tecla(f, Keys.F12)
                For Each registro In registros
                    Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
                        frm.Show()
                        ' Single fails unless the record appears exactly once in the grid.
                        Dim fila = frm.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(frm.dgcRegistro.Index).Value) = registro)
                        ' The local number is read from the row because the state is looked up by
                        ' local number and record together.
                        Dim numeroLocal = CByte(fila.Cells(frm.dgcNumero_local.Index).Value)
                        ' The row is made both the current cell's row and the only selected row
                        ' before the option runs.
                        frm.dg.ClearSelection()
                        frm.dg.CurrentCell = fila.Cells(frm.dgcRegistro.Index)
                        fila.Selected = True
                        frm.FCEActualizarEstadoToolStripMenuItem.PerformClick()
                        ' Checked per voucher, so both the credit note and the debit note must be
                        ' updated.
                        Assert.Equal(Fenix_Datos_GT.mTiposGeneral.TiposEstadoFacturasCreditoENUM.CONCILIADO, Fenix_Datos_GT.oVENTAS_FACTURAS.SELECT_TIPO_ESTADO_FACTURA_CREDITO(numeroLocal, registro))
                    End Using
                Next
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Convenio_multilateral_abre_el_listado_del_nodo_para_el_periodo()
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                Using f As New GALBERIX.frmListados_movimientos_ddjj_iibb_cm()
                    f.Show()
                    ' TreeView has no public way to raise NodeMouseDoubleClick, so its protected
                    ' OnNodeMouseDoubleClick is called by reflection with a left double click. The
                    ' node is found by name anywhere in the tree, and Single requires exactly one
                    ' match.
                    Dim dobleClic = Sub(nodo As String)
                                        Dim n = f.tv.Nodes.Find(nodo, True).Single()
                                        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                                            Invoke(f.tv, {New TreeNodeMouseClickEventArgs(n, MouseButtons.Left, 2, 0, 0)})
                                    End Sub

                    ' With a valid period, the retentions node must open its listing, which
                    ' Respondedor sees as a modal form.
                    f.txtPeriodo.Text = "02/2025"
                    dobleClic("NodoRetencionesSufridas")
                    Assert.Contains("frmListados_movimientos_ddjj_iibb_cm_retenciones_sufridas", respondedor.Vistos)

                    ' A wrong period opens nothing.
                    respondedor.Vistos.Clear()
                    ' Month 00 must be refused with a message, and the listing must not open.
                    f.txtPeriodo.Text = "00/2025"
                    dobleClic("NodoRetencionesSufridas")
                    Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("Período incorrecto."))
                    Assert.DoesNotContain("frmListados_movimientos_ddjj_iibb_cm_retenciones_sufridas", respondedor.Vistos)
                End Using
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub IVA_digital_graba_los_archivos_del_libro_en_la_carpeta()
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                ' The output folder lives under the class folder and is created so that generation
                ' can write to it.
                Dim destino = IO.Path.Combine(carpeta, "iva-digital")
                IO.Directory.CreateDirectory(destino)
                Using f As New GALBERIX.frmListados_ddjj_iva_digital()
                    f.Show()
                    f.txtPeriodo.Text = "02/2025"
                    f.txtCarpeta.Text = destino
                    ' Messages are cleared so that the empty check covers only this generation.
                    respondedor.Mensajes.Clear()
                    f.cmdGenerar.PerformClick()
                    Assert.Empty(respondedor.Mensajes)
                    ' A period with no sales leaves out the sales vouchers file.
                    Assert.Equal({"LIBRO_IVA_DIGITAL_VENTAS_ALICUOTAS.TXT", "LIBRO_IVA_DIGITAL_COMPRAS_CBTE.TXT", "LIBRO_IVA_DIGITAL_COMPRAS_ALICUOTAS.TXT"}, f.lstArchivos.Items.Cast(Of String)().ToArray())
                    ' The purchases voucher file must actually be written to the folder, not only
                    ' listed.
                    Assert.True(IO.File.Exists(IO.Path.Combine(destino, "LIBRO_IVA_DIGITAL_COMPRAS_CBTE.TXT")))

                    ' A folder that does not exist writes nothing.
                    f.txtCarpeta.Text = IO.Path.Combine(destino, "no-existe")
                    ' Generation must stop with a message and must not create the missing folder.
                    f.cmdGenerar.PerformClick()
                    Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("La carpeta no existe."))
                    Assert.False(IO.Directory.Exists(IO.Path.Combine(destino, "no-existe")))
                End Using
                menu.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Cierre_X_imprime_el_informe_X_en_la_impresora_fiscal_del_puesto()
        ' The environment variable is set before the menu is built, so it is in place whenever the
        ' fiscal printer code reads it.
        Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_menu"))
        Using respondedor As New Respondedor()
            Using menu = MenuDetrasDeLaLicencia()
                ' No printer configured at the station: the driver can't be had and nothing is printed.
                ZenlaNix.oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Short.MinValue
                ' Only the refusal message is checked in this case; no X report count is read.
                menu.CierreXToolStripMenuItem7.PerformClick()
                Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("No se pudo inicializar el controlador de la impresora fiscal."))

                ' An Epson printer (the stand-in) on port 27: one more X report, the day left open.
                Dim impresora = ImpresoraFiscalSimulada.ControladorFiscal.Obtener("EPSON:27")
                Dim antes = impresora.UltimoX
                ' Type and port are set in the per-company settings after the first click, so the
                ' second click must pick them up.
                ZenlaNix.oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = EvriRex.mDriverIF.TIPO_IMPRESORA_FISCAL_EPSON_DESDE
                ZenlaNix.oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL = 27
                respondedor.Mensajes.Clear()
                menu.CierreXToolStripMenuItem7.PerformClick()
                ' Exactly one more X report, and the process must report completion.
                Assert.Equal(antes + 1, impresora.UltimoX)
                Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("Proceso concluido."))
                ' The driver reference must be cleared once the report is done.
                Assert.Null(EvriRex.mDriverIF.oDriverImpresoraFiscal)
                menu.Close()
            End Using
        End Using
    End Sub

End Class
