' frmMenu has no designer InitializeComponent: this builds the controls that frmMenu's designer files declare
' into the main menu tree, the toolbar and the status bar. Texts come from the control names, the permission
' strings their handlers check and the point-of-sale menu's own texts. A first-level entry's Tag names the
' module it belongs to (OcultarOpciones/MostrarModulo); an empty Tag shows it for every module.
Partial Class frmMenu

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components such as ImageList1 are released only on an explicit Dispose, not when
            ' disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.EmpresaToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.UsuarioToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuPrincipalStrip = New System.Windows.Forms.MenuStrip()
        Me.ArchivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosVentasItemsVentaToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosListasFacturacionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosParametrosGeneralesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosSalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosVentasFacturasPorListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosStockToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosTesoreriaOrdenesPagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosVentasClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosVentasItemsVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosVentasResumenDeudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosVentasResumenCuentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosVentasFacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosVentasFacturasPorItemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosVentasLibroIVAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosVentasLibroVentasMonotributistasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosArchivosProveedoresToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosComprasArchivosConceptos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosComprasResumenDeudaProveedoresToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosComprasResumenCuentaProveedoresToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosCompraFacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosComprasLibroIVAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosTesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosTesoreriaCuentasTesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosTesoreriaMayoresToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosTesoreriaChequesTercerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosTesoreriaChequesPropiosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosDDJJIngresosBrutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosIVAF2002ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosHerramientaNumeracionHojasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaAlWebSericeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecuperarCAEPendienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaOnLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlDeVersionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.AyudaDescargarActualizaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaUltimaVersionToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ClientesToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItemsVentaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturacionToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecibosToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.OrdenesPagoToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprobantesCompraToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ComprobantesCompraSeparadorToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosRegimenInformativoRG3685ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.Movimientos_ventas_facturacion_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosComprasSeparadorToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosArchivosFamiliasItemsVentaToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosListasPreciosToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguridadAdministracionDeUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeguridadLoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.AyudaLicenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.Movimientos_ventas_remitosToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosTransportistasToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemitosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ArchivosVendedoresToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosTesoreriaRecibosXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosTesoreriaToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivosActividadesToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasComandosImpresoraFiscalToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosFaltantesStockMayorizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ErroresParametrosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Listados_movimientos_remitos_sin_facturarToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosVentasClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListadosVentasRecibosXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosComprasOrdenesPagoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosVentasRemitosToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosComprasRecepcionToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.Movimientos_ventas_tiquetZToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MiEstudioContableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosCierreCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosPresupuestosVentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CirreDeCajacajeroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosPedidosVentaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosPedidosPendientesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosYerbaMateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosYerbaMateCuadrillerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosYerbaMateChacrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosYerbaMateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosYerbaMateMateriaPrimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateResumenDeCuentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateTiquesDeBásculaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosYerbaMateBásculasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosContabilidadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosContabilidadCuentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosContabilidadImputacionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosComprasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosComprasProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosComprasConceptosGastosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosContabilidadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosArchivoAsientosXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosComprasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosComprasComprobantesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosStockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosStockAsientosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosTesoreriaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosTesoreriaAsientosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosTesoreriaConciliacionBancariaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosTesoreriaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosCuentasTesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosCostosProduccionToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosCostosProduccionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosAsientosDeCostoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivosCostosProduccionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosCostosCuentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosCostosCentrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosComprasOrdenesDeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ListadosMovimientosCostosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripRegimenesRetencionPercepcionSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosArchivosCostosCuentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosArchivosCentrosCostosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosStockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosStockAlmacenesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NombreBaseDatosToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosCajasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosMediosPagoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosSupermercadosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosGenerarArchivosItegraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosSupermercadosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosComprasRecepcionCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosStockPorCodigoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator57 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosProduccionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosProduccionOrdenesProduccionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosVentasRemitosPorItemToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InicializacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasarCódigosAlfanumericoANuméricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosStockPorItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InicializarDiarioDeTesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasOtrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasDepurarClientesNoUtilizadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosSupermercadosToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValesDeCréditoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosSupermercadosEtiquetasProductoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionBaseDatosToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator64 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraHASARToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator65 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasVentasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasVentasUnificarCódigosDeItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator66 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator67 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator68 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasCambioDeTipoInternoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresoraEpsonToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosEstadisticasVentasIngresosToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosVentasActualizacionPreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator72 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator75 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeguridadCambiarContraseñaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MelriliaSerialPortDriverToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosProduccionToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosProduccionPRMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator61 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator73 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlanillaDeSaldosCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator77 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator79 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator80 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosArchivosListasPreciosItemToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator74 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator69 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator71 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator78 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator81 = New System.Windows.Forms.ToolStripSeparator()
        Me.NovedadesDeLaVersiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ReporteSemanalHasarToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator82 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosDDJJConvenioToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator63 = New System.Windows.Forms.ToolStripSeparator()
        Me.CierreXToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresoraHASAR2GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaAlWebSericeFecredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator83 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivosVentasEstadosComprobanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RodadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosCotizacionesToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator85 = New System.Windows.Forms.ToolStripSeparator()
        Me.OtrosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator86 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgentesAFIPToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosIVADigitalToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator70 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator87 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarCertificadoDigitalX509ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarPedidocsrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConvertirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator88 = New System.Windows.Forms.ToolStripSeparator()
        Me.PorEmpresasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrimeRexToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OBLARIOToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoMayorDeTesoreriakassabToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosEstablecerFechaContableToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesoreriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarCódigoDeMedioDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator60 = New System.Windows.Forms.ToolStripSeparator()
        Me.FacturacionPresupuestosToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator62 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.DDJJ_DGR_SF160ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator84 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablaDeBancosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosDeStockPorAlmacenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator89 = New System.Windows.Forms.ToolStripSeparator()
        Me.MovimientosPedidosDesdeAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator90 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator91 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReporteSemanalEpsonToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator92 = New System.Windows.Forms.ToolStripSeparator()
        Me.TestMelriliaDriverIFToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator93 = New System.Windows.Forms.ToolStripSeparator()
        Me.CajaConsumidorFinalToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroAlmacenToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NumeroCajaToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CTRLALTNSToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CTRLALTINIToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.AyudaExtenderLicenciaDeUsoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator94 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.LicenciaToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PuntoVentaConsumidorFinalToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator95 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasRecuperarComprobanteFiscalToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator96 = New System.Windows.Forms.ToolStripSeparator()
        Me.PresupuestosToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator97 = New System.Windows.Forms.ToolStripSeparator()
        Me.ColaVentasFacturasToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HerramientasVentasControlCorrelatividadToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator99 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasVentasVentasCanceladasToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasVentasVentasPorItemToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator76 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolsBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasAlterIndexAllRebuildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeControlStockDiarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator98 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosParametrosLocalesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator100 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WelrazoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.JalnevikTalrefenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasFingerprintToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchviosYerbaMateOperadoresProductorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator101 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarProductosDesdeCsvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator103 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator102 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosGenerarArchivosQendraDeSystelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator104 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosStockValorizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JalnevikDiegoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrincipalStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipalStrip
        '
        Me.MenuPrincipalStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosToolStripMenuItem, Me.MovimientosToolStripMenuItem, Me.ListadosToolStripMenuItem, Me.HerramientasToolStripMenuItem, Me.ToolStripMenuItem5, Me.AyudaToolStripMenuItem})
        Me.MenuPrincipalStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipalStrip.Name = "MenuPrincipalStrip"
        Me.MenuPrincipalStrip.Size = New System.Drawing.Size(1264, 24)
        Me.MenuPrincipalStrip.TabIndex = 0
        Me.MenuPrincipalStrip.Text = "MenuPrincipalStrip"
        '
        'ArchivosToolStripMenuItem
        '
        Me.ArchivosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripSeparator1, Me.ArchivosComprasToolStripMenuItem1, Me.ArchivosStockToolStripMenuItem1, Me.ArchivosTesoreriaToolStripMenuItem1, Me.ArchivosContabilidadToolStripMenuItem1, Me.ArchivosCostosProduccionToolStripMenuItem2, Me.ArchivosYerbaMateToolStripMenuItem1, Me.ToolStripSeparator11, Me.ArchivosSupermercadosToolStripMenuItem2, Me.ToolStripSeparator55, Me.ArchivosParametrosGeneralesToolStripMenuItem, Me.ArchivosParametrosLocalesToolStripMenuItem1, Me.ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7, Me.ToolStripSeparator100, Me.ArchivosSalirToolStripMenuItem})
        Me.ArchivosToolStripMenuItem.Name = "ArchivosToolStripMenuItem"
        Me.ArchivosToolStripMenuItem.Text = "&Archivos"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosVentasClientesToolStripMenuItem, Me.ArchivosVentasItemsVentaToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ArchivosVentasActualizacionPreciosToolStripMenuItem, Me.ToolStripSeparator7, Me.ArchivosListasPreciosToolStripMenuItem5, Me.ArchivosListasFacturacionToolStripMenuItem1, Me.ToolStripSeparator19, Me.ArchivosVendedoresToolStripMenuItem6, Me.ArchivosTransportistasToolStripMenuItem6, Me.ArchivosActividadesToolStripMenuItem6, Me.ToolStripSeparator6, Me.ArchivosVentasEstadosComprobanteToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "&Ventas"
        Me.ToolStripMenuItem6.Tag = "VENTAS"
        '
        'ArchivosVentasClientesToolStripMenuItem
        '
        Me.ArchivosVentasClientesToolStripMenuItem.Name = "ArchivosVentasClientesToolStripMenuItem"
        Me.ArchivosVentasClientesToolStripMenuItem.Text = "&Clientes"
        '
        'ArchivosVentasItemsVentaToolStripMenuItem3
        '
        Me.ArchivosVentasItemsVentaToolStripMenuItem3.Name = "ArchivosVentasItemsVentaToolStripMenuItem3"
        Me.ArchivosVentasItemsVentaToolStripMenuItem3.Text = "&Items de venta"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "&Familias de items"
        '
        'ArchivosVentasActualizacionPreciosToolStripMenuItem
        '
        Me.ArchivosVentasActualizacionPreciosToolStripMenuItem.Name = "ArchivosVentasActualizacionPreciosToolStripMenuItem"
        Me.ArchivosVentasActualizacionPreciosToolStripMenuItem.Text = "&Actualización de precios"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'ArchivosListasPreciosToolStripMenuItem5
        '
        Me.ArchivosListasPreciosToolStripMenuItem5.Name = "ArchivosListasPreciosToolStripMenuItem5"
        Me.ArchivosListasPreciosToolStripMenuItem5.Text = "&Listas de precios"
        '
        'ArchivosListasFacturacionToolStripMenuItem1
        '
        Me.ArchivosListasFacturacionToolStripMenuItem1.Name = "ArchivosListasFacturacionToolStripMenuItem1"
        Me.ArchivosListasFacturacionToolStripMenuItem1.Text = "Listas de &facturación"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        '
        'ArchivosVendedoresToolStripMenuItem6
        '
        Me.ArchivosVendedoresToolStripMenuItem6.Name = "ArchivosVendedoresToolStripMenuItem6"
        Me.ArchivosVendedoresToolStripMenuItem6.Text = "V&endedores"
        '
        'ArchivosTransportistasToolStripMenuItem6
        '
        Me.ArchivosTransportistasToolStripMenuItem6.Name = "ArchivosTransportistasToolStripMenuItem6"
        Me.ArchivosTransportistasToolStripMenuItem6.Text = "&Transportistas"
        '
        'ArchivosActividadesToolStripMenuItem6
        '
        Me.ArchivosActividadesToolStripMenuItem6.Name = "ArchivosActividadesToolStripMenuItem6"
        Me.ArchivosActividadesToolStripMenuItem6.Text = "Ac&tividades"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ArchivosVentasEstadosComprobanteToolStripMenuItem
        '
        Me.ArchivosVentasEstadosComprobanteToolStripMenuItem.Name = "ArchivosVentasEstadosComprobanteToolStripMenuItem"
        Me.ArchivosVentasEstadosComprobanteToolStripMenuItem.Text = "E&stados de comprobante"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Tag = "COMPRAS"
        '
        'ArchivosComprasToolStripMenuItem1
        '
        Me.ArchivosComprasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosComprasProveedoresToolStripMenuItem, Me.ArchivosComprasConceptosGastosToolStripMenuItem, Me.ToolStripRegimenesRetencionPercepcionSeparator11, Me.ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem})
        Me.ArchivosComprasToolStripMenuItem1.Name = "ArchivosComprasToolStripMenuItem1"
        Me.ArchivosComprasToolStripMenuItem1.Text = "&Compras"
        Me.ArchivosComprasToolStripMenuItem1.Tag = "COMPRAS"
        '
        'ArchivosComprasProveedoresToolStripMenuItem
        '
        Me.ArchivosComprasProveedoresToolStripMenuItem.Name = "ArchivosComprasProveedoresToolStripMenuItem"
        Me.ArchivosComprasProveedoresToolStripMenuItem.Text = "&Proveedores"
        '
        'ArchivosComprasConceptosGastosToolStripMenuItem
        '
        Me.ArchivosComprasConceptosGastosToolStripMenuItem.Name = "ArchivosComprasConceptosGastosToolStripMenuItem"
        Me.ArchivosComprasConceptosGastosToolStripMenuItem.Text = "&Conceptos de gasto"
        '
        'ToolStripRegimenesRetencionPercepcionSeparator11
        '
        Me.ToolStripRegimenesRetencionPercepcionSeparator11.Name = "ToolStripRegimenesRetencionPercepcionSeparator11"
        '
        'ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem
        '
        Me.ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem.Name = "ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem"
        Me.ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem.Text = "&Regímenes de percepción de IVA"
        '
        'ArchivosStockToolStripMenuItem1
        '
        Me.ArchivosStockToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosStockAlmacenesToolStripMenuItem})
        Me.ArchivosStockToolStripMenuItem1.Name = "ArchivosStockToolStripMenuItem1"
        Me.ArchivosStockToolStripMenuItem1.Text = "&Stock"
        Me.ArchivosStockToolStripMenuItem1.Tag = "STOCK"
        '
        'ArchivosStockAlmacenesToolStripMenuItem
        '
        Me.ArchivosStockAlmacenesToolStripMenuItem.Name = "ArchivosStockAlmacenesToolStripMenuItem"
        Me.ArchivosStockAlmacenesToolStripMenuItem.Text = "&Almacenes"
        '
        'ArchivosTesoreriaToolStripMenuItem1
        '
        Me.ArchivosTesoreriaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosCuentasTesoreriaToolStripMenuItem, Me.ArchivosCajasToolStripMenuItem1, Me.ArchivosMediosPagoToolStripMenuItem1, Me.ToolStripSeparator85, Me.ArchivosCotizacionesToolStripMenuItem7, Me.TablaDeBancosToolStripMenuItem})
        Me.ArchivosTesoreriaToolStripMenuItem1.Name = "ArchivosTesoreriaToolStripMenuItem1"
        Me.ArchivosTesoreriaToolStripMenuItem1.Text = "&Tesorería"
        Me.ArchivosTesoreriaToolStripMenuItem1.Tag = "TESORERIA"
        '
        'ArchivosCuentasTesoreriaToolStripMenuItem
        '
        Me.ArchivosCuentasTesoreriaToolStripMenuItem.Name = "ArchivosCuentasTesoreriaToolStripMenuItem"
        Me.ArchivosCuentasTesoreriaToolStripMenuItem.Text = "&Cuentas de tesorería"
        '
        'ArchivosCajasToolStripMenuItem1
        '
        Me.ArchivosCajasToolStripMenuItem1.Name = "ArchivosCajasToolStripMenuItem1"
        Me.ArchivosCajasToolStripMenuItem1.Text = "C&ajas"
        '
        'ArchivosMediosPagoToolStripMenuItem1
        '
        Me.ArchivosMediosPagoToolStripMenuItem1.Name = "ArchivosMediosPagoToolStripMenuItem1"
        Me.ArchivosMediosPagoToolStripMenuItem1.Text = "&Medios de pago"
        '
        'ToolStripSeparator85
        '
        Me.ToolStripSeparator85.Name = "ToolStripSeparator85"
        '
        'ArchivosCotizacionesToolStripMenuItem7
        '
        Me.ArchivosCotizacionesToolStripMenuItem7.Name = "ArchivosCotizacionesToolStripMenuItem7"
        Me.ArchivosCotizacionesToolStripMenuItem7.Text = "C&otizaciones"
        '
        'TablaDeBancosToolStripMenuItem
        '
        Me.TablaDeBancosToolStripMenuItem.Name = "TablaDeBancosToolStripMenuItem"
        Me.TablaDeBancosToolStripMenuItem.Text = "Tabla de &bancos"
        '
        'ArchivosContabilidadToolStripMenuItem1
        '
        Me.ArchivosContabilidadToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosContabilidadCuentasToolStripMenuItem1, Me.ArchivosContabilidadImputacionesToolStripMenuItem1, Me.ToolStripSeparator17, Me.ArchivosEstablecerFechaContableToolStripMenuItem7})
        Me.ArchivosContabilidadToolStripMenuItem1.Name = "ArchivosContabilidadToolStripMenuItem1"
        Me.ArchivosContabilidadToolStripMenuItem1.Text = "C&ontabilidad"
        Me.ArchivosContabilidadToolStripMenuItem1.Tag = "CONTABILIDAD"
        '
        'ArchivosContabilidadCuentasToolStripMenuItem1
        '
        Me.ArchivosContabilidadCuentasToolStripMenuItem1.Name = "ArchivosContabilidadCuentasToolStripMenuItem1"
        Me.ArchivosContabilidadCuentasToolStripMenuItem1.Text = "&Cuentas contables"
        '
        'ArchivosContabilidadImputacionesToolStripMenuItem1
        '
        Me.ArchivosContabilidadImputacionesToolStripMenuItem1.Name = "ArchivosContabilidadImputacionesToolStripMenuItem1"
        Me.ArchivosContabilidadImputacionesToolStripMenuItem1.Text = "&Imputaciones contables"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        '
        'ArchivosEstablecerFechaContableToolStripMenuItem7
        '
        Me.ArchivosEstablecerFechaContableToolStripMenuItem7.Name = "ArchivosEstablecerFechaContableToolStripMenuItem7"
        Me.ArchivosEstablecerFechaContableToolStripMenuItem7.Text = "&Establecer fecha contable"
        '
        'ArchivosCostosProduccionToolStripMenuItem2
        '
        Me.ArchivosCostosProduccionToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosCostosCuentasToolStripMenuItem, Me.ArchivosCostosCentrosToolStripMenuItem})
        Me.ArchivosCostosProduccionToolStripMenuItem2.Name = "ArchivosCostosProduccionToolStripMenuItem2"
        Me.ArchivosCostosProduccionToolStripMenuItem2.Text = "Costos de &producción"
        Me.ArchivosCostosProduccionToolStripMenuItem2.Tag = "COSTOS"
        '
        'ArchivosCostosCuentasToolStripMenuItem
        '
        Me.ArchivosCostosCuentasToolStripMenuItem.Name = "ArchivosCostosCuentasToolStripMenuItem"
        Me.ArchivosCostosCuentasToolStripMenuItem.Text = "&Cuentas de costos"
        '
        'ArchivosCostosCentrosToolStripMenuItem
        '
        Me.ArchivosCostosCentrosToolStripMenuItem.Name = "ArchivosCostosCentrosToolStripMenuItem"
        Me.ArchivosCostosCentrosToolStripMenuItem.Text = "C&entros de costo"
        '
        'ArchivosYerbaMateToolStripMenuItem1
        '
        Me.ArchivosYerbaMateToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosYerbaMateBásculasToolStripMenuItem, Me.ArchivosYerbaMateChacrasToolStripMenuItem, Me.ArchivosYerbaMateCuadrillerosToolStripMenuItem, Me.ToolStripSeparator103, Me.ArchviosYerbaMateOperadoresProductorToolStripMenuItem1, Me.ToolStripSeparator101, Me.RodadosToolStripMenuItem})
        Me.ArchivosYerbaMateToolStripMenuItem1.Name = "ArchivosYerbaMateToolStripMenuItem1"
        Me.ArchivosYerbaMateToolStripMenuItem1.Text = "&Yerba mate"
        Me.ArchivosYerbaMateToolStripMenuItem1.Tag = "YERBA MATE"
        '
        'ArchivosYerbaMateBásculasToolStripMenuItem
        '
        Me.ArchivosYerbaMateBásculasToolStripMenuItem.Name = "ArchivosYerbaMateBásculasToolStripMenuItem"
        Me.ArchivosYerbaMateBásculasToolStripMenuItem.Text = "&Básculas"
        '
        'ArchivosYerbaMateChacrasToolStripMenuItem
        '
        Me.ArchivosYerbaMateChacrasToolStripMenuItem.Name = "ArchivosYerbaMateChacrasToolStripMenuItem"
        Me.ArchivosYerbaMateChacrasToolStripMenuItem.Text = "C&hacras"
        '
        'ArchivosYerbaMateCuadrillerosToolStripMenuItem
        '
        Me.ArchivosYerbaMateCuadrillerosToolStripMenuItem.Name = "ArchivosYerbaMateCuadrillerosToolStripMenuItem"
        Me.ArchivosYerbaMateCuadrillerosToolStripMenuItem.Text = "&Cuadrilleros"
        '
        'ToolStripSeparator103
        '
        Me.ToolStripSeparator103.Name = "ToolStripSeparator103"
        '
        'ArchviosYerbaMateOperadoresProductorToolStripMenuItem1
        '
        Me.ArchviosYerbaMateOperadoresProductorToolStripMenuItem1.Name = "ArchviosYerbaMateOperadoresProductorToolStripMenuItem1"
        Me.ArchviosYerbaMateOperadoresProductorToolStripMenuItem1.Text = "&Operadores productor"
        '
        'ToolStripSeparator101
        '
        Me.ToolStripSeparator101.Name = "ToolStripSeparator101"
        '
        'RodadosToolStripMenuItem
        '
        Me.RodadosToolStripMenuItem.Name = "RodadosToolStripMenuItem"
        Me.RodadosToolStripMenuItem.Text = "&Rodados"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Tag = "TIQUEADORA"
        '
        'ArchivosSupermercadosToolStripMenuItem2
        '
        Me.ArchivosSupermercadosToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem})
        Me.ArchivosSupermercadosToolStripMenuItem2.Name = "ArchivosSupermercadosToolStripMenuItem2"
        Me.ArchivosSupermercadosToolStripMenuItem2.Text = "S&upermercados"
        Me.ArchivosSupermercadosToolStripMenuItem2.Tag = "TIQUEADORA"
        '
        'ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem
        '
        Me.ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem.Name = "ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem"
        Me.ArchivosSupermercadosDepartamentosDeItemsToolStripMenuItem.Text = "&Departamentos de items"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Tag = ""
        '
        'ArchivosParametrosGeneralesToolStripMenuItem
        '
        Me.ArchivosParametrosGeneralesToolStripMenuItem.Name = "ArchivosParametrosGeneralesToolStripMenuItem"
        Me.ArchivosParametrosGeneralesToolStripMenuItem.Text = "Parámetros &generales"
        Me.ArchivosParametrosGeneralesToolStripMenuItem.Tag = ""
        '
        'ArchivosParametrosLocalesToolStripMenuItem1
        '
        Me.ArchivosParametrosLocalesToolStripMenuItem1.Name = "ArchivosParametrosLocalesToolStripMenuItem1"
        Me.ArchivosParametrosLocalesToolStripMenuItem1.Text = "Parámetros &locales"
        Me.ArchivosParametrosLocalesToolStripMenuItem1.Tag = ""
        '
        'ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7
        '
        Me.ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7.Name = "ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7"
        Me.ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7.Text = "Parámetros punto de venta consumidor &final"
        Me.ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7.Tag = "TIQUEADORA"
        '
        'ToolStripSeparator100
        '
        Me.ToolStripSeparator100.Name = "ToolStripSeparator100"
        Me.ToolStripSeparator100.Tag = ""
        '
        'ArchivosSalirToolStripMenuItem
        '
        Me.ArchivosSalirToolStripMenuItem.Name = "ArchivosSalirToolStripMenuItem"
        Me.ArchivosSalirToolStripMenuItem.Text = "Sa&lir"
        Me.ArchivosSalirToolStripMenuItem.Tag = ""
        '
        'MovimientosToolStripMenuItem
        '
        Me.MovimientosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Movimientos_ventas_facturacion_ToolStripMenuItem, Me.MovimientosVentasFacturasPorListaToolStripMenuItem, Me.FacturacionPresupuestosToolStripMenuItem4, Me.ToolStripSeparator9, Me.Movimientos_ventas_remitosToolStripMenuItem6, Me.MovimientosPresupuestosVentasToolStripMenuItem1, Me.MovimientosPedidosVentaToolStripMenuItem1, Me.MovimientosPedidosDesdeAppToolStripMenuItem, Me.ToolStripSeparator41, Me.CajaConsumidorFinalToolStripMenuItem8, Me.Movimientos_ventas_tiquetZToolStripMenuItem1, Me.MovimientosComprasSeparadorToolStripSeparator, Me.MovimientosComprasToolStripMenuItem1, Me.MovimientosStockToolStripSeparator, Me.MovimientosStockToolStripMenuItem1, Me.MovimientosTesoreriaToolStripSeparator11, Me.MovimientosTesoreriaToolStripMenuItem1, Me.MovimientosCostosProduccionToolStripSeparator11, Me.MovimientosCostosProduccionToolStripMenuItem1, Me.ToolStripSeparator57, Me.MovimientosProduccionToolStripMenuItem2, Me.ToolStripSeparator39, Me.MovimientosSupermercadosToolStripMenuItem3})
        Me.MovimientosToolStripMenuItem.Name = "MovimientosToolStripMenuItem"
        Me.MovimientosToolStripMenuItem.Text = "&Movimientos"
        '
        'Movimientos_ventas_facturacion_ToolStripMenuItem
        '
        Me.Movimientos_ventas_facturacion_ToolStripMenuItem.Name = "Movimientos_ventas_facturacion_ToolStripMenuItem"
        Me.Movimientos_ventas_facturacion_ToolStripMenuItem.Text = "&Facturación"
        Me.Movimientos_ventas_facturacion_ToolStripMenuItem.Tag = "VENTAS"
        '
        'MovimientosVentasFacturasPorListaToolStripMenuItem
        '
        Me.MovimientosVentasFacturasPorListaToolStripMenuItem.Name = "MovimientosVentasFacturasPorListaToolStripMenuItem"
        Me.MovimientosVentasFacturasPorListaToolStripMenuItem.Text = "Facturación por &lista"
        Me.MovimientosVentasFacturasPorListaToolStripMenuItem.Tag = "VENTAS"
        '
        'FacturacionPresupuestosToolStripMenuItem4
        '
        Me.FacturacionPresupuestosToolStripMenuItem4.Name = "FacturacionPresupuestosToolStripMenuItem4"
        Me.FacturacionPresupuestosToolStripMenuItem4.Text = "Facturación de pre&supuestos"
        Me.FacturacionPresupuestosToolStripMenuItem4.Tag = "VENTAS"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Tag = "VENTAS"
        '
        'Movimientos_ventas_remitosToolStripMenuItem6
        '
        Me.Movimientos_ventas_remitosToolStripMenuItem6.Name = "Movimientos_ventas_remitosToolStripMenuItem6"
        Me.Movimientos_ventas_remitosToolStripMenuItem6.Text = "&Remitos"
        Me.Movimientos_ventas_remitosToolStripMenuItem6.Tag = "VENTAS"
        '
        'MovimientosPresupuestosVentasToolStripMenuItem1
        '
        Me.MovimientosPresupuestosVentasToolStripMenuItem1.Name = "MovimientosPresupuestosVentasToolStripMenuItem1"
        Me.MovimientosPresupuestosVentasToolStripMenuItem1.Text = "&Presupuestos"
        Me.MovimientosPresupuestosVentasToolStripMenuItem1.Tag = "VENTAS"
        '
        'MovimientosPedidosVentaToolStripMenuItem1
        '
        Me.MovimientosPedidosVentaToolStripMenuItem1.Name = "MovimientosPedidosVentaToolStripMenuItem1"
        Me.MovimientosPedidosVentaToolStripMenuItem1.Text = "Pe&didos"
        Me.MovimientosPedidosVentaToolStripMenuItem1.Tag = "VENTAS"
        '
        'MovimientosPedidosDesdeAppToolStripMenuItem
        '
        Me.MovimientosPedidosDesdeAppToolStripMenuItem.Name = "MovimientosPedidosDesdeAppToolStripMenuItem"
        Me.MovimientosPedidosDesdeAppToolStripMenuItem.Text = "Pedidos desde &App"
        Me.MovimientosPedidosDesdeAppToolStripMenuItem.Tag = "VENTAS"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Tag = "TIQUEADORA"
        '
        'CajaConsumidorFinalToolStripMenuItem8
        '
        Me.CajaConsumidorFinalToolStripMenuItem8.Name = "CajaConsumidorFinalToolStripMenuItem8"
        Me.CajaConsumidorFinalToolStripMenuItem8.Text = "&Caja consumidor final"
        Me.CajaConsumidorFinalToolStripMenuItem8.Tag = "TIQUEADORA"
        '
        'Movimientos_ventas_tiquetZToolStripMenuItem1
        '
        Me.Movimientos_ventas_tiquetZToolStripMenuItem1.Name = "Movimientos_ventas_tiquetZToolStripMenuItem1"
        Me.Movimientos_ventas_tiquetZToolStripMenuItem1.Text = "&Tiques / cierres Z"
        Me.Movimientos_ventas_tiquetZToolStripMenuItem1.Tag = "TIQUEADORA"
        '
        'MovimientosComprasSeparadorToolStripSeparator
        '
        Me.MovimientosComprasSeparadorToolStripSeparator.Name = "MovimientosComprasSeparadorToolStripSeparator"
        Me.MovimientosComprasSeparadorToolStripSeparator.Tag = "COMPRAS"
        '
        'MovimientosComprasToolStripMenuItem1
        '
        Me.MovimientosComprasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientosComprasComprobantesToolStripMenuItem, Me.ToolStripSeparator70, Me.MovimientosComprasRecepcionCompraToolStripMenuItem, Me.ToolStripSeparator29, Me.MovimientosComprasOrdenesDeToolStripMenuItem})
        Me.MovimientosComprasToolStripMenuItem1.Name = "MovimientosComprasToolStripMenuItem1"
        Me.MovimientosComprasToolStripMenuItem1.Text = "C&ompras"
        Me.MovimientosComprasToolStripMenuItem1.Tag = "COMPRAS"
        '
        'MovimientosComprasComprobantesToolStripMenuItem
        '
        Me.MovimientosComprasComprobantesToolStripMenuItem.Name = "MovimientosComprasComprobantesToolStripMenuItem"
        Me.MovimientosComprasComprobantesToolStripMenuItem.Text = "&Comprobantes de compra"
        '
        'ToolStripSeparator70
        '
        Me.ToolStripSeparator70.Name = "ToolStripSeparator70"
        '
        'MovimientosComprasRecepcionCompraToolStripMenuItem
        '
        Me.MovimientosComprasRecepcionCompraToolStripMenuItem.Name = "MovimientosComprasRecepcionCompraToolStripMenuItem"
        Me.MovimientosComprasRecepcionCompraToolStripMenuItem.Text = "&Recepción de compra"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        '
        'MovimientosComprasOrdenesDeToolStripMenuItem
        '
        Me.MovimientosComprasOrdenesDeToolStripMenuItem.Name = "MovimientosComprasOrdenesDeToolStripMenuItem"
        Me.MovimientosComprasOrdenesDeToolStripMenuItem.Text = "Órdenes de c&ompra"
        '
        'MovimientosStockToolStripSeparator
        '
        Me.MovimientosStockToolStripSeparator.Name = "MovimientosStockToolStripSeparator"
        Me.MovimientosStockToolStripSeparator.Tag = "STOCK"
        '
        'MovimientosStockToolStripMenuItem1
        '
        Me.MovimientosStockToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientosStockAsientosToolStripMenuItem})
        Me.MovimientosStockToolStripMenuItem1.Name = "MovimientosStockToolStripMenuItem1"
        Me.MovimientosStockToolStripMenuItem1.Text = "&Stock"
        Me.MovimientosStockToolStripMenuItem1.Tag = "STOCK"
        '
        'MovimientosStockAsientosToolStripMenuItem
        '
        Me.MovimientosStockAsientosToolStripMenuItem.Name = "MovimientosStockAsientosToolStripMenuItem"
        Me.MovimientosStockAsientosToolStripMenuItem.Text = "&Asientos de stock"
        '
        'MovimientosTesoreriaToolStripSeparator11
        '
        Me.MovimientosTesoreriaToolStripSeparator11.Name = "MovimientosTesoreriaToolStripSeparator11"
        Me.MovimientosTesoreriaToolStripSeparator11.Tag = "TESORERIA"
        '
        'MovimientosTesoreriaToolStripMenuItem1
        '
        Me.MovimientosTesoreriaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientosTesoreriaRecibosXToolStripMenuItem, Me.ToolStripSeparator82, Me.MovimientosTesoreriaOrdenesPagoToolStripMenuItem, Me.ToolStripSeparator21, Me.MovimientosTesoreriaAsientosToolStripMenuItem, Me.MovimientosTesoreriaConciliacionBancariaToolStripMenuItem, Me.ToolStripSeparator27, Me.CirreDeCajacajeroToolStripMenuItem, Me.MovimientosCierreCajaToolStripMenuItem, Me.PlanillaDeSaldosCajaToolStripMenuItem})
        Me.MovimientosTesoreriaToolStripMenuItem1.Name = "MovimientosTesoreriaToolStripMenuItem1"
        Me.MovimientosTesoreriaToolStripMenuItem1.Text = "T&esorería"
        Me.MovimientosTesoreriaToolStripMenuItem1.Tag = "TESORERIA"
        '
        'MovimientosTesoreriaRecibosXToolStripMenuItem
        '
        Me.MovimientosTesoreriaRecibosXToolStripMenuItem.Name = "MovimientosTesoreriaRecibosXToolStripMenuItem"
        Me.MovimientosTesoreriaRecibosXToolStripMenuItem.Text = "&Recibos X"
        '
        'ToolStripSeparator82
        '
        Me.ToolStripSeparator82.Name = "ToolStripSeparator82"
        '
        'MovimientosTesoreriaOrdenesPagoToolStripMenuItem
        '
        Me.MovimientosTesoreriaOrdenesPagoToolStripMenuItem.Name = "MovimientosTesoreriaOrdenesPagoToolStripMenuItem"
        Me.MovimientosTesoreriaOrdenesPagoToolStripMenuItem.Text = "Órdenes de &pago"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        '
        'MovimientosTesoreriaAsientosToolStripMenuItem
        '
        Me.MovimientosTesoreriaAsientosToolStripMenuItem.Name = "MovimientosTesoreriaAsientosToolStripMenuItem"
        Me.MovimientosTesoreriaAsientosToolStripMenuItem.Text = "&Asientos de tesorería"
        '
        'MovimientosTesoreriaConciliacionBancariaToolStripMenuItem
        '
        Me.MovimientosTesoreriaConciliacionBancariaToolStripMenuItem.Name = "MovimientosTesoreriaConciliacionBancariaToolStripMenuItem"
        Me.MovimientosTesoreriaConciliacionBancariaToolStripMenuItem.Text = "&Conciliación bancaria"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        '
        'CirreDeCajacajeroToolStripMenuItem
        '
        Me.CirreDeCajacajeroToolStripMenuItem.Name = "CirreDeCajacajeroToolStripMenuItem"
        Me.CirreDeCajacajeroToolStripMenuItem.Text = "Cierre de caja (ca&jeros)"
        '
        'MovimientosCierreCajaToolStripMenuItem
        '
        Me.MovimientosCierreCajaToolStripMenuItem.Name = "MovimientosCierreCajaToolStripMenuItem"
        Me.MovimientosCierreCajaToolStripMenuItem.Text = "Cierre de caja (a&dministradores)"
        '
        'PlanillaDeSaldosCajaToolStripMenuItem
        '
        Me.PlanillaDeSaldosCajaToolStripMenuItem.Name = "PlanillaDeSaldosCajaToolStripMenuItem"
        Me.PlanillaDeSaldosCajaToolStripMenuItem.Text = "P&lanilla de saldos de caja"
        '
        'MovimientosCostosProduccionToolStripSeparator11
        '
        Me.MovimientosCostosProduccionToolStripSeparator11.Name = "MovimientosCostosProduccionToolStripSeparator11"
        Me.MovimientosCostosProduccionToolStripSeparator11.Tag = "COSTOS"
        '
        'MovimientosCostosProduccionToolStripMenuItem1
        '
        Me.MovimientosCostosProduccionToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientosAsientosDeCostoToolStripMenuItem, Me.ToolStripSeparator20, Me.MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem})
        Me.MovimientosCostosProduccionToolStripMenuItem1.Name = "MovimientosCostosProduccionToolStripMenuItem1"
        Me.MovimientosCostosProduccionToolStripMenuItem1.Text = "Cos&tos"
        Me.MovimientosCostosProduccionToolStripMenuItem1.Tag = "COSTOS"
        '
        'MovimientosAsientosDeCostoToolStripMenuItem
        '
        Me.MovimientosAsientosDeCostoToolStripMenuItem.Name = "MovimientosAsientosDeCostoToolStripMenuItem"
        Me.MovimientosAsientosDeCostoToolStripMenuItem.Text = "&Asientos de costo"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        '
        'MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem
        '
        Me.MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem.Name = "MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem"
        Me.MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem.Text = "A&ctualización de costo de venta"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Tag = "YERBA MATE"
        '
        'MovimientosProduccionToolStripMenuItem2
        '
        Me.MovimientosProduccionToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimientosProduccionOrdenesProduccionToolStripMenuItem})
        Me.MovimientosProduccionToolStripMenuItem2.Name = "MovimientosProduccionToolStripMenuItem2"
        Me.MovimientosProduccionToolStripMenuItem2.Text = "Pro&ducción"
        Me.MovimientosProduccionToolStripMenuItem2.Tag = "YERBA MATE"
        '
        'MovimientosProduccionOrdenesProduccionToolStripMenuItem
        '
        Me.MovimientosProduccionOrdenesProduccionToolStripMenuItem.Name = "MovimientosProduccionOrdenesProduccionToolStripMenuItem"
        Me.MovimientosProduccionOrdenesProduccionToolStripMenuItem.Text = "&Órdenes de producción"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Tag = "TIQUEADORA"
        '
        'MovimientosSupermercadosToolStripMenuItem3
        '
        Me.MovimientosSupermercadosToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValesDeCréditoToolStripMenuItem})
        Me.MovimientosSupermercadosToolStripMenuItem3.Name = "MovimientosSupermercadosToolStripMenuItem3"
        Me.MovimientosSupermercadosToolStripMenuItem3.Text = "S&upermercados"
        Me.MovimientosSupermercadosToolStripMenuItem3.Tag = "TIQUEADORA"
        '
        'ValesDeCréditoToolStripMenuItem
        '
        Me.ValesDeCréditoToolStripMenuItem.Name = "ValesDeCréditoToolStripMenuItem"
        Me.ValesDeCréditoToolStripMenuItem.Text = "&Vales de crédito"
        '
        'ListadosToolStripMenuItem
        '
        Me.ListadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VentasToolStripMenuItem, Me.ListadosComprasToolStripMenuItem, Me.ListadosStockToolStripMenuItem, Me.ListadosTesoreriaToolStripMenuItem, Me.ListadosContabilidadToolStripMenuItem1, Me.ListadosMovimientosCostosToolStripMenuItem1, Me.ListadosMovimientosProduccionToolStripMenuItem7, Me.ListadosYerbaMateToolStripMenuItem1, Me.ListadosSupermercadosToolStripMenuItem2, Me.ToolStripSeparator50, Me.ToolStripMenuItem3, Me.ToolStripSeparator52, Me.ListadosDDJJIngresosBrutosToolStripMenuItem, Me.ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7, Me.ListadosDDJJConvenioToolStripMenuItem7, Me.ToolStripSeparator33, Me.ListadosMovimientosIVAF2002ToolStripMenuItem, Me.ListadosIVADigitalToolStripMenuItem7, Me.ToolStripSeparator31, Me.ListadosRegimenInformativoRG3685ToolStripMenuItem3, Me.ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6, Me.ToolStripSeparator79, Me.ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1, Me.AgentesAFIPToolStripMenuItem7, Me.ToolStripSeparator63, Me.DDJJ_DGR_SF160ToolStripMenuItem, Me.ToolStripSeparator84, Me.MiEstudioContableToolStripMenuItem, Me.ToolStripSeparator23, Me.ListadosHerramientaNumeracionHojasToolStripMenuItem})
        Me.ListadosToolStripMenuItem.Name = "ListadosToolStripMenuItem"
        Me.ListadosToolStripMenuItem.Text = "&Listados"
        '
        'VentasToolStripMenuItem
        '
        Me.VentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosVentasClientesToolStripMenuItem, Me.ListadosVentasItemsVentaToolStripMenuItem, Me.ListadosArchivosFamiliasItemsVentaToolStripMenuItem5, Me.ListadosArchivosListasPreciosItemToolStripMenuItem7, Me.ToolStripSeparator24, Me.ListadosVentasResumenDeudaToolStripMenuItem, Me.ListadosMovimientosVentasResumenCuentaToolStripMenuItem, Me.ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7, Me.ToolStripSeparator25, Me.ListadosVentasFacturasToolStripMenuItem1, Me.ListadosVentasFacturasPorItemToolStripMenuItem1, Me.Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6, Me.ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1, Me.ToolStripSeparator26, Me.ListadosMovimientosVentasRemitosToolStripMenuItem6, Me.ListadosVentasRemitosPorItemToolStripMenuItem2, Me.Listados_movimientos_remitos_sin_facturarToolStripMenuItem6, Me.ToolStripSeparator38, Me.ListadosVentasRecibosXToolStripMenuItem, Me.ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3, Me.ListadosMovimientosPedidosPendientesToolStripMenuItem1, Me.ToolStripSeparator10, Me.ListadosVentasLibroIVAToolStripMenuItem, Me.ListadosVentasLibroVentasMonotributistasToolStripMenuItem})
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Text = "&Ventas"
        Me.VentasToolStripMenuItem.Tag = "VENTAS"
        '
        'ListadosVentasClientesToolStripMenuItem
        '
        Me.ListadosVentasClientesToolStripMenuItem.Name = "ListadosVentasClientesToolStripMenuItem"
        Me.ListadosVentasClientesToolStripMenuItem.Text = "&Clientes"
        '
        'ListadosVentasItemsVentaToolStripMenuItem
        '
        Me.ListadosVentasItemsVentaToolStripMenuItem.Name = "ListadosVentasItemsVentaToolStripMenuItem"
        Me.ListadosVentasItemsVentaToolStripMenuItem.Text = "&Items de venta"
        '
        'ListadosArchivosFamiliasItemsVentaToolStripMenuItem5
        '
        Me.ListadosArchivosFamiliasItemsVentaToolStripMenuItem5.Name = "ListadosArchivosFamiliasItemsVentaToolStripMenuItem5"
        Me.ListadosArchivosFamiliasItemsVentaToolStripMenuItem5.Text = "&Familias de items"
        '
        'ListadosArchivosListasPreciosItemToolStripMenuItem7
        '
        Me.ListadosArchivosListasPreciosItemToolStripMenuItem7.Name = "ListadosArchivosListasPreciosItemToolStripMenuItem7"
        Me.ListadosArchivosListasPreciosItemToolStripMenuItem7.Text = "&Precios por lista de item"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        '
        'ListadosVentasResumenDeudaToolStripMenuItem
        '
        Me.ListadosVentasResumenDeudaToolStripMenuItem.Name = "ListadosVentasResumenDeudaToolStripMenuItem"
        Me.ListadosVentasResumenDeudaToolStripMenuItem.Text = "Resumen de &deuda de clientes"
        '
        'ListadosMovimientosVentasResumenCuentaToolStripMenuItem
        '
        Me.ListadosMovimientosVentasResumenCuentaToolStripMenuItem.Name = "ListadosMovimientosVentasResumenCuentaToolStripMenuItem"
        Me.ListadosMovimientosVentasResumenCuentaToolStripMenuItem.Text = "Resumen de c&uenta de clientes"
        '
        'ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7
        '
        Me.ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7.Name = "ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7"
        Me.ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7.Text = "&Saldos de clientes"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        '
        'ListadosVentasFacturasToolStripMenuItem1
        '
        Me.ListadosVentasFacturasToolStripMenuItem1.Name = "ListadosVentasFacturasToolStripMenuItem1"
        Me.ListadosVentasFacturasToolStripMenuItem1.Text = "F&acturas de venta"
        '
        'ListadosVentasFacturasPorItemToolStripMenuItem1
        '
        Me.ListadosVentasFacturasPorItemToolStripMenuItem1.Name = "ListadosVentasFacturasPorItemToolStripMenuItem1"
        Me.ListadosVentasFacturasPorItemToolStripMenuItem1.Text = "Facturas por i&tem"
        '
        'Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6
        '
        Me.Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6.Name = "Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6"
        Me.Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6.Text = "Facturas de venta sin re&mitir"
        '
        'ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1
        '
        Me.ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1.Name = "ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1"
        Me.ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1.Text = "C&onceptos vendidos por cliente"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        '
        'ListadosMovimientosVentasRemitosToolStripMenuItem6
        '
        Me.ListadosMovimientosVentasRemitosToolStripMenuItem6.Name = "ListadosMovimientosVentasRemitosToolStripMenuItem6"
        Me.ListadosMovimientosVentasRemitosToolStripMenuItem6.Text = "&Remitos de venta"
        '
        'ListadosVentasRemitosPorItemToolStripMenuItem2
        '
        Me.ListadosVentasRemitosPorItemToolStripMenuItem2.Name = "ListadosVentasRemitosPorItemToolStripMenuItem2"
        Me.ListadosVentasRemitosPorItemToolStripMenuItem2.Text = "Remitos por ite&ms de venta"
        '
        'Listados_movimientos_remitos_sin_facturarToolStripMenuItem6
        '
        Me.Listados_movimientos_remitos_sin_facturarToolStripMenuItem6.Name = "Listados_movimientos_remitos_sin_facturarToolStripMenuItem6"
        Me.Listados_movimientos_remitos_sin_facturarToolStripMenuItem6.Text = "Remitos de venta sin factura"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        '
        'ListadosVentasRecibosXToolStripMenuItem
        '
        Me.ListadosVentasRecibosXToolStripMenuItem.Name = "ListadosVentasRecibosXToolStripMenuItem"
        Me.ListadosVentasRecibosXToolStripMenuItem.Text = "Recibos &X"
        '
        'ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3
        '
        Me.ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3.Name = "ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3"
        Me.ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3.Text = "Control de recibos X por factura"
        '
        'ListadosMovimientosPedidosPendientesToolStripMenuItem1
        '
        Me.ListadosMovimientosPedidosPendientesToolStripMenuItem1.Name = "ListadosMovimientosPedidosPendientesToolStripMenuItem1"
        Me.ListadosMovimientosPedidosPendientesToolStripMenuItem1.Text = "&Pedidos sin imputación"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        '
        'ListadosVentasLibroIVAToolStripMenuItem
        '
        Me.ListadosVentasLibroIVAToolStripMenuItem.Name = "ListadosVentasLibroIVAToolStripMenuItem"
        Me.ListadosVentasLibroIVAToolStripMenuItem.Text = "&Libro IVA ventas"
        '
        'ListadosVentasLibroVentasMonotributistasToolStripMenuItem
        '
        Me.ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Name = "ListadosVentasLibroVentasMonotributistasToolStripMenuItem"
        Me.ListadosVentasLibroVentasMonotributistasToolStripMenuItem.Text = "Libro de &ventas (solo monotributo)"
        '
        'ListadosComprasToolStripMenuItem
        '
        Me.ListadosComprasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosArchivosProveedoresToolStripMenuItem1, Me.ListadosComprasArchivosConceptos, Me.ToolStripSeparator16, Me.ListadosComprasResumenDeudaProveedoresToolStripMenuItem2, Me.ListadosComprasResumenCuentaProveedoresToolStripMenuItem3, Me.ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7, Me.ToolStripSeparator2, Me.ListadosMovimientosCompraFacturasToolStripMenuItem1, Me.ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem, Me.ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1, Me.ToolStripSeparator91, Me.ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7, Me.ListadosComprasRecepcionToolStripMenuItem3, Me.ToolStripSeparator40, Me.ListadosComprasOrdenesPagoToolStripMenuItem1, Me.ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3, Me.ToolStripSeparator13, Me.ListadosComprasLibroIVAToolStripMenuItem1})
        Me.ListadosComprasToolStripMenuItem.Name = "ListadosComprasToolStripMenuItem"
        Me.ListadosComprasToolStripMenuItem.Text = "&Compras"
        Me.ListadosComprasToolStripMenuItem.Tag = "COMPRAS"
        '
        'ListadosArchivosProveedoresToolStripMenuItem1
        '
        Me.ListadosArchivosProveedoresToolStripMenuItem1.Name = "ListadosArchivosProveedoresToolStripMenuItem1"
        Me.ListadosArchivosProveedoresToolStripMenuItem1.Text = "&Proveedores"
        '
        'ListadosComprasArchivosConceptos
        '
        Me.ListadosComprasArchivosConceptos.Name = "ListadosComprasArchivosConceptos"
        Me.ListadosComprasArchivosConceptos.Text = "&Conceptos de gasto"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        '
        'ListadosComprasResumenDeudaProveedoresToolStripMenuItem2
        '
        Me.ListadosComprasResumenDeudaProveedoresToolStripMenuItem2.Name = "ListadosComprasResumenDeudaProveedoresToolStripMenuItem2"
        Me.ListadosComprasResumenDeudaProveedoresToolStripMenuItem2.Text = "Resumen de &deuda de proveedores"
        '
        'ListadosComprasResumenCuentaProveedoresToolStripMenuItem3
        '
        Me.ListadosComprasResumenCuentaProveedoresToolStripMenuItem3.Name = "ListadosComprasResumenCuentaProveedoresToolStripMenuItem3"
        Me.ListadosComprasResumenCuentaProveedoresToolStripMenuItem3.Text = "Resumen de c&uenta de proveedores"
        '
        'ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7
        '
        Me.ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7.Name = "ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7"
        Me.ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7.Text = "&Saldos de proveedores"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ListadosMovimientosCompraFacturasToolStripMenuItem1
        '
        Me.ListadosMovimientosCompraFacturasToolStripMenuItem1.Name = "ListadosMovimientosCompraFacturasToolStripMenuItem1"
        Me.ListadosMovimientosCompraFacturasToolStripMenuItem1.Text = "&Facturas de compra"
        '
        'ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem
        '
        Me.ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem.Name = "ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem"
        Me.ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem.Text = "Facturas de compra por co&ncepto"
        '
        'ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1
        '
        Me.ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1.Name = "ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1"
        Me.ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1.Text = "Conceptos comprados por pro&veedor"
        '
        'ToolStripSeparator91
        '
        Me.ToolStripSeparator91.Name = "ToolStripSeparator91"
        '
        'ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7
        '
        Me.ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7.Name = "ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7"
        Me.ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7.Text = "&Remitos de compra sin factura"
        '
        'ListadosComprasRecepcionToolStripMenuItem3
        '
        Me.ListadosComprasRecepcionToolStripMenuItem3.Name = "ListadosComprasRecepcionToolStripMenuItem3"
        Me.ListadosComprasRecepcionToolStripMenuItem3.Text = "R&ecepción de compra"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        '
        'ListadosComprasOrdenesPagoToolStripMenuItem1
        '
        Me.ListadosComprasOrdenesPagoToolStripMenuItem1.Name = "ListadosComprasOrdenesPagoToolStripMenuItem1"
        Me.ListadosComprasOrdenesPagoToolStripMenuItem1.Text = "&Órdenes de pago"
        '
        'ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3
        '
        Me.ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3.Name = "ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3"
        Me.ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3.Text = "Ó&rdenes de pago por factura"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        '
        'ListadosComprasLibroIVAToolStripMenuItem1
        '
        Me.ListadosComprasLibroIVAToolStripMenuItem1.Name = "ListadosComprasLibroIVAToolStripMenuItem1"
        Me.ListadosComprasLibroIVAToolStripMenuItem1.Text = "&Libro IVA compras"
        '
        'ListadosStockToolStripMenuItem
        '
        Me.ListadosStockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosFaltantesStockMayorizadoToolStripMenuItem, Me.ListadosMovimientosStockPorCodigoToolStripMenuItem, Me.ListadosDeStockPorAlmacenToolStripMenuItem, Me.ToolStripSeparator89, Me.ListadosStockValorizadoToolStripMenuItem, Me.ToolStripSeparator30, Me.ListadosMovimientosStockPorItemToolStripMenuItem, Me.RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7, Me.ToolStripSeparator77, Me.ListadoDeControlStockDiarioToolStripMenuItem})
        Me.ListadosStockToolStripMenuItem.Name = "ListadosStockToolStripMenuItem"
        Me.ListadosStockToolStripMenuItem.Text = "&Stock"
        Me.ListadosStockToolStripMenuItem.Tag = "STOCK"
        '
        'ListadosFaltantesStockMayorizadoToolStripMenuItem
        '
        Me.ListadosFaltantesStockMayorizadoToolStripMenuItem.Name = "ListadosFaltantesStockMayorizadoToolStripMenuItem"
        Me.ListadosFaltantesStockMayorizadoToolStripMenuItem.Text = "Stock &mayorizado / faltantes"
        '
        'ListadosMovimientosStockPorCodigoToolStripMenuItem
        '
        Me.ListadosMovimientosStockPorCodigoToolStripMenuItem.Name = "ListadosMovimientosStockPorCodigoToolStripMenuItem"
        Me.ListadosMovimientosStockPorCodigoToolStripMenuItem.Text = "Stock por &código"
        '
        'ListadosDeStockPorAlmacenToolStripMenuItem
        '
        Me.ListadosDeStockPorAlmacenToolStripMenuItem.Name = "ListadosDeStockPorAlmacenToolStripMenuItem"
        Me.ListadosDeStockPorAlmacenToolStripMenuItem.Text = "Stock por &almacén"
        '
        'ToolStripSeparator89
        '
        Me.ToolStripSeparator89.Name = "ToolStripSeparator89"
        '
        'ListadosStockValorizadoToolStripMenuItem
        '
        Me.ListadosStockValorizadoToolStripMenuItem.Name = "ListadosStockValorizadoToolStripMenuItem"
        Me.ListadosStockValorizadoToolStripMenuItem.Text = "Stock &valorizado por almacén"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        '
        'ListadosMovimientosStockPorItemToolStripMenuItem
        '
        Me.ListadosMovimientosStockPorItemToolStripMenuItem.Name = "ListadosMovimientosStockPorItemToolStripMenuItem"
        Me.ListadosMovimientosStockPorItemToolStripMenuItem.Text = "Movimientos de stock por &items"
        '
        'RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7
        '
        Me.RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7.Name = "RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7"
        Me.RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7.Text = "&Remitos internos por items a valores de compra"
        '
        'ToolStripSeparator77
        '
        Me.ToolStripSeparator77.Name = "ToolStripSeparator77"
        '
        'ListadoDeControlStockDiarioToolStripMenuItem
        '
        Me.ListadoDeControlStockDiarioToolStripMenuItem.Name = "ListadoDeControlStockDiarioToolStripMenuItem"
        Me.ListadoDeControlStockDiarioToolStripMenuItem.Text = "Control &diario de stock"
        '
        'ListadosTesoreriaToolStripMenuItem
        '
        Me.ListadosTesoreriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosTesoreriaCuentasTesoreriaToolStripMenuItem, Me.ToolStripSeparator15, Me.ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3, Me.ListadosTesoreriaMayoresToolStripMenuItem1, Me.ToolStripSeparator90, Me.NuevoMayorDeTesoreriakassabToolStripMenuItem1, Me.ToolStripSeparator5, Me.ListadosTesoreriaChequesTercerosToolStripMenuItem, Me.ListadosTesoreriaChequesPropiosToolStripMenuItem, Me.ToolStripSeparator81, Me.ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem, Me.ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7, Me.ToolStripSeparator86, Me.ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem})
        Me.ListadosTesoreriaToolStripMenuItem.Name = "ListadosTesoreriaToolStripMenuItem"
        Me.ListadosTesoreriaToolStripMenuItem.Text = "&Tesorería"
        Me.ListadosTesoreriaToolStripMenuItem.Tag = "TESORERIA"
        '
        'ListadosTesoreriaCuentasTesoreriaToolStripMenuItem
        '
        Me.ListadosTesoreriaCuentasTesoreriaToolStripMenuItem.Name = "ListadosTesoreriaCuentasTesoreriaToolStripMenuItem"
        Me.ListadosTesoreriaCuentasTesoreriaToolStripMenuItem.Text = "&Cuentas de tesorería"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        '
        'ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3
        '
        Me.ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3.Name = "ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3"
        Me.ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3.Text = "&Diario de tesorería"
        '
        'ListadosTesoreriaMayoresToolStripMenuItem1
        '
        Me.ListadosTesoreriaMayoresToolStripMenuItem1.Name = "ListadosTesoreriaMayoresToolStripMenuItem1"
        Me.ListadosTesoreriaMayoresToolStripMenuItem1.Text = "&Mayores de tesorería"
        '
        'ToolStripSeparator90
        '
        Me.ToolStripSeparator90.Name = "ToolStripSeparator90"
        '
        'NuevoMayorDeTesoreriakassabToolStripMenuItem1
        '
        Me.NuevoMayorDeTesoreriakassabToolStripMenuItem1.Name = "NuevoMayorDeTesoreriakassabToolStripMenuItem1"
        Me.NuevoMayorDeTesoreriakassabToolStripMenuItem1.Text = "&Nuevo mayor de tesorería"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ListadosTesoreriaChequesTercerosToolStripMenuItem
        '
        Me.ListadosTesoreriaChequesTercerosToolStripMenuItem.Name = "ListadosTesoreriaChequesTercerosToolStripMenuItem"
        Me.ListadosTesoreriaChequesTercerosToolStripMenuItem.Text = "Cheques de &terceros"
        '
        'ListadosTesoreriaChequesPropiosToolStripMenuItem
        '
        Me.ListadosTesoreriaChequesPropiosToolStripMenuItem.Name = "ListadosTesoreriaChequesPropiosToolStripMenuItem"
        Me.ListadosTesoreriaChequesPropiosToolStripMenuItem.Text = "Cheques &propios"
        '
        'ToolStripSeparator81
        '
        Me.ToolStripSeparator81.Name = "ToolStripSeparator81"
        '
        'ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem
        '
        Me.ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem.Name = "ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem"
        Me.ListadosMovimientosTesoreriaVencimientosProveedoresToolStripMenuItem.Text = "&Vencimientos de proveedores"
        '
        'ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7
        '
        Me.ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7.Name = "ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7"
        Me.ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7.Text = "Vales de c&ompra"
        '
        'ToolStripSeparator86
        '
        Me.ToolStripSeparator86.Name = "ToolStripSeparator86"
        '
        'ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem
        '
        Me.ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem.Name = "ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem"
        Me.ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem.Text = "Com&isiones por venta"
        '
        'ListadosContabilidadToolStripMenuItem1
        '
        Me.ListadosContabilidadToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosArchivoAsientosXMLToolStripMenuItem})
        Me.ListadosContabilidadToolStripMenuItem1.Name = "ListadosContabilidadToolStripMenuItem1"
        Me.ListadosContabilidadToolStripMenuItem1.Text = "C&ontabilidad"
        Me.ListadosContabilidadToolStripMenuItem1.Tag = "CONTABILIDAD"
        '
        'ListadosArchivoAsientosXMLToolStripMenuItem
        '
        Me.ListadosArchivoAsientosXMLToolStripMenuItem.Name = "ListadosArchivoAsientosXMLToolStripMenuItem"
        Me.ListadosArchivoAsientosXMLToolStripMenuItem.Text = "&Archivo de asientos XML"
        '
        'ListadosMovimientosCostosToolStripMenuItem1
        '
        Me.ListadosMovimientosCostosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosArchivosCostosCuentasToolStripMenuItem1, Me.ToolStripSeparator56, Me.ListadosArchivosCentrosCostosToolStripMenuItem1, Me.ToolStripSeparator14, Me.ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem})
        Me.ListadosMovimientosCostosToolStripMenuItem1.Name = "ListadosMovimientosCostosToolStripMenuItem1"
        Me.ListadosMovimientosCostosToolStripMenuItem1.Text = "Cos&tos"
        Me.ListadosMovimientosCostosToolStripMenuItem1.Tag = "COSTOS"
        '
        'ListadosArchivosCostosCuentasToolStripMenuItem1
        '
        Me.ListadosArchivosCostosCuentasToolStripMenuItem1.Name = "ListadosArchivosCostosCuentasToolStripMenuItem1"
        Me.ListadosArchivosCostosCuentasToolStripMenuItem1.Text = "&Cuentas de costos"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        '
        'ListadosArchivosCentrosCostosToolStripMenuItem1
        '
        Me.ListadosArchivosCentrosCostosToolStripMenuItem1.Name = "ListadosArchivosCentrosCostosToolStripMenuItem1"
        Me.ListadosArchivosCentrosCostosToolStripMenuItem1.Text = "C&entros de costo"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        '
        'ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem
        '
        Me.ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem.Name = "ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem"
        Me.ListadosMovimientosCostosInformeCostoTotalToolStripMenuItem.Text = "&Informe de costo total"
        '
        'ListadosMovimientosProduccionToolStripMenuItem7
        '
        Me.ListadosMovimientosProduccionToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosMovimientosProduccionPRMToolStripMenuItem})
        Me.ListadosMovimientosProduccionToolStripMenuItem7.Name = "ListadosMovimientosProduccionToolStripMenuItem7"
        Me.ListadosMovimientosProduccionToolStripMenuItem7.Text = "Pro&ducción"
        Me.ListadosMovimientosProduccionToolStripMenuItem7.Tag = "YERBA MATE"
        '
        'ListadosMovimientosProduccionPRMToolStripMenuItem
        '
        Me.ListadosMovimientosProduccionPRMToolStripMenuItem.Name = "ListadosMovimientosProduccionPRMToolStripMenuItem"
        Me.ListadosMovimientosProduccionPRMToolStripMenuItem.Text = "&Plan de requerimiento de productos"
        '
        'ListadosYerbaMateToolStripMenuItem1
        '
        Me.ListadosYerbaMateToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosYerbaMateMateriaPrimaToolStripMenuItem, Me.ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem, Me.ToolStripSeparator44, Me.ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem, Me.ToolStripSeparator51, Me.ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem, Me.ToolStripSeparator46, Me.ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem, Me.ToolStripSeparator45, Me.ListadosYerbaMateResumenDeCuentaToolStripMenuItem, Me.ToolStripSeparator48, Me.ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3, Me.ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3, Me.ToolStripSeparator47, Me.ListadosYerbaMateTiquesDeBásculaToolStripMenuItem, Me.ToolStripSeparator43, Me.ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem, Me.ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem, Me.ToolStripSeparator102, Me.ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem})
        Me.ListadosYerbaMateToolStripMenuItem1.Name = "ListadosYerbaMateToolStripMenuItem1"
        Me.ListadosYerbaMateToolStripMenuItem1.Text = "&Yerba mate"
        Me.ListadosYerbaMateToolStripMenuItem1.Tag = "YERBA MATE"
        '
        'ListadosYerbaMateMateriaPrimaToolStripMenuItem
        '
        Me.ListadosYerbaMateMateriaPrimaToolStripMenuItem.Name = "ListadosYerbaMateMateriaPrimaToolStripMenuItem"
        Me.ListadosYerbaMateMateriaPrimaToolStripMenuItem.Text = "&Materia prima"
        '
        'ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem
        '
        Me.ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem.Name = "ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem"
        Me.ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem.Text = "Materia prima por &productor"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        '
        'ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem
        '
        Me.ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem.Name = "ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem"
        Me.ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem.Text = "Productores por materia p&rima"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        '
        'ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem
        '
        Me.ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem.Name = "ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem"
        Me.ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem.Text = "Tiques de báscula para &liquidar compras"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        '
        'ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem
        '
        Me.ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem.Name = "ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem"
        Me.ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem.Text = "Tiques de báscula por liquidación de compra por cuadrillero"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        '
        'ListadosYerbaMateResumenDeCuentaToolStripMenuItem
        '
        Me.ListadosYerbaMateResumenDeCuentaToolStripMenuItem.Name = "ListadosYerbaMateResumenDeCuentaToolStripMenuItem"
        Me.ListadosYerbaMateResumenDeCuentaToolStripMenuItem.Text = "Resumen de cuenta de pr&oductor"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        '
        'ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3
        '
        Me.ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3.Name = "ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3"
        Me.ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3.Text = "Resumen de &cuenta de cuadrillero"
        '
        'ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3
        '
        Me.ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3.Name = "ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3"
        Me.ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3.Text = "Resumen de &deuda de cuadrillero"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        '
        'ListadosYerbaMateTiquesDeBásculaToolStripMenuItem
        '
        Me.ListadosYerbaMateTiquesDeBásculaToolStripMenuItem.Name = "ListadosYerbaMateTiquesDeBásculaToolStripMenuItem"
        Me.ListadosYerbaMateTiquesDeBásculaToolStripMenuItem.Text = "&Tiques de báscula agrupados"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        '
        'ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem
        '
        Me.ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem.Name = "ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem"
        Me.ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem.Text = "Tiques de báscula por materia pr&ima"
        '
        'ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem
        '
        Me.ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem.Name = "ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem"
        Me.ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem.Text = "Tiques de báscula por cuadri&llero"
        '
        'ToolStripSeparator102
        '
        Me.ToolStripSeparator102.Name = "ToolStripSeparator102"
        '
        'ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem
        '
        Me.ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem.Name = "ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem"
        Me.ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem.Text = "Tiques de báscula para i&mputación"
        '
        'ListadosSupermercadosToolStripMenuItem2
        '
        Me.ListadosSupermercadosToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosSupermercadosEtiquetasProductoToolStripMenuItem, Me.ToolStripSeparator64, Me.ListadosGenerarArchivosItegraToolStripMenuItem, Me.ToolStripSeparator104, Me.ListadosGenerarArchivosQendraDeSystelToolStripMenuItem})
        Me.ListadosSupermercadosToolStripMenuItem2.Name = "ListadosSupermercadosToolStripMenuItem2"
        Me.ListadosSupermercadosToolStripMenuItem2.Text = "S&upermercados"
        Me.ListadosSupermercadosToolStripMenuItem2.Tag = "TIQUEADORA"
        '
        'ListadosSupermercadosEtiquetasProductoToolStripMenuItem
        '
        Me.ListadosSupermercadosEtiquetasProductoToolStripMenuItem.Name = "ListadosSupermercadosEtiquetasProductoToolStripMenuItem"
        Me.ListadosSupermercadosEtiquetasProductoToolStripMenuItem.Text = "&Etiquetas de producto"
        '
        'ToolStripSeparator64
        '
        Me.ToolStripSeparator64.Name = "ToolStripSeparator64"
        '
        'ListadosGenerarArchivosItegraToolStripMenuItem
        '
        Me.ListadosGenerarArchivosItegraToolStripMenuItem.Name = "ListadosGenerarArchivosItegraToolStripMenuItem"
        Me.ListadosGenerarArchivosItegraToolStripMenuItem.Text = "Generar archivos &iTegra"
        '
        'ToolStripSeparator104
        '
        Me.ToolStripSeparator104.Name = "ToolStripSeparator104"
        '
        'ListadosGenerarArchivosQendraDeSystelToolStripMenuItem
        '
        Me.ListadosGenerarArchivosQendraDeSystelToolStripMenuItem.Name = "ListadosGenerarArchivosQendraDeSystelToolStripMenuItem"
        Me.ListadosGenerarArchivosQendraDeSystelToolStripMenuItem.Text = "Generar archivos &Qendra (Systel)"
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Tag = ""
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6, Me.ListadosEstadisticasVentasIngresosToolStripMenuItem6, Me.ToolStripSeparator75, Me.ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6, Me.ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6, Me.ToolStripSeparator61, Me.ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6, Me.ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "&Estadísticas"
        Me.ToolStripMenuItem3.Tag = ""
        '
        'ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6
        '
        Me.ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6.Name = "ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6"
        Me.ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6.Text = "&Ventas: comparativo mensual"
        '
        'ListadosEstadisticasVentasIngresosToolStripMenuItem6
        '
        Me.ListadosEstadisticasVentasIngresosToolStripMenuItem6.Name = "ListadosEstadisticasVentasIngresosToolStripMenuItem6"
        Me.ListadosEstadisticasVentasIngresosToolStripMenuItem6.Text = "&Ingresos por ventas"
        '
        'ToolStripSeparator75
        '
        Me.ToolStripSeparator75.Name = "ToolStripSeparator75"
        '
        'ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6
        '
        Me.ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6.Name = "ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6"
        Me.ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6.Text = "&Compras: comparativo mensual"
        '
        'ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6
        '
        Me.ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6.Name = "ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6"
        Me.ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6.Text = "&Gastos: comparativo mensual"
        '
        'ToolStripSeparator61
        '
        Me.ToolStripSeparator61.Name = "ToolStripSeparator61"
        '
        'ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6
        '
        Me.ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6.Name = "ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6"
        Me.ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6.Text = "&Flujo de fondos"
        '
        'ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem
        '
        Me.ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem.Name = "ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem"
        Me.ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem.Text = "&Balanza comercial"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Tag = ""
        '
        'ListadosDDJJIngresosBrutosToolStripMenuItem
        '
        Me.ListadosDDJJIngresosBrutosToolStripMenuItem.Name = "ListadosDDJJIngresosBrutosToolStripMenuItem"
        Me.ListadosDDJJIngresosBrutosToolStripMenuItem.Text = "DDJJ - &Ingresos brutos"
        Me.ListadosDDJJIngresosBrutosToolStripMenuItem.Tag = ""
        '
        'ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7
        '
        Me.ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7.Name = "ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7"
        Me.ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7.Text = "DDJJ - &Agentes ingresos brutos Misiones"
        Me.ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7.Tag = ""
        '
        'ListadosDDJJConvenioToolStripMenuItem7
        '
        Me.ListadosDDJJConvenioToolStripMenuItem7.Name = "ListadosDDJJConvenioToolStripMenuItem7"
        Me.ListadosDDJJConvenioToolStripMenuItem7.Text = "DDJJ - &Convenio multilateral"
        Me.ListadosDDJJConvenioToolStripMenuItem7.Tag = ""
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Tag = ""
        '
        'ListadosMovimientosIVAF2002ToolStripMenuItem
        '
        Me.ListadosMovimientosIVAF2002ToolStripMenuItem.Name = "ListadosMovimientosIVAF2002ToolStripMenuItem"
        Me.ListadosMovimientosIVAF2002ToolStripMenuItem.Text = "DDJJ - IVA F.&2002"
        Me.ListadosMovimientosIVAF2002ToolStripMenuItem.Tag = ""
        '
        'ListadosIVADigitalToolStripMenuItem7
        '
        Me.ListadosIVADigitalToolStripMenuItem7.Name = "ListadosIVADigitalToolStripMenuItem7"
        Me.ListadosIVADigitalToolStripMenuItem7.Text = "DDJJ - IVA &Digital"
        Me.ListadosIVADigitalToolStripMenuItem7.Tag = ""
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Tag = ""
        '
        'ListadosRegimenInformativoRG3685ToolStripMenuItem3
        '
        Me.ListadosRegimenInformativoRG3685ToolStripMenuItem3.Name = "ListadosRegimenInformativoRG3685ToolStripMenuItem3"
        Me.ListadosRegimenInformativoRG3685ToolStripMenuItem3.Text = "Régimen informativo RG 3685"
        Me.ListadosRegimenInformativoRG3685ToolStripMenuItem3.Tag = ""
        '
        'ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6
        '
        Me.ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6.Name = "ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6"
        Me.ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6.Text = "Régimen de almacenamiento electrónico de duplicados RG 3685"
        Me.ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6.Tag = ""
        '
        'ToolStripSeparator79
        '
        Me.ToolStripSeparator79.Name = "ToolStripSeparator79"
        Me.ToolStripSeparator79.Tag = ""
        '
        'ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1
        '
        Me.ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1.Name = "ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1"
        Me.ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1.Text = "Solicitud de &reintegro F.404"
        Me.ListadosMovimientosSolicitudReintegroF404ToolStripMenuItem1.Tag = ""
        '
        'AgentesAFIPToolStripMenuItem7
        '
        Me.AgentesAFIPToolStripMenuItem7.Name = "AgentesAFIPToolStripMenuItem7"
        Me.AgentesAFIPToolStripMenuItem7.Text = "DDJJ - Agentes A&FIP"
        Me.AgentesAFIPToolStripMenuItem7.Tag = ""
        '
        'ToolStripSeparator63
        '
        Me.ToolStripSeparator63.Name = "ToolStripSeparator63"
        Me.ToolStripSeparator63.Tag = ""
        '
        'DDJJ_DGR_SF160ToolStripMenuItem
        '
        Me.DDJJ_DGR_SF160ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7})
        Me.DDJJ_DGR_SF160ToolStripMenuItem.Name = "DDJJ_DGR_SF160ToolStripMenuItem"
        Me.DDJJ_DGR_SF160ToolStripMenuItem.Text = "DDJJ DGR &SF160"
        Me.DDJJ_DGR_SF160ToolStripMenuItem.Tag = ""
        '
        'ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7
        '
        Me.ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7.Name = "ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7"
        Me.ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7.Text = "&Compra de hoja verde"
        '
        'ToolStripSeparator84
        '
        Me.ToolStripSeparator84.Name = "ToolStripSeparator84"
        Me.ToolStripSeparator84.Tag = ""
        '
        'MiEstudioContableToolStripMenuItem
        '
        Me.MiEstudioContableToolStripMenuItem.Name = "MiEstudioContableToolStripMenuItem"
        Me.MiEstudioContableToolStripMenuItem.Text = "Enviar a &mi estudio contable"
        Me.MiEstudioContableToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Tag = ""
        '
        'ListadosHerramientaNumeracionHojasToolStripMenuItem
        '
        Me.ListadosHerramientaNumeracionHojasToolStripMenuItem.Name = "ListadosHerramientaNumeracionHojasToolStripMenuItem"
        Me.ListadosHerramientaNumeracionHojasToolStripMenuItem.Text = "&Numeración de hojas"
        Me.ListadosHerramientaNumeracionHojasToolStripMenuItem.Tag = ""
        '
        'HerramientasToolStripMenuItem
        '
        Me.HerramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasVentasToolStripMenuItem1, Me.HerramientasComprasToolStripMenuItem, Me.TesoreriaToolStripMenuItem, Me.ToolStripSeparator60, Me.ToolStripMenuItem2, Me.HerramientasRecuperarComprobanteFiscalToolStripMenuItem7, Me.ToolStripSeparator69, Me.ConsultaAlWebSericeToolStripMenuItem, Me.ConsultaAlWebSericeFecredToolStripMenuItem, Me.RecuperarCAEPendienteToolStripMenuItem, Me.ToolStripSeparator80, Me.GenerarCertificadoDigitalX509ToolStripMenuItem, Me.ToolStripSeparator71, Me.ImportarProductosDesdeCsvToolStripMenuItem, Me.GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem, Me.ToolStripSeparator49, Me.InicializacionesToolStripMenuItem, Me.ToolStripSeparator58, Me.HerramientasOtrosToolStripMenuItem, Me.OtrosToolStripMenuItem1, Me.ToolStripSeparator67, Me.PorEmpresasToolStripMenuItem, Me.ToolStripSeparator18, Me.ToolsBaseDeDatosToolStripMenuItem, Me.ToolStripSeparator68, Me.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8, Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem, Me.ToolStripSeparator78, Me.HerramientasFingerprintToolStripMenuItem1})
        Me.HerramientasToolStripMenuItem.Name = "HerramientasToolStripMenuItem"
        Me.HerramientasToolStripMenuItem.Text = "&Herramientas"
        '
        'HerramientasVentasToolStripMenuItem1
        '
        Me.HerramientasVentasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem, Me.HerramientasVentasUnificarCódigosDeItemToolStripMenuItem, Me.VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem, Me.ToolStripSeparator66, Me.HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem, Me.HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem, Me.ToolStripSeparator54, Me.HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem, Me.HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem, Me.ToolStripSeparator72, Me.HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem, Me.HerramientasVentasCambioDeTipoInternoToolStripMenuItem, Me.ToolStripSeparator73, Me.HerramientasVentasControlCorrelatividadToolStripMenuItem7, Me.ToolStripSeparator99, Me.HerramientasVentasVentasCanceladasToolStripMenuItem8, Me.ToolStripSeparator76, Me.HerramientasVentasVentasPorItemToolStripMenuItem7})
        Me.HerramientasVentasToolStripMenuItem1.Name = "HerramientasVentasToolStripMenuItem1"
        Me.HerramientasVentasToolStripMenuItem1.Text = "&Ventas"
        Me.HerramientasVentasToolStripMenuItem1.Tag = "VENTAS"
        '
        'HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem
        '
        Me.HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem.Name = "HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem"
        Me.HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem.Text = "&Cambiar el código de un item de venta"
        '
        'HerramientasVentasUnificarCódigosDeItemToolStripMenuItem
        '
        Me.HerramientasVentasUnificarCódigosDeItemToolStripMenuItem.Name = "HerramientasVentasUnificarCódigosDeItemToolStripMenuItem"
        Me.HerramientasVentasUnificarCódigosDeItemToolStripMenuItem.Text = "&Unificar códigos de item"
        '
        'VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem
        '
        Me.VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem.Name = "VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem"
        Me.VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem.Text = "&Verificar integridad de códigos de familia en items de venta"
        '
        'ToolStripSeparator66
        '
        Me.ToolStripSeparator66.Name = "ToolStripSeparator66"
        '
        'HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem
        '
        Me.HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem.Name = "HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem"
        Me.HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem.Text = "Todos los precios de venta &desatendidos"
        '
        'HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem
        '
        Me.HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem.Name = "HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem"
        Me.HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem.Text = "Todos los precios de venta &interactivos"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        '
        'HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem
        '
        Me.HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem.Name = "HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem"
        Me.HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem.Text = "Todos los precios de compra d&esatendidos"
        '
        'HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem
        '
        Me.HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem.Name = "HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem"
        Me.HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem.Text = "Todos los precios de compra i&nteractivos"
        '
        'ToolStripSeparator72
        '
        Me.ToolStripSeparator72.Name = "ToolStripSeparator72"
        '
        'HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem
        '
        Me.HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem.Name = "HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem"
        Me.HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem.Text = "Actualizar código de &actividad para todos los registros"
        '
        'HerramientasVentasCambioDeTipoInternoToolStripMenuItem
        '
        Me.HerramientasVentasCambioDeTipoInternoToolStripMenuItem.Name = "HerramientasVentasCambioDeTipoInternoToolStripMenuItem"
        Me.HerramientasVentasCambioDeTipoInternoToolStripMenuItem.Text = "Cambio de &tipo interno"
        '
        'ToolStripSeparator73
        '
        Me.ToolStripSeparator73.Name = "ToolStripSeparator73"
        '
        'HerramientasVentasControlCorrelatividadToolStripMenuItem7
        '
        Me.HerramientasVentasControlCorrelatividadToolStripMenuItem7.Name = "HerramientasVentasControlCorrelatividadToolStripMenuItem7"
        Me.HerramientasVentasControlCorrelatividadToolStripMenuItem7.Text = "C&ontrol de correlatividad de comprobantes"
        '
        'ToolStripSeparator99
        '
        Me.ToolStripSeparator99.Name = "ToolStripSeparator99"
        '
        'HerramientasVentasVentasCanceladasToolStripMenuItem8
        '
        Me.HerramientasVentasVentasCanceladasToolStripMenuItem8.Name = "HerramientasVentasVentasCanceladasToolStripMenuItem8"
        Me.HerramientasVentasVentasCanceladasToolStripMenuItem8.Text = "Ventas cance&ladas"
        '
        'ToolStripSeparator76
        '
        Me.ToolStripSeparator76.Name = "ToolStripSeparator76"
        '
        'HerramientasVentasVentasPorItemToolStripMenuItem7
        '
        Me.HerramientasVentasVentasPorItemToolStripMenuItem7.Name = "HerramientasVentasVentasPorItemToolStripMenuItem7"
        Me.HerramientasVentasVentasPorItemToolStripMenuItem7.Text = "Au&ditoría de ventas por item"
        '
        'HerramientasComprasToolStripMenuItem
        '
        Me.HerramientasComprasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem, Me.ToolStripSeparator59, Me.HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7})
        Me.HerramientasComprasToolStripMenuItem.Name = "HerramientasComprasToolStripMenuItem"
        Me.HerramientasComprasToolStripMenuItem.Text = "&Compras"
        Me.HerramientasComprasToolStripMenuItem.Tag = "COMPRAS"
        '
        'ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem
        '
        Me.ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem.Name = "ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem"
        Me.ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem.Text = "&Reimputación global de conceptos de gasto"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        '
        'HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7
        '
        Me.HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7.Name = "HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7"
        Me.HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7.Text = "&Auditoría de compras por item"
        '
        'TesoreriaToolStripMenuItem
        '
        Me.TesoreriaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem, Me.ToolStripSeparator62, Me.CambiarCódigoDeMedioDePagoToolStripMenuItem})
        Me.TesoreriaToolStripMenuItem.Name = "TesoreriaToolStripMenuItem"
        Me.TesoreriaToolStripMenuItem.Text = "&Tesorería"
        Me.TesoreriaToolStripMenuItem.Tag = "TESORERIA"
        '
        'CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem
        '
        Me.CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem.Name = "CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem"
        Me.CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem.Text = "Cambiar código de &cuenta de tesorería"
        '
        'ToolStripSeparator62
        '
        Me.ToolStripSeparator62.Name = "ToolStripSeparator62"
        '
        'CambiarCódigoDeMedioDePagoToolStripMenuItem
        '
        Me.CambiarCódigoDeMedioDePagoToolStripMenuItem.Name = "CambiarCódigoDeMedioDePagoToolStripMenuItem"
        Me.CambiarCódigoDeMedioDePagoToolStripMenuItem.Text = "Cambiar código de &medio de pago"
        '
        'ToolStripSeparator60
        '
        Me.ToolStripSeparator60.Name = "ToolStripSeparator60"
        Me.ToolStripSeparator60.Tag = "TIQUEADORA"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasComandosImpresoraFiscalToolStripMenuItem6, Me.CierreXToolStripMenuItem7, Me.ToolStripSeparator65, Me.ImpresoraHASARToolStripMenuItem, Me.ImpresoraHASAR2GToolStripMenuItem, Me.ImpresoraEpsonToolStripMenuItem3, Me.ToolStripSeparator92, Me.ReporteSemanalHasarToolStripMenuItem7, Me.ReporteSemanalEpsonToolStripMenuItem7, Me.ToolStripSeparator74, Me.MelriliaSerialPortDriverToolStripMenuItem7, Me.ToolStripSeparator93, Me.TestMelriliaDriverIFToolStripMenuItem7})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "&Impresora fiscal"
        Me.ToolStripMenuItem2.Tag = "TIQUEADORA"
        '
        'HerramientasComandosImpresoraFiscalToolStripMenuItem6
        '
        Me.HerramientasComandosImpresoraFiscalToolStripMenuItem6.Name = "HerramientasComandosImpresoraFiscalToolStripMenuItem6"
        Me.HerramientasComandosImpresoraFiscalToolStripMenuItem6.Text = "&Comandos de impresora fiscal / Cierre Z"
        '
        'CierreXToolStripMenuItem7
        '
        Me.CierreXToolStripMenuItem7.Name = "CierreXToolStripMenuItem7"
        Me.CierreXToolStripMenuItem7.Text = "Cierre &X"
        '
        'ToolStripSeparator65
        '
        Me.ToolStripSeparator65.Name = "ToolStripSeparator65"
        '
        'ImpresoraHASARToolStripMenuItem
        '
        Me.ImpresoraHASARToolStripMenuItem.Name = "ImpresoraHASARToolStripMenuItem"
        Me.ImpresoraHASARToolStripMenuItem.Text = "Impresora &HASAR"
        '
        'ImpresoraHASAR2GToolStripMenuItem
        '
        Me.ImpresoraHASAR2GToolStripMenuItem.Name = "ImpresoraHASAR2GToolStripMenuItem"
        Me.ImpresoraHASAR2GToolStripMenuItem.Text = "Impresora HASAR &2G"
        '
        'ImpresoraEpsonToolStripMenuItem3
        '
        Me.ImpresoraEpsonToolStripMenuItem3.Name = "ImpresoraEpsonToolStripMenuItem3"
        Me.ImpresoraEpsonToolStripMenuItem3.Text = "Impresora &EPSON"
        '
        'ToolStripSeparator92
        '
        Me.ToolStripSeparator92.Name = "ToolStripSeparator92"
        '
        'ReporteSemanalHasarToolStripMenuItem7
        '
        Me.ReporteSemanalHasarToolStripMenuItem7.Name = "ReporteSemanalHasarToolStripMenuItem7"
        Me.ReporteSemanalHasarToolStripMenuItem7.Text = "Reporte semanal impresora fiscal HAS&AR"
        '
        'ReporteSemanalEpsonToolStripMenuItem7
        '
        Me.ReporteSemanalEpsonToolStripMenuItem7.Name = "ReporteSemanalEpsonToolStripMenuItem7"
        Me.ReporteSemanalEpsonToolStripMenuItem7.Text = "Reporte semanal impresora fiscal EPS&ON"
        '
        'ToolStripSeparator74
        '
        Me.ToolStripSeparator74.Name = "ToolStripSeparator74"
        '
        'MelriliaSerialPortDriverToolStripMenuItem7
        '
        Me.MelriliaSerialPortDriverToolStripMenuItem7.Name = "MelriliaSerialPortDriverToolStripMenuItem7"
        Me.MelriliaSerialPortDriverToolStripMenuItem7.Text = "&Melrilia serial port driver"
        '
        'ToolStripSeparator93
        '
        Me.ToolStripSeparator93.Name = "ToolStripSeparator93"
        '
        'TestMelriliaDriverIFToolStripMenuItem7
        '
        Me.TestMelriliaDriverIFToolStripMenuItem7.Name = "TestMelriliaDriverIFToolStripMenuItem7"
        Me.TestMelriliaDriverIFToolStripMenuItem7.Text = "&Test de impresora fiscal Driver IF"
        '
        'HerramientasRecuperarComprobanteFiscalToolStripMenuItem7
        '
        Me.HerramientasRecuperarComprobanteFiscalToolStripMenuItem7.Name = "HerramientasRecuperarComprobanteFiscalToolStripMenuItem7"
        Me.HerramientasRecuperarComprobanteFiscalToolStripMenuItem7.Text = "Recuperar comprobante &fiscal en cola"
        Me.HerramientasRecuperarComprobanteFiscalToolStripMenuItem7.Tag = "TIQUEADORA"
        '
        'ToolStripSeparator69
        '
        Me.ToolStripSeparator69.Name = "ToolStripSeparator69"
        Me.ToolStripSeparator69.Tag = ""
        '
        'ConsultaAlWebSericeToolStripMenuItem
        '
        Me.ConsultaAlWebSericeToolStripMenuItem.Name = "ConsultaAlWebSericeToolStripMenuItem"
        Me.ConsultaAlWebSericeToolStripMenuItem.Text = "Consultas al &web service"
        Me.ConsultaAlWebSericeToolStripMenuItem.Tag = ""
        '
        'ConsultaAlWebSericeFecredToolStripMenuItem
        '
        Me.ConsultaAlWebSericeFecredToolStripMenuItem.Name = "ConsultaAlWebSericeFecredToolStripMenuItem"
        Me.ConsultaAlWebSericeFecredToolStripMenuItem.Text = "Consultas al web service F&ECred"
        Me.ConsultaAlWebSericeFecredToolStripMenuItem.Tag = ""
        '
        'RecuperarCAEPendienteToolStripMenuItem
        '
        Me.RecuperarCAEPendienteToolStripMenuItem.Name = "RecuperarCAEPendienteToolStripMenuItem"
        Me.RecuperarCAEPendienteToolStripMenuItem.Text = "Recuperar CAE &pendiente (factura electrónica en cola)"
        Me.RecuperarCAEPendienteToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator80
        '
        Me.ToolStripSeparator80.Name = "ToolStripSeparator80"
        Me.ToolStripSeparator80.Tag = ""
        '
        'GenerarCertificadoDigitalX509ToolStripMenuItem
        '
        Me.GenerarCertificadoDigitalX509ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerarPedidocsrToolStripMenuItem, Me.ToolStripSeparator88, Me.ConvertirToolStripMenuItem})
        Me.GenerarCertificadoDigitalX509ToolStripMenuItem.Name = "GenerarCertificadoDigitalX509ToolStripMenuItem"
        Me.GenerarCertificadoDigitalX509ToolStripMenuItem.Text = "Certificado digital &X509"
        Me.GenerarCertificadoDigitalX509ToolStripMenuItem.Tag = ""
        '
        'GenerarPedidocsrToolStripMenuItem
        '
        Me.GenerarPedidocsrToolStripMenuItem.Name = "GenerarPedidocsrToolStripMenuItem"
        Me.GenerarPedidocsrToolStripMenuItem.Text = "&Generar pedido .csr"
        '
        'ToolStripSeparator88
        '
        Me.ToolStripSeparator88.Name = "ToolStripSeparator88"
        '
        'ConvertirToolStripMenuItem
        '
        Me.ConvertirToolStripMenuItem.Name = "ConvertirToolStripMenuItem"
        Me.ConvertirToolStripMenuItem.Text = "&Convertir"
        '
        'ToolStripSeparator71
        '
        Me.ToolStripSeparator71.Name = "ToolStripSeparator71"
        Me.ToolStripSeparator71.Tag = ""
        '
        'ImportarProductosDesdeCsvToolStripMenuItem
        '
        Me.ImportarProductosDesdeCsvToolStripMenuItem.Name = "ImportarProductosDesdeCsvToolStripMenuItem"
        Me.ImportarProductosDesdeCsvToolStripMenuItem.Text = "Importar productos de proveedor desde CS&V"
        Me.ImportarProductosDesdeCsvToolStripMenuItem.Tag = ""
        '
        'GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem
        '
        Me.GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem.Name = "GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem"
        Me.GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem.Text = "Generar planilla Excel de importación de precios desde &DBF"
        Me.GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Tag = ""
        '
        'InicializacionesToolStripMenuItem
        '
        Me.InicializacionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InicializarDiarioDeTesoreriaToolStripMenuItem, Me.ToolStripSeparator53, Me.PasarCódigosAlfanumericoANuméricoToolStripMenuItem})
        Me.InicializacionesToolStripMenuItem.Name = "InicializacionesToolStripMenuItem"
        Me.InicializacionesToolStripMenuItem.Text = "I&nicializaciones"
        Me.InicializacionesToolStripMenuItem.Tag = ""
        '
        'InicializarDiarioDeTesoreriaToolStripMenuItem
        '
        Me.InicializarDiarioDeTesoreriaToolStripMenuItem.Name = "InicializarDiarioDeTesoreriaToolStripMenuItem"
        Me.InicializarDiarioDeTesoreriaToolStripMenuItem.Text = "Inicializar &diario de tesorería"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        '
        'PasarCódigosAlfanumericoANuméricoToolStripMenuItem
        '
        Me.PasarCódigosAlfanumericoANuméricoToolStripMenuItem.Name = "PasarCódigosAlfanumericoANuméricoToolStripMenuItem"
        Me.PasarCódigosAlfanumericoANuméricoToolStripMenuItem.Text = "&Pasar códigos alfanuméricos a numéricos"
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Tag = ""
        '
        'HerramientasOtrosToolStripMenuItem
        '
        Me.HerramientasOtrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasDepurarClientesNoUtilizadosToolStripMenuItem, Me.ToolStripSeparator36, Me.HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem})
        Me.HerramientasOtrosToolStripMenuItem.Name = "HerramientasOtrosToolStripMenuItem"
        Me.HerramientasOtrosToolStripMenuItem.Text = "&Otros"
        Me.HerramientasOtrosToolStripMenuItem.Tag = ""
        '
        'HerramientasDepurarClientesNoUtilizadosToolStripMenuItem
        '
        Me.HerramientasDepurarClientesNoUtilizadosToolStripMenuItem.Name = "HerramientasDepurarClientesNoUtilizadosToolStripMenuItem"
        Me.HerramientasDepurarClientesNoUtilizadosToolStripMenuItem.Text = "Depurar &clientes no utilizados"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        '
        'HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem
        '
        Me.HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem.Name = "HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem"
        Me.HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem.Text = "Depurar &proveedores no utilizados"
        '
        'OtrosToolStripMenuItem1
        '
        Me.OtrosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JalnevikTalrefenToolStripMenuItem})
        Me.OtrosToolStripMenuItem1.Name = "OtrosToolStripMenuItem1"
        Me.OtrosToolStripMenuItem1.Text = "Otros &especiales"
        Me.OtrosToolStripMenuItem1.Tag = ""
        '
        'JalnevikTalrefenToolStripMenuItem
        '
        Me.JalnevikTalrefenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JalnevikDiegoToolStripMenuItem})
        Me.JalnevikTalrefenToolStripMenuItem.Name = "JalnevikTalrefenToolStripMenuItem"
        Me.JalnevikTalrefenToolStripMenuItem.Text = "&Especiales clientes"
        '
        'JalnevikDiegoToolStripMenuItem
        '
        Me.JalnevikDiegoToolStripMenuItem.Name = "JalnevikDiegoToolStripMenuItem"
        Me.JalnevikDiegoToolStripMenuItem.Text = "Jalnevik Diego: lista de precios 1 en items sin lista"
        '
        'ToolStripSeparator67
        '
        Me.ToolStripSeparator67.Name = "ToolStripSeparator67"
        Me.ToolStripSeparator67.Tag = ""
        '
        'PorEmpresasToolStripMenuItem
        '
        Me.PorEmpresasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrimeRexToolStripMenuItem1, Me.ToolStripSeparator87, Me.OBLARIOToolStripMenuItem1, Me.WelrazoToolStripMenuItem1})
        Me.PorEmpresasToolStripMenuItem.Name = "PorEmpresasToolStripMenuItem"
        Me.PorEmpresasToolStripMenuItem.Text = "Por &empresas"
        Me.PorEmpresasToolStripMenuItem.Tag = ""
        '
        'BrimeRexToolStripMenuItem1
        '
        Me.BrimeRexToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7, Me.HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7, Me.ToolStripSeparator42, Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem})
        Me.BrimeRexToolStripMenuItem1.Name = "BrimeRexToolStripMenuItem1"
        Me.BrimeRexToolStripMenuItem1.Text = "&BrimeRex"
        '
        'HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7
        '
        Me.HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7.Name = "HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7"
        Me.HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7.Text = "&Establecer recargo de 5% a clientes"
        '
        'HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7
        '
        Me.HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7.Name = "HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7"
        Me.HerramientasBrimeRexDeshacerRecargoCilentesToolStripMenuItem7.Text = "&Deshacer recargo de clientes"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        '
        'HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem
        '
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem.Name = "HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem"
        Me.HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem.Text = "Establecer &nuevo perfil de seguridad"
        '
        'ToolStripSeparator87
        '
        Me.ToolStripSeparator87.Name = "ToolStripSeparator87"
        '
        'OBLARIOToolStripMenuItem1
        '
        Me.OBLARIOToolStripMenuItem1.Name = "OBLARIOToolStripMenuItem1"
        Me.OBLARIOToolStripMenuItem1.Text = "&OBLARIO"
        '
        'WelrazoToolStripMenuItem1
        '
        Me.WelrazoToolStripMenuItem1.Name = "WelrazoToolStripMenuItem1"
        Me.WelrazoToolStripMenuItem1.Text = "&Welrazo"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Tag = ""
        '
        'ToolsBaseDeDatosToolStripMenuItem
        '
        Me.ToolsBaseDeDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasAlterIndexAllRebuildToolStripMenuItem, Me.ToolStripSeparator98, Me.HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem})
        Me.ToolsBaseDeDatosToolStripMenuItem.Name = "ToolsBaseDeDatosToolStripMenuItem"
        Me.ToolsBaseDeDatosToolStripMenuItem.Text = "Tools &base de datos"
        Me.ToolsBaseDeDatosToolStripMenuItem.Tag = ""
        '
        'HerramientasAlterIndexAllRebuildToolStripMenuItem
        '
        Me.HerramientasAlterIndexAllRebuildToolStripMenuItem.Name = "HerramientasAlterIndexAllRebuildToolStripMenuItem"
        Me.HerramientasAlterIndexAllRebuildToolStripMenuItem.Text = "ALTER INDEX ALL REBUILD"
        '
        'ToolStripSeparator98
        '
        Me.ToolStripSeparator98.Name = "ToolStripSeparator98"
        '
        'HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem
        '
        Me.HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem.Name = "HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem"
        Me.HerramientasSETCOMPATIBILITYLEVEL100ToolStripMenuItem.Text = "SET COMPATIBILITY_LEVEL 100"
        '
        'ToolStripSeparator68
        '
        Me.ToolStripSeparator68.Name = "ToolStripSeparator68"
        Me.ToolStripSeparator68.Tag = ""
        '
        'HerramientasActualizarBaseDatosLocalesToolStripMenuItem8
        '
        Me.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8.Name = "HerramientasActualizarBaseDatosLocalesToolStripMenuItem8"
        Me.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8.Text = "Act&ualizar bases de datos locales"
        Me.HerramientasActualizarBaseDatosLocalesToolStripMenuItem8.Tag = ""
        '
        'HerramientasCambiarLaBaseDeDatosToolStripMenuItem
        '
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Name = "HerramientasCambiarLaBaseDeDatosToolStripMenuItem"
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Text = "Cambiar la base de d&atos"
        Me.HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator78
        '
        Me.ToolStripSeparator78.Name = "ToolStripSeparator78"
        Me.ToolStripSeparator78.Tag = ""
        '
        'HerramientasFingerprintToolStripMenuItem1
        '
        Me.HerramientasFingerprintToolStripMenuItem1.Name = "HerramientasFingerprintToolStripMenuItem1"
        Me.HerramientasFingerprintToolStripMenuItem1.Text = "&Fingerprint"
        Me.HerramientasFingerprintToolStripMenuItem1.Tag = ""
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeguridadAdministracionDeUsuariosToolStripMenuItem, Me.ToolStripSeparator35, Me.SeguridadLoginToolStripMenuItem, Me.ToolStripSeparator83, Me.SeguridadCambiarContraseñaToolStripMenuItem})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "&Seguridad"
        '
        'SeguridadAdministracionDeUsuariosToolStripMenuItem
        '
        Me.SeguridadAdministracionDeUsuariosToolStripMenuItem.Name = "SeguridadAdministracionDeUsuariosToolStripMenuItem"
        Me.SeguridadAdministracionDeUsuariosToolStripMenuItem.Text = "&Administración de usuarios"
        Me.SeguridadAdministracionDeUsuariosToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Tag = ""
        '
        'SeguridadLoginToolStripMenuItem
        '
        Me.SeguridadLoginToolStripMenuItem.Name = "SeguridadLoginToolStripMenuItem"
        Me.SeguridadLoginToolStripMenuItem.Text = "&Login"
        Me.SeguridadLoginToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator83
        '
        Me.ToolStripSeparator83.Name = "ToolStripSeparator83"
        Me.ToolStripSeparator83.Tag = ""
        '
        'SeguridadCambiarContraseñaToolStripMenuItem
        '
        Me.SeguridadCambiarContraseñaToolStripMenuItem.Name = "SeguridadCambiarContraseñaToolStripMenuItem"
        Me.SeguridadCambiarContraseñaToolStripMenuItem.Text = "&Cambiar contraseña"
        Me.SeguridadCambiarContraseñaToolStripMenuItem.Tag = ""
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaOnLineToolStripMenuItem, Me.ToolStripSeparator28, Me.ControlDeVersionesToolStripMenuItem, Me.AyudaUltimaVersionToolStripMenuItem3, Me.ToolStripSeparator94, Me.AyudaDescargarActualizaciónToolStripMenuItem, Me.NovedadesDeLaVersiónToolStripMenuItem, Me.ToolStripSeparator37, Me.AyudaLicenciaToolStripMenuItem, Me.AyudaExtenderLicenciaDeUsoToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Text = "A&yuda"
        '
        'AyudaOnLineToolStripMenuItem
        '
        Me.AyudaOnLineToolStripMenuItem.Name = "AyudaOnLineToolStripMenuItem"
        Me.AyudaOnLineToolStripMenuItem.Text = "Ayuda &on line"
        Me.AyudaOnLineToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Tag = ""
        '
        'ControlDeVersionesToolStripMenuItem
        '
        Me.ControlDeVersionesToolStripMenuItem.Name = "ControlDeVersionesToolStripMenuItem"
        Me.ControlDeVersionesToolStripMenuItem.Text = "&Control de versiones"
        Me.ControlDeVersionesToolStripMenuItem.Tag = ""
        '
        'AyudaUltimaVersionToolStripMenuItem3
        '
        Me.AyudaUltimaVersionToolStripMenuItem3.Name = "AyudaUltimaVersionToolStripMenuItem3"
        Me.AyudaUltimaVersionToolStripMenuItem3.Text = "Ú&ltima versión publicada"
        Me.AyudaUltimaVersionToolStripMenuItem3.Tag = ""
        '
        'ToolStripSeparator94
        '
        Me.ToolStripSeparator94.Name = "ToolStripSeparator94"
        Me.ToolStripSeparator94.Tag = ""
        '
        'AyudaDescargarActualizaciónToolStripMenuItem
        '
        Me.AyudaDescargarActualizaciónToolStripMenuItem.Name = "AyudaDescargarActualizaciónToolStripMenuItem"
        Me.AyudaDescargarActualizaciónToolStripMenuItem.Text = "&Descargar actualización"
        Me.AyudaDescargarActualizaciónToolStripMenuItem.Tag = ""
        '
        'NovedadesDeLaVersiónToolStripMenuItem
        '
        Me.NovedadesDeLaVersiónToolStripMenuItem.Name = "NovedadesDeLaVersiónToolStripMenuItem"
        Me.NovedadesDeLaVersiónToolStripMenuItem.Text = "&Novedades de la versión"
        Me.NovedadesDeLaVersiónToolStripMenuItem.Tag = ""
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Tag = ""
        '
        'AyudaLicenciaToolStripMenuItem
        '
        Me.AyudaLicenciaToolStripMenuItem.Name = "AyudaLicenciaToolStripMenuItem"
        Me.AyudaLicenciaToolStripMenuItem.Text = "Li&cencia"
        Me.AyudaLicenciaToolStripMenuItem.Tag = ""
        '
        'AyudaExtenderLicenciaDeUsoToolStripMenuItem
        '
        Me.AyudaExtenderLicenciaDeUsoToolStripMenuItem.Name = "AyudaExtenderLicenciaDeUsoToolStripMenuItem"
        Me.AyudaExtenderLicenciaDeUsoToolStripMenuItem.Text = "&Extender licencia de uso"
        Me.AyudaExtenderLicenciaDeUsoToolStripMenuItem.Tag = ""
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PuntoVentaConsumidorFinalToolStripButton1, Me.ToolStripSeparator95, Me.ClientesToolStripButton1, Me.ToolStripSeparator3, Me.ItemsVentaToolStripButton, Me.ToolStripSeparator12, Me.FacturacionToolStripButton, Me.ToolStripSeparator4, Me.PedidosToolStripButton1, Me.ToolStripSeparator96, Me.PresupuestosToolStripButton1, Me.ToolStripSeparator97, Me.RemitosToolStripButton1, Me.ToolStripSeparator32, Me.RecibosToolStripButton2, Me.ToolStripSeparator8, Me.OrdenesPagoToolStripButton3, Me.ToolStripSeparator22, Me.ComprobantesCompraToolStripButton1, Me.ComprobantesCompraSeparadorToolStripSeparator27, Me.ErroresParametrosToolStripButton1, Me.ToolStripSeparator34, Me.SalirToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1264, 55)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'PuntoVentaConsumidorFinalToolStripButton1
        '
        Me.PuntoVentaConsumidorFinalToolStripButton1.Image = My.Resources.Resources.cashier
        Me.PuntoVentaConsumidorFinalToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PuntoVentaConsumidorFinalToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PuntoVentaConsumidorFinalToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PuntoVentaConsumidorFinalToolStripButton1.Name = "PuntoVentaConsumidorFinalToolStripButton1"
        Me.PuntoVentaConsumidorFinalToolStripButton1.Text = "Punto de venta &consumidor final"
        '
        'ToolStripSeparator95
        '
        Me.ToolStripSeparator95.Name = "ToolStripSeparator95"
        '
        'ClientesToolStripButton1
        '
        Me.ClientesToolStripButton1.Image = My.Resources.Resources.businessman
        Me.ClientesToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClientesToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ClientesToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ClientesToolStripButton1.Name = "ClientesToolStripButton1"
        Me.ClientesToolStripButton1.Text = "C&lientes"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ItemsVentaToolStripButton
        '
        Me.ItemsVentaToolStripButton.Image = My.Resources.Resources.elements2
        Me.ItemsVentaToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ItemsVentaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ItemsVentaToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ItemsVentaToolStripButton.Name = "ItemsVentaToolStripButton"
        Me.ItemsVentaToolStripButton.Text = "&Items de venta"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        '
        'FacturacionToolStripButton
        '
        Me.FacturacionToolStripButton.Image = My.Resources.Resources.note
        Me.FacturacionToolStripButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FacturacionToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FacturacionToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.FacturacionToolStripButton.Name = "FacturacionToolStripButton"
        Me.FacturacionToolStripButton.Text = "&Facturación"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'PedidosToolStripButton1
        '
        Me.PedidosToolStripButton1.Image = My.Resources.Resources.document_new
        Me.PedidosToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PedidosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PedidosToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PedidosToolStripButton1.Name = "PedidosToolStripButton1"
        Me.PedidosToolStripButton1.Text = "&Pedidos"
        '
        'ToolStripSeparator96
        '
        Me.ToolStripSeparator96.Name = "ToolStripSeparator96"
        '
        'PresupuestosToolStripButton1
        '
        Me.PresupuestosToolStripButton1.Image = My.Resources.Resources.calculator
        Me.PresupuestosToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PresupuestosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PresupuestosToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.PresupuestosToolStripButton1.Name = "PresupuestosToolStripButton1"
        Me.PresupuestosToolStripButton1.Text = "Pre&supuestos"
        '
        'ToolStripSeparator97
        '
        Me.ToolStripSeparator97.Name = "ToolStripSeparator97"
        '
        'RemitosToolStripButton1
        '
        Me.RemitosToolStripButton1.Image = My.Resources.Resources.camion1
        Me.RemitosToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RemitosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RemitosToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RemitosToolStripButton1.Name = "RemitosToolStripButton1"
        Me.RemitosToolStripButton1.Text = "&Remitos"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        '
        'RecibosToolStripButton2
        '
        Me.RecibosToolStripButton2.Image = My.Resources.Resources.moneda
        Me.RecibosToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RecibosToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RecibosToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RecibosToolStripButton2.Name = "RecibosToolStripButton2"
        Me.RecibosToolStripButton2.Text = "Reci&bos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'OrdenesPagoToolStripButton3
        '
        Me.OrdenesPagoToolStripButton3.Image = My.Resources.Resources.currency_dollar
        Me.OrdenesPagoToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OrdenesPagoToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OrdenesPagoToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.OrdenesPagoToolStripButton3.Name = "OrdenesPagoToolStripButton3"
        Me.OrdenesPagoToolStripButton3.Text = "Órdenes de pa&go"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        '
        'ComprobantesCompraToolStripButton1
        '
        Me.ComprobantesCompraToolStripButton1.Image = My.Resources.Resources.documents
        Me.ComprobantesCompraToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ComprobantesCompraToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprobantesCompraToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ComprobantesCompraToolStripButton1.Name = "ComprobantesCompraToolStripButton1"
        Me.ComprobantesCompraToolStripButton1.Text = "Comprobantes de &compra"
        '
        'ComprobantesCompraSeparadorToolStripSeparator27
        '
        Me.ComprobantesCompraSeparadorToolStripSeparator27.Name = "ComprobantesCompraSeparadorToolStripSeparator27"
        '
        'ErroresParametrosToolStripButton1
        '
        Me.ErroresParametrosToolStripButton1.Image = My.Resources.Resources.Alert33
        Me.ErroresParametrosToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ErroresParametrosToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ErroresParametrosToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ErroresParametrosToolStripButton1.Name = "ErroresParametrosToolStripButton1"
        Me.ErroresParametrosToolStripButton1.Text = "&Errores de parámetros"
        Me.ErroresParametrosToolStripButton1.Visible = False
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        '
        'SalirToolStripButton1
        '
        Me.SalirToolStripButton1.Image = My.Resources.Resources.shell32_28
        Me.SalirToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalirToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalirToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalirToolStripButton1.Name = "SalirToolStripButton1"
        Me.SalirToolStripButton1.Text = "&Salir"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VERIFICAR_HARDKeyToolStripStatusLabel2, Me.EmpresaToolStripStatusLabel, Me.ToolStripStatusLabel2, Me.NombreBaseDatosToolStripStatusLabel2, Me.VersionBaseDatosToolStripStatusLabel3, Me.UsuarioToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.NumeroAlmacenToolStripStatusLabel4, Me.NumeroCajaToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.LicenciaToolStripStatusLabel3, Me.CTRLALTNSToolStripStatusLabel4, Me.CTRLALTINIToolStripStatusLabel3, Me.ColaVentasFacturasToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 638)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'VERIFICAR_HARDKeyToolStripStatusLabel2
        '
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2.Image = My.Resources.Resources.lock2
        Me.VERIFICAR_HARDKeyToolStripStatusLabel2.Name = "VERIFICAR_HARDKeyToolStripStatusLabel2"
        '
        'EmpresaToolStripStatusLabel
        '
        Me.EmpresaToolStripStatusLabel.Name = "EmpresaToolStripStatusLabel"
        Me.EmpresaToolStripStatusLabel.Text = "EMPRESA"
        Me.EmpresaToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Text = "BASE DE DATOS: "
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'NombreBaseDatosToolStripStatusLabel2
        '
        Me.NombreBaseDatosToolStripStatusLabel2.Name = "NombreBaseDatosToolStripStatusLabel2"
        Me.NombreBaseDatosToolStripStatusLabel2.Text = "GT"
        Me.NombreBaseDatosToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'VersionBaseDatosToolStripStatusLabel3
        '
        Me.VersionBaseDatosToolStripStatusLabel3.Name = "VersionBaseDatosToolStripStatusLabel3"
        Me.VersionBaseDatosToolStripStatusLabel3.Text = "VER: 1.0"
        Me.VersionBaseDatosToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'UsuarioToolStripStatusLabel
        '
        Me.UsuarioToolStripStatusLabel.Name = "UsuarioToolStripStatusLabel"
        Me.UsuarioToolStripStatusLabel.Text = "USUARIO"
        Me.UsuarioToolStripStatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "Nº DE ALMACEN: "
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'NumeroAlmacenToolStripStatusLabel4
        '
        Me.NumeroAlmacenToolStripStatusLabel4.Name = "NumeroAlmacenToolStripStatusLabel4"
        Me.NumeroAlmacenToolStripStatusLabel4.Text = "0000"
        '
        'NumeroCajaToolStripStatusLabel3
        '
        Me.NumeroCajaToolStripStatusLabel3.Name = "NumeroCajaToolStripStatusLabel3"
        Me.NumeroCajaToolStripStatusLabel3.Text = "0000"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Text = "LICENCIA:"
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'LicenciaToolStripStatusLabel3
        '
        Me.LicenciaToolStripStatusLabel3.Name = "LicenciaToolStripStatusLabel3"
        Me.LicenciaToolStripStatusLabel3.Text = "00/00/0000"
        Me.LicenciaToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'CTRLALTNSToolStripStatusLabel4
        '
        Me.CTRLALTNSToolStripStatusLabel4.Name = "CTRLALTNSToolStripStatusLabel4"
        Me.CTRLALTNSToolStripStatusLabel4.Text = "FILTRO 1001 DESACTIVADO"
        Me.CTRLALTNSToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'CTRLALTINIToolStripStatusLabel3
        '
        Me.CTRLALTINIToolStripStatusLabel3.Name = "CTRLALTINIToolStripStatusLabel3"
        Me.CTRLALTINIToolStripStatusLabel3.Text = "FILTRO TIPO INTERNO 2 DESACTIVADO"
        Me.CTRLALTINIToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        '
        'ColaVentasFacturasToolStripStatusLabel5
        '
        Me.ColaVentasFacturasToolStripStatusLabel5.Image = My.Resources.Resources.Alert33
        Me.ColaVentasFacturasToolStripStatusLabel5.Name = "ColaVentasFacturasToolStripStatusLabel5"
        Me.ColaVentasFacturasToolStripStatusLabel5.Text = "Atención del usuario !!!"
        Me.ColaVentasFacturasToolStripStatusLabel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ColaVentasFacturasToolStripStatusLabel5.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 662)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuPrincipalStrip)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuPrincipalStrip
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Gestión Total (GT)"
        Me.MenuPrincipalStrip.ResumeLayout(False)
        Me.MenuPrincipalStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
