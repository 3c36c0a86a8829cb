Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents MovimientosProduccionToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosProduccionOrdenesProduccionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosVentasRemitosPorItemToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InicializacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasarCódigosAlfanumericoANuméricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientosStockPorItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InicializarDiarioDeTesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator58 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasOtrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasDepurarClientesNoUtilizadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator59 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MovimientosSupermercadosToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValesDeCréditoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosSupermercadosEtiquetasProductoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionBaseDatosToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator64 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraHASARToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator65 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasCambiarLaBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasVentasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasVentasUnificarCódigosDeItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator66 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator67 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator68 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasVentasCambioDeTipoInternoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpresoraEpsonToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosEstadisticasComprasComparativoMensualToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosEstadisticasFinancieroBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosEstadisticasVentasIngresosToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosVentasActualizacionPreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
