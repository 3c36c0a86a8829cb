Partial Class frmPV_Menu
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TiqueToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturasToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemitosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DescargarTablasToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CierreCajaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.DescargarToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CierreZToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TransmitirServidorToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescargarTablasActualizadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizacionTablasToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.VendedoresToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosCajasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerfileslVentasToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsDeVentaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablaFamiliasToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediosDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActividadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListasDePrecioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchviosCotizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivosParametrosSistemaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosVentasConsumidorFinalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturacionPresupuestosToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosFacturaPrespuestoToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExploradorFacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RemitoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosAsientosCostosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosCierresCajaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosCierreZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExplorarCierresZToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosGenerarContraValeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosGTCentralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubdiarioDeTesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosDeMovimientosPorÏtemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CierreXToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasCierreZToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReportesSemanalHASARToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportesSemanalEPSONToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.TransmitirServidorCentralToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresorasHasar2GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresorasHasarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresoraEpsonToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TestMelriliaDriverIFToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasCanceladasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasTerminalDeConsultaDePreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConsultaAlWebSericeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasRecuperaTiqueFiscalToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasRecuperarCAEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.EspecialesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrarStockOmitidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasarACódigoNuméricoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.CorregirÚltimoNúmeroRemitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClientesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrimeRexSRLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasSincronizarParámetrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasRegistrarLocalGTCentralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolsBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALTERINDEXALLREBUILDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguridadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguridadAdministracionUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguridadLoguinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeguridadCambiarContraseniaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaLicenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.NovedadesDeLaVersiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NombreBaseDatosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.VersionBaseDatosToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.UsuarioToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroAlmacenToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LicenciaToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ColaVentasFacturasToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ArchivosParametrosLocalesToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiqueToolStripButton3, Me.ToolStripSeparator7, Me.FacturasToolStripButton2, Me.ToolStripSeparator14, Me.RemitosToolStripButton1, Me.ToolStripSeparator1, Me.DescargarTablasToolStripButton1, Me.ToolStripSeparator3, Me.CierreCajaToolStripButton1, Me.DescargarToolStripSeparator9, Me.CierreZToolStripButton1, Me.ToolStripSeparator12, Me.TransmitirServidorToolStripButton1, Me.ToolStripSeparator11, Me.SalirToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1264, 55)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TiqueToolStripButton3
        '
        Me.TiqueToolStripButton3.Image = My.Resources.Resources.text
        Me.TiqueToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TiqueToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TiqueToolStripButton3.Name = "TiqueToolStripButton3"
        Me.TiqueToolStripButton3.Size = New System.Drawing.Size(108, 52)
        Me.TiqueToolStripButton3.Text = "Tique       F 4"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 55)
        '
        'FacturasToolStripButton2
        '
        Me.FacturasToolStripButton2.Image = My.Resources.Resources.note
        Me.FacturasToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturasToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FacturasToolStripButton2.Name = "FacturasToolStripButton2"
        Me.FacturasToolStripButton2.Size = New System.Drawing.Size(102, 52)
        Me.FacturasToolStripButton2.Text = "&Facturas F5"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 55)
        '
        'RemitosToolStripButton1
        '
        Me.RemitosToolStripButton1.Image = My.Resources.Resources.camion1
        Me.RemitosToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RemitosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemitosToolStripButton1.Name = "RemitosToolStripButton1"
        Me.RemitosToolStripButton1.Size = New System.Drawing.Size(102, 52)
        Me.RemitosToolStripButton1.Text = "&Remitos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 55)
        '
        'DescargarTablasToolStripButton1
        '
        Me.DescargarTablasToolStripButton1.Image = My.Resources.Resources.navigate_down2
        Me.DescargarTablasToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DescargarTablasToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DescargarTablasToolStripButton1.Name = "DescargarTablasToolStripButton1"
        Me.DescargarTablasToolStripButton1.Size = New System.Drawing.Size(196, 52)
        Me.DescargarTablasToolStripButton1.Text = "&Descargar tablas actualizadas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 55)
        '
        'CierreCajaToolStripButton1
        '
        Me.CierreCajaToolStripButton1.Image = My.Resources.Resources.cashier
        Me.CierreCajaToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CierreCajaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CierreCajaToolStripButton1.Name = "CierreCajaToolStripButton1"
        Me.CierreCajaToolStripButton1.Size = New System.Drawing.Size(114, 52)
        Me.CierreCajaToolStripButton1.Text = "&Cierre de caja"
        '
        'DescargarToolStripSeparator9
        '
        Me.DescargarToolStripSeparator9.Name = "DescargarToolStripSeparator9"
        Me.DescargarToolStripSeparator9.Size = New System.Drawing.Size(6, 55)
        '
        'CierreZToolStripButton1
        '
        Me.CierreZToolStripButton1.Image = My.Resources.Resources.Print
        Me.CierreZToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CierreZToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CierreZToolStripButton1.Name = "CierreZToolStripButton1"
        Me.CierreZToolStripButton1.Size = New System.Drawing.Size(117, 52)
        Me.CierreZToolStripButton1.Text = "Cierre Z     F11"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 55)
        '
        'TransmitirServidorToolStripButton1
        '
        Me.TransmitirServidorToolStripButton1.Image = My.Resources.Resources.server_client
        Me.TransmitirServidorToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TransmitirServidorToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TransmitirServidorToolStripButton1.Name = "TransmitirServidorToolStripButton1"
        Me.TransmitirServidorToolStripButton1.Size = New System.Drawing.Size(173, 52)
        Me.TransmitirServidorToolStripButton1.Text = "&Transmitir al servidor F12"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 55)
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.Image = My.Resources.Resources.shell32_28
        Me.SalirToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Size = New System.Drawing.Size(110, 52)
        Me.SalirToolStripButton1.Text = "&Salir               "
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosToolStripMenuItem1, Me.MovimientosToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem2, Me.SeguridadToolStripMenuItem, Me.AyudaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivosToolStripMenuItem1
        '
        Me.ArchivosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DescargarTablasActualizadasToolStripMenuItem, Me.ActualizacionTablasToolStripSeparator9, Me.VendedoresToolStripMenuItem2, Me.ArchivosCajasToolStripMenuItem1, Me.PerfileslVentasToolStripMenuItem2, Me.ToolStripSeparator8, Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.ArchivosParametrosSistemaToolStripMenuItem1, Me.ArchivosParametrosLocalesToolStripMenuItem4, Me.ParametrosToolStripMenuItem, Me.ToolStripSeparator10, Me.SalirToolStripMenuItem})
        Me.ArchivosToolStripMenuItem1.Name = "ArchivosToolStripMenuItem1"
        Me.ArchivosToolStripMenuItem1.Size = New System.Drawing.Size(65, 20)
        Me.ArchivosToolStripMenuItem1.Text = "&Archivos"
        '
        'DescargarTablasActualizadasToolStripMenuItem
        '
        Me.DescargarTablasActualizadasToolStripMenuItem.Image = My.Resources.Resources.navigate_down2
        Me.DescargarTablasActualizadasToolStripMenuItem.Name = "DescargarTablasActualizadasToolStripMenuItem"
        Me.DescargarTablasActualizadasToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.DescargarTablasActualizadasToolStripMenuItem.Text = "&Descargar tabla actualizadas ..."
        '
        'ActualizacionTablasToolStripSeparator9
        '
        Me.ActualizacionTablasToolStripSeparator9.Name = "ActualizacionTablasToolStripSeparator9"
        Me.ActualizacionTablasToolStripSeparator9.Size = New System.Drawing.Size(255, 6)
        '
        'VendedoresToolStripMenuItem2
        '
        Me.VendedoresToolStripMenuItem2.Name = "VendedoresToolStripMenuItem2"
        Me.VendedoresToolStripMenuItem2.Size = New System.Drawing.Size(258, 22)
        Me.VendedoresToolStripMenuItem2.Text = "&Vendedores"
        '
        'ArchivosCajasToolStripMenuItem1
        '
        Me.ArchivosCajasToolStripMenuItem1.Name = "ArchivosCajasToolStripMenuItem1"
        Me.ArchivosCajasToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.ArchivosCajasToolStripMenuItem1.Text = "&Cajas"
        '
        'PerfileslVentasToolStripMenuItem2
        '
        Me.PerfileslVentasToolStripMenuItem2.Name = "PerfileslVentasToolStripMenuItem2"
        Me.PerfileslVentasToolStripMenuItem2.Size = New System.Drawing.Size(258, 22)
        Me.PerfileslVentasToolStripMenuItem2.Text = "&Perfil de ventas"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(255, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientesToolStripMenuItem, Me.ItemsDeVentaToolStripMenuItem1, Me.TablaFamiliasToolStripMenuItem4, Me.MediosDePagoToolStripMenuItem, Me.ActividadesToolStripMenuItem, Me.ListasDePrecioToolStripMenuItem, Me.ArchviosCotizacionesToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.ToolStripMenuItem1.Text = "&Tablas externas"
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        Me.ClientesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ClientesToolStripMenuItem.Text = "&Clientes"
        '
        'ItemsDeVentaToolStripMenuItem1
        '
        Me.ItemsDeVentaToolStripMenuItem1.Name = "ItemsDeVentaToolStripMenuItem1"
        Me.ItemsDeVentaToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.ItemsDeVentaToolStripMenuItem1.Text = "&Items de venta"
        '
        'TablaFamiliasToolStripMenuItem4
        '
        Me.TablaFamiliasToolStripMenuItem4.Name = "TablaFamiliasToolStripMenuItem4"
        Me.TablaFamiliasToolStripMenuItem4.Size = New System.Drawing.Size(208, 22)
        Me.TablaFamiliasToolStripMenuItem4.Text = "&Familia de Items de venta"
        '
        'MediosDePagoToolStripMenuItem
        '
        Me.MediosDePagoToolStripMenuItem.Name = "MediosDePagoToolStripMenuItem"
        Me.MediosDePagoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.MediosDePagoToolStripMenuItem.Text = "&Medios de pago"
        '
        'ActividadesToolStripMenuItem
        '
        Me.ActividadesToolStripMenuItem.Name = "ActividadesToolStripMenuItem"
        Me.ActividadesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ActividadesToolStripMenuItem.Text = "&Actividades"
        '
        'ListasDePrecioToolStripMenuItem
        '
        Me.ListasDePrecioToolStripMenuItem.Name = "ListasDePrecioToolStripMenuItem"
        Me.ListasDePrecioToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ListasDePrecioToolStripMenuItem.Text = "&Listas de precio"
        '
        'ArchviosCotizacionesToolStripMenuItem
        '
        Me.ArchviosCotizacionesToolStripMenuItem.Name = "ArchviosCotizacionesToolStripMenuItem"
        Me.ArchviosCotizacionesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ArchviosCotizacionesToolStripMenuItem.Text = "&Cotizaciones"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(255, 6)
        '
        'ArchivosParametrosSistemaToolStripMenuItem1
        '
        Me.ArchivosParametrosSistemaToolStripMenuItem1.Image = My.Resources.Resources.preferences
        Me.ArchivosParametrosSistemaToolStripMenuItem1.Name = "ArchivosParametrosSistemaToolStripMenuItem1"
        Me.ArchivosParametrosSistemaToolStripMenuItem1.Size = New System.Drawing.Size(258, 22)
        Me.ArchivosParametrosSistemaToolStripMenuItem1.Text = "&Parámetros generales"
        '
        'ParametrosToolStripMenuItem
        '
        Me.ParametrosToolStripMenuItem.Name = "ParametrosToolStripMenuItem"
        Me.ParametrosToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ParametrosToolStripMenuItem.Text = "&Parámetros de punto de venta (PV)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(255, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'MovimientosToolStripMenuItem
        '
        Me.MovimientosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientosVentasConsumidorFinalToolStripMenuItem, Me.ToolStripSeparator25, Me.FacturasToolStripMenuItem1, Me.ToolStripSeparator13, Me.FacturacionPresupuestosToolStripMenuItem4, Me.ToolStripSeparator33, Me.MovimientosFacturaPrespuestoToolStripMenuItem4, Me.ToolStripSeparator20, Me.ExploradorFacturasToolStripMenuItem1, Me.ToolStripSeparator9, Me.RemitoToolStripMenuItem2, Me.ToolStripSeparator15, Me.MovimientosAsientosCostosToolStripMenuItem2, Me.ToolStripSeparator6, Me.MovimientosCierresCajaToolStripMenuItem1, Me.ToolStripSeparator4, Me.MovimientosCierreZToolStripMenuItem1, Me.ToolStripSeparator26, Me.ExplorarCierresZToolStripMenuItem4, Me.ToolStripSeparator17, Me.MovimientosGenerarContraValeToolStripMenuItem, Me.MovimientosGTCentralToolStripMenuItem})
        Me.MovimientosToolStripMenuItem.Name = "MovimientosToolStripMenuItem"
        Me.MovimientosToolStripMenuItem.Size = New System.Drawing.Size(89, 20)
        Me.MovimientosToolStripMenuItem.Text = "&Movimientos"
        '
        'MovimientosVentasConsumidorFinalToolStripMenuItem
        '
        Me.MovimientosVentasConsumidorFinalToolStripMenuItem.Name = "MovimientosVentasConsumidorFinalToolStripMenuItem"
        Me.MovimientosVentasConsumidorFinalToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosVentasConsumidorFinalToolStripMenuItem.Text = "&Ventas consumidor final - F4"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(222, 6)
        '
        'FacturasToolStripMenuItem1
        '
        Me.FacturasToolStripMenuItem1.Name = "FacturasToolStripMenuItem1"
        Me.FacturasToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.FacturasToolStripMenuItem1.Text = "&Facturación - F5"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(222, 6)
        '
        'FacturacionPresupuestosToolStripMenuItem4
        '
        Me.FacturacionPresupuestosToolStripMenuItem4.Name = "FacturacionPresupuestosToolStripMenuItem4"
        Me.FacturacionPresupuestosToolStripMenuItem4.Size = New System.Drawing.Size(225, 22)
        Me.FacturacionPresupuestosToolStripMenuItem4.Text = "Facturación de presupuestos"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(222, 6)
        '
        'MovimientosFacturaPrespuestoToolStripMenuItem4
        '
        Me.MovimientosFacturaPrespuestoToolStripMenuItem4.Name = "MovimientosFacturaPrespuestoToolStripMenuItem4"
        Me.MovimientosFacturaPrespuestoToolStripMenuItem4.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosFacturaPrespuestoToolStripMenuItem4.Text = "Factura de presupuesto - F2"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(222, 6)
        '
        'ExploradorFacturasToolStripMenuItem1
        '
        Me.ExploradorFacturasToolStripMenuItem1.Name = "ExploradorFacturasToolStripMenuItem1"
        Me.ExploradorFacturasToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.ExploradorFacturasToolStripMenuItem1.Text = "Explorar facturas"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(222, 6)
        '
        'RemitoToolStripMenuItem2
        '
        Me.RemitoToolStripMenuItem2.Name = "RemitoToolStripMenuItem2"
        Me.RemitoToolStripMenuItem2.Size = New System.Drawing.Size(225, 22)
        Me.RemitoToolStripMenuItem2.Text = "&Remito"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(222, 6)
        '
        'MovimientosAsientosCostosToolStripMenuItem2
        '
        Me.MovimientosAsientosCostosToolStripMenuItem2.Name = "MovimientosAsientosCostosToolStripMenuItem2"
        Me.MovimientosAsientosCostosToolStripMenuItem2.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosAsientosCostosToolStripMenuItem2.Text = "&Asientos de costo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(222, 6)
        '
        'MovimientosCierresCajaToolStripMenuItem1
        '
        Me.MovimientosCierresCajaToolStripMenuItem1.Name = "MovimientosCierresCajaToolStripMenuItem1"
        Me.MovimientosCierresCajaToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosCierresCajaToolStripMenuItem1.Text = "&Cierre de caja"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(222, 6)
        '
        'MovimientosCierreZToolStripMenuItem1
        '
        Me.MovimientosCierreZToolStripMenuItem1.Name = "MovimientosCierreZToolStripMenuItem1"
        Me.MovimientosCierreZToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosCierreZToolStripMenuItem1.Text = "Cierre Z"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(222, 6)
        '
        'ExplorarCierresZToolStripMenuItem4
        '
        Me.ExplorarCierresZToolStripMenuItem4.Name = "ExplorarCierresZToolStripMenuItem4"
        Me.ExplorarCierresZToolStripMenuItem4.Size = New System.Drawing.Size(225, 22)
        Me.ExplorarCierresZToolStripMenuItem4.Text = "&Explorar Cierres Z"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(222, 6)
        '
        'MovimientosGenerarContraValeToolStripMenuItem
        '
        Me.MovimientosGenerarContraValeToolStripMenuItem.Name = "MovimientosGenerarContraValeToolStripMenuItem"
        Me.MovimientosGenerarContraValeToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosGenerarContraValeToolStripMenuItem.Text = "F9 &Generar contra vale"
        '
        'MovimientosGTCentralToolStripMenuItem
        '
        Me.MovimientosGTCentralToolStripMenuItem.Name = "MovimientosGTCentralToolStripMenuItem"
        Me.MovimientosGTCentralToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.MovimientosGTCentralToolStripMenuItem.Text = "Acceso a GT Central"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TesoreriaToolStripMenuItem, Me.StockToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripMenuItem3.Text = "&Listados"
        '
        'TesoreriaToolStripMenuItem
        '
        Me.TesoreriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubdiarioDeTesoreriaToolStripMenuItem})
        Me.TesoreriaToolStripMenuItem.Name = "TesoreriaToolStripMenuItem"
        Me.TesoreriaToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.TesoreriaToolStripMenuItem.Text = "&Tesoreria"
        '
        'SubdiarioDeTesoreriaToolStripMenuItem
        '
        Me.SubdiarioDeTesoreriaToolStripMenuItem.Name = "SubdiarioDeTesoreriaToolStripMenuItem"
        Me.SubdiarioDeTesoreriaToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SubdiarioDeTesoreriaToolStripMenuItem.Text = "&Subdiario/planilla de tesoreria"
        '
        'StockToolStripMenuItem
        '
        Me.StockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosDeMovimientosPorÏtemToolStripMenuItem})
        Me.StockToolStripMenuItem.Name = "StockToolStripMenuItem"
        Me.StockToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.StockToolStripMenuItem.Text = "&Stock"
        '
        'ListadosDeMovimientosPorÏtemToolStripMenuItem
        '
        Me.ListadosDeMovimientosPorÏtemToolStripMenuItem.Name = "ListadosDeMovimientosPorÏtemToolStripMenuItem"
        Me.ListadosDeMovimientosPorÏtemToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.ListadosDeMovimientosPorÏtemToolStripMenuItem.Text = "&Listados de movimientos por Ïtem"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CierreXToolStripMenuItem4, Me.HerramientasCierreZToolStripMenuItem4, Me.ToolStripSeparator30, Me.ReportesSemanalHASARToolStripMenuItem4, Me.ReportesSemanalEPSONToolStripMenuItem4, Me.ToolStripSeparator16, Me.TransmitirServidorCentralToolStripMenuItem6, Me.ToolStripSeparator27, Me.ImpresorasHasar2GToolStripMenuItem, Me.ToolStripSeparator29, Me.ImpresorasHasarToolStripMenuItem, Me.ImpresoraEpsonToolStripMenuItem4, Me.ToolStripSeparator18, Me.TestMelriliaDriverIFToolStripMenuItem7, Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem, Me.HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem, Me.ToolStripSeparator19, Me.HerramientasVentasCanceladasToolStripMenuItem, Me.ToolStripSeparator23, Me.HerramientasTerminalDeConsultaDePreciosToolStripMenuItem, Me.ToolStripSeparator24, Me.ConsultaAlWebSericeToolStripMenuItem, Me.ToolStripSeparator34, Me.HerramientasRecuperaTiqueFiscalToolStripMenuItem4, Me.HerramientasRecuperarCAEToolStripMenuItem, Me.ToolStripSeparator31, Me.EspecialesToolStripMenuItem1, Me.ToolStripSeparator32, Me.ClientesToolStripMenuItem1, Me.ToolStripSeparator22, Me.HerramientasSincronizarParámetrosToolStripMenuItem, Me.HerramientasRegistrarLocalGTCentralToolStripMenuItem, Me.ToolStripSeparator36, Me.ToolsBaseDeDatosToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(90, 20)
        Me.ToolStripMenuItem2.Text = "&Herramientas"
        '
        'CierreXToolStripMenuItem4
        '
        Me.CierreXToolStripMenuItem4.Name = "CierreXToolStripMenuItem4"
        Me.CierreXToolStripMenuItem4.Size = New System.Drawing.Size(362, 22)
        Me.CierreXToolStripMenuItem4.Text = "Cierre X"
        '
        'HerramientasCierreZToolStripMenuItem4
        '
        Me.HerramientasCierreZToolStripMenuItem4.Name = "HerramientasCierreZToolStripMenuItem4"
        Me.HerramientasCierreZToolStripMenuItem4.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasCierreZToolStripMenuItem4.Text = "Cierre Z"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(359, 6)
        '
        'ReportesSemanalHASARToolStripMenuItem4
        '
        Me.ReportesSemanalHASARToolStripMenuItem4.Name = "ReportesSemanalHASARToolStripMenuItem4"
        Me.ReportesSemanalHASARToolStripMenuItem4.Size = New System.Drawing.Size(362, 22)
        Me.ReportesSemanalHASARToolStripMenuItem4.Text = "Reporte semanal Impresora Fiscal HASAR"
        '
        'ReportesSemanalEPSONToolStripMenuItem4
        '
        Me.ReportesSemanalEPSONToolStripMenuItem4.Name = "ReportesSemanalEPSONToolStripMenuItem4"
        Me.ReportesSemanalEPSONToolStripMenuItem4.Size = New System.Drawing.Size(362, 22)
        Me.ReportesSemanalEPSONToolStripMenuItem4.Text = "Reporte semanal Impresora Fiscal EPSON"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(359, 6)
        '
        'TransmitirServidorCentralToolStripMenuItem6
        '
        Me.TransmitirServidorCentralToolStripMenuItem6.Name = "TransmitirServidorCentralToolStripMenuItem6"
        Me.TransmitirServidorCentralToolStripMenuItem6.Size = New System.Drawing.Size(362, 22)
        Me.TransmitirServidorCentralToolStripMenuItem6.Text = "&Transmitir al Servidor Central"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(359, 6)
        '
        'ImpresorasHasar2GToolStripMenuItem
        '
        Me.ImpresorasHasar2GToolStripMenuItem.Name = "ImpresorasHasar2GToolStripMenuItem"
        Me.ImpresorasHasar2GToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ImpresorasHasar2GToolStripMenuItem.Text = "&Impresora HASAR 2G"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(359, 6)
        '
        'ImpresorasHasarToolStripMenuItem
        '
        Me.ImpresorasHasarToolStripMenuItem.Name = "ImpresorasHasarToolStripMenuItem"
        Me.ImpresorasHasarToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ImpresorasHasarToolStripMenuItem.Text = "&Impresora HASAR"
        '
        'ImpresoraEpsonToolStripMenuItem4
        '
        Me.ImpresoraEpsonToolStripMenuItem4.Name = "ImpresoraEpsonToolStripMenuItem4"
        Me.ImpresoraEpsonToolStripMenuItem4.Size = New System.Drawing.Size(362, 22)
        Me.ImpresoraEpsonToolStripMenuItem4.Text = "Impresora EPSON"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(359, 6)
        '
        'TestMelriliaDriverIFToolStripMenuItem7
        '
        Me.TestMelriliaDriverIFToolStripMenuItem7.Name = "TestMelriliaDriverIFToolStripMenuItem7"
        Me.TestMelriliaDriverIFToolStripMenuItem7.Size = New System.Drawing.Size(362, 22)
        Me.TestMelriliaDriverIFToolStripMenuItem7.Text = "Test de Impresora fiscal Fénix Driver IF"
        '
        'HerramientasCambiarLaBaseDeDatosToolStripMenuItem
        '
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Name = "HerramientasCambiarLaBaseDeDatosToolStripMenuItem"
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(359, 6)
        '
        'HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem
        '
        Me.HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem.Name = "HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem"
        Me.HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasControlDeCorrelatividadDeComprobantesToolStripMenuItem.Text = "&Control de correlatividad de comprobantes de venta"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(359, 6)
        '
        'HerramientasVentasCanceladasToolStripMenuItem
        '
        Me.HerramientasVentasCanceladasToolStripMenuItem.Name = "HerramientasVentasCanceladasToolStripMenuItem"
        Me.HerramientasVentasCanceladasToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasVentasCanceladasToolStripMenuItem.Text = "&Ventas canceladas"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(359, 6)
        '
        'HerramientasTerminalDeConsultaDePreciosToolStripMenuItem
        '
        Me.HerramientasTerminalDeConsultaDePreciosToolStripMenuItem.Name = "HerramientasTerminalDeConsultaDePreciosToolStripMenuItem"
        Me.HerramientasTerminalDeConsultaDePreciosToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasTerminalDeConsultaDePreciosToolStripMenuItem.Text = "Terminal de consulta de precios"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(359, 6)
        '
        'ConsultaAlWebSericeToolStripMenuItem
        '
        Me.ConsultaAlWebSericeToolStripMenuItem.Image = My.Resources.Resources.Net02
        Me.ConsultaAlWebSericeToolStripMenuItem.Name = "ConsultaAlWebSericeToolStripMenuItem"
        Me.ConsultaAlWebSericeToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ConsultaAlWebSericeToolStripMenuItem.Text = "Consultas al Web Serice"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(359, 6)
        '
        'HerramientasRecuperaTiqueFiscalToolStripMenuItem4
        '
        Me.HerramientasRecuperaTiqueFiscalToolStripMenuItem4.Image = My.Resources.Resources.redo
        Me.HerramientasRecuperaTiqueFiscalToolStripMenuItem4.Name = "HerramientasRecuperaTiqueFiscalToolStripMenuItem4"
        Me.HerramientasRecuperaTiqueFiscalToolStripMenuItem4.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasRecuperaTiqueFiscalToolStripMenuItem4.Text = "&Recuperar comprobante fiscal en cola"
        '
        'HerramientasRecuperarCAEToolStripMenuItem
        '
        Me.HerramientasRecuperarCAEToolStripMenuItem.Image = My.Resources.Resources.redo
        Me.HerramientasRecuperarCAEToolStripMenuItem.Name = "HerramientasRecuperarCAEToolStripMenuItem"
        Me.HerramientasRecuperarCAEToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasRecuperarCAEToolStripMenuItem.Text = "&Recuperar factura electrónica en cola"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(359, 6)
        '
        'EspecialesToolStripMenuItem1
        '
        Me.EspecialesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrarStockOmitidoToolStripMenuItem, Me.PasarACódigoNuméricoToolStripMenuItem1, Me.ToolStripSeparator35, Me.CorregirÚltimoNúmeroRemitoToolStripMenuItem})
        Me.EspecialesToolStripMenuItem1.Name = "EspecialesToolStripMenuItem1"
        Me.EspecialesToolStripMenuItem1.Size = New System.Drawing.Size(362, 22)
        Me.EspecialesToolStripMenuItem1.Text = "Especiales"
        '
        'RegistrarStockOmitidoToolStripMenuItem
        '
        Me.RegistrarStockOmitidoToolStripMenuItem.Name = "RegistrarStockOmitidoToolStripMenuItem"
        Me.RegistrarStockOmitidoToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.RegistrarStockOmitidoToolStripMenuItem.Text = "Registrar stock omitido"
        '
        'PasarACódigoNuméricoToolStripMenuItem1
        '
        Me.PasarACódigoNuméricoToolStripMenuItem1.Name = "PasarACódigoNuméricoToolStripMenuItem1"
        Me.PasarACódigoNuméricoToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        Me.PasarACódigoNuméricoToolStripMenuItem1.Text = "Pasar a código numérico"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(235, 6)
        '
        'CorregirÚltimoNúmeroRemitoToolStripMenuItem
        '
        Me.CorregirÚltimoNúmeroRemitoToolStripMenuItem.Name = "CorregirÚltimoNúmeroRemitoToolStripMenuItem"
        Me.CorregirÚltimoNúmeroRemitoToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.CorregirÚltimoNúmeroRemitoToolStripMenuItem.Text = "Corregir último número remito"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(359, 6)
        '
        'ClientesToolStripMenuItem1
        '
        Me.ClientesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrimeRexSRLToolStripMenuItem})
        Me.ClientesToolStripMenuItem1.Name = "ClientesToolStripMenuItem1"
        Me.ClientesToolStripMenuItem1.Size = New System.Drawing.Size(362, 22)
        Me.ClientesToolStripMenuItem1.Text = "Por empresa"
        '
        'BrimeRexSRLToolStripMenuItem
        '
        Me.BrimeRexSRLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem})
        Me.BrimeRexSRLToolStripMenuItem.Name = "BrimeRexSRLToolStripMenuItem"
        Me.BrimeRexSRLToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.BrimeRexSRLToolStripMenuItem.Text = "BrimeRex SRL"
        '
        'HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem
        '
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem.Name = "HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem"
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem.Text = "Establecer nuevo perfil de seguridad"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(359, 6)
        '
        'HerramientasSincronizarParámetrosToolStripMenuItem
        '
        Me.HerramientasSincronizarParámetrosToolStripMenuItem.Name = "HerramientasSincronizarParámetrosToolStripMenuItem"
        Me.HerramientasSincronizarParámetrosToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasSincronizarParámetrosToolStripMenuItem.Text = "Actualizar parámetros Longitud PLU Etc desde servidor"
        '
        'HerramientasRegistrarLocalGTCentralToolStripMenuItem
        '
        Me.HerramientasRegistrarLocalGTCentralToolStripMenuItem.Name = "HerramientasRegistrarLocalGTCentralToolStripMenuItem"
        Me.HerramientasRegistrarLocalGTCentralToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.HerramientasRegistrarLocalGTCentralToolStripMenuItem.Text = "Registrar este local en GT central"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(359, 6)
        '
        'ToolsBaseDeDatosToolStripMenuItem
        '
        Me.ToolsBaseDeDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ALTERINDEXALLREBUILDToolStripMenuItem})
        Me.ToolsBaseDeDatosToolStripMenuItem.Name = "ToolsBaseDeDatosToolStripMenuItem"
        Me.ToolsBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(362, 22)
        Me.ToolsBaseDeDatosToolStripMenuItem.Text = "Tools Base de Datos"
        '
        'ALTERINDEXALLREBUILDToolStripMenuItem
        '
        Me.ALTERINDEXALLREBUILDToolStripMenuItem.Name = "ALTERINDEXALLREBUILDToolStripMenuItem"
        Me.ALTERINDEXALLREBUILDToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ALTERINDEXALLREBUILDToolStripMenuItem.Text = "ALTER INDEX ALL REBUILD"
        '
        'SeguridadToolStripMenuItem
        '
        Me.SeguridadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeguridadAdministracionUsuariosToolStripMenuItem, Me.SeguridadLoguinToolStripMenuItem, Me.ToolStripSeparator21, Me.SeguridadCambiarContraseniaToolStripMenuItem})
        Me.SeguridadToolStripMenuItem.Name = "SeguridadToolStripMenuItem"
        Me.SeguridadToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.SeguridadToolStripMenuItem.Text = "&Seguridad"
        '
        'SeguridadAdministracionUsuariosToolStripMenuItem
        '
        Me.SeguridadAdministracionUsuariosToolStripMenuItem.Name = "SeguridadAdministracionUsuariosToolStripMenuItem"
        Me.SeguridadAdministracionUsuariosToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SeguridadAdministracionUsuariosToolStripMenuItem.Text = "&Administración de Usuarios"
        '
        'SeguridadLoguinToolStripMenuItem
        '
        Me.SeguridadLoguinToolStripMenuItem.Name = "SeguridadLoguinToolStripMenuItem"
        Me.SeguridadLoguinToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SeguridadLoguinToolStripMenuItem.Text = "Login"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(216, 6)
        '
        'SeguridadCambiarContraseniaToolStripMenuItem
        '
        Me.SeguridadCambiarContraseniaToolStripMenuItem.Name = "SeguridadCambiarContraseniaToolStripMenuItem"
        Me.SeguridadCambiarContraseniaToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SeguridadCambiarContraseniaToolStripMenuItem.Text = "&Cambiar contraseña"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaLicenciaToolStripMenuItem, Me.ToolStripSeparator28, Me.NovedadesDeLaVersiónToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.AyudaToolStripMenuItem.Text = "&Ayuda"
        '
        'AyudaLicenciaToolStripMenuItem
        '
        Me.AyudaLicenciaToolStripMenuItem.Name = "AyudaLicenciaToolStripMenuItem"
        Me.AyudaLicenciaToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.AyudaLicenciaToolStripMenuItem.Text = "&Licencia"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(243, 6)
        '
        'NovedadesDeLaVersiónToolStripMenuItem
        '
        Me.NovedadesDeLaVersiónToolStripMenuItem.Name = "NovedadesDeLaVersiónToolStripMenuItem"
        Me.NovedadesDeLaVersiónToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.NovedadesDeLaVersiónToolStripMenuItem.Text = "&Novedades en línea de la versión"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VERIFICAR_HARDKeyToolStripStatusLabel2, Me.ToolStripStatusLabel2, Me.NombreBaseDatosToolStripStatusLabel2, Me.VersionBaseDatosToolStripStatusLabel3, Me.UsuarioToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.NumeroAlmacenToolStripStatusLabel4, Me.ToolStripStatusLabel3, Me.NumeroCajaToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.LicenciaToolStripStatusLabel3, Me.ColaVentasFacturasToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 638)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.StatusStrip1.TabIndex = 10101
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'VERIFICAR_HARDKeyToolStripStatusLabel2
        '
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2.Image = My.Resources.Resources.lock2
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2.Name = "VERIFICAR_HARDKeyToolStripStatusLabel2"
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2.Size = New System.Drawing.Size(16, 19)
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(99, 19)
        Me.ToolStripStatusLabel2.Text = "BASE DE DATOS: "
        '
        'NombreBaseDatosToolStripStatusLabel2
        '
        Me.NombreBaseDatosToolStripStatusLabel2.BackColor = System.Drawing.Color.White
        Me.NombreBaseDatosToolStripStatusLabel2.Name = "NombreBaseDatosToolStripStatusLabel2"
        Me.NombreBaseDatosToolStripStatusLabel2.Size = New System.Drawing.Size(21, 19)
        Me.NombreBaseDatosToolStripStatusLabel2.Text = "GT"
        Me.NombreBaseDatosToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VersionBaseDatosToolStripStatusLabel3
        '
        Me.VersionBaseDatosToolStripStatusLabel3.BackColor = System.Drawing.Color.White
        Me.VersionBaseDatosToolStripStatusLabel3.Name = "VersionBaseDatosToolStripStatusLabel3"
        Me.VersionBaseDatosToolStripStatusLabel3.Size = New System.Drawing.Size(48, 19)
        Me.VersionBaseDatosToolStripStatusLabel3.Text = "VER: 1.0"
        Me.VersionBaseDatosToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UsuarioToolStripStatusLabel
        '
        Me.UsuarioToolStripStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.UsuarioToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.UsuarioToolStripStatusLabel.Name = "UsuarioToolStripStatusLabel"
        Me.UsuarioToolStripStatusLabel.Size = New System.Drawing.Size(60, 19)
        Me.UsuarioToolStripStatusLabel.Text = "USUARIO"
        Me.UsuarioToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(107, 19)
        Me.ToolStripStatusLabel1.Text = "Nº DE ALMACEN: "
        '
        'NumeroAlmacenToolStripStatusLabel4
        '
        Me.NumeroAlmacenToolStripStatusLabel4.Name = "NumeroAlmacenToolStripStatusLabel4"
        Me.NumeroAlmacenToolStripStatusLabel4.Size = New System.Drawing.Size(31, 19)
        Me.NumeroAlmacenToolStripStatusLabel4.Text = "0000"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(80, 19)
        Me.ToolStripStatusLabel3.Text = "Nº DE CAJA: "
        '
        'NumeroCajaToolStripStatusLabel3
        '
        Me.NumeroCajaToolStripStatusLabel3.Name = "NumeroCajaToolStripStatusLabel3"
        Me.NumeroCajaToolStripStatusLabel3.Size = New System.Drawing.Size(31, 19)
        Me.NumeroCajaToolStripStatusLabel3.Text = "0000"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(65, 19)
        Me.ToolStripStatusLabel4.Text = "LICENCIA:"
        '
        'LicenciaToolStripStatusLabel3
        '
        Me.LicenciaToolStripStatusLabel3.BackColor = System.Drawing.Color.White
        Me.LicenciaToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.LicenciaToolStripStatusLabel3.Name = "LicenciaToolStripStatusLabel3"
        Me.LicenciaToolStripStatusLabel3.Size = New System.Drawing.Size(69, 19)
        Me.LicenciaToolStripStatusLabel3.Text = "00/00/0000"
        '
        'ColaVentasFacturasToolStripStatusLabel5
        '
        Me.ColaVentasFacturasToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ColaVentasFacturasToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ColaVentasFacturasToolStripStatusLabel5.Image = My.Resources.Resources.Alert33
        Me.ColaVentasFacturasToolStripStatusLabel5.Name = "ColaVentasFacturasToolStripStatusLabel5"
        Me.ColaVentasFacturasToolStripStatusLabel5.Size = New System.Drawing.Size(148, 20)
        Me.ColaVentasFacturasToolStripStatusLabel5.Text = "Atención del usuario !!!"
        Me.ColaVentasFacturasToolStripStatusLabel5.Visible = False
        '
        'ArchivosParametrosLocalesToolStripMenuItem4
        '
        Me.ArchivosParametrosLocalesToolStripMenuItem4.Name = "ArchivosParametrosLocalesToolStripMenuItem4"
        Me.ArchivosParametrosLocalesToolStripMenuItem4.Size = New System.Drawing.Size(258, 22)
        Me.ArchivosParametrosLocalesToolStripMenuItem4.Text = "Parámetros locales"
        '
        'frmPV_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 662)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmPV_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Fénix Gestión Total (GT) - Punto de Venta Consumidor Final"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
