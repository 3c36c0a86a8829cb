Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListadosEstadisticasGastosComparativoMensualToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasVentasTodosLosPreciosInteractivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasVentasTodosLosPreciosCompraDesatendidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator72 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasVentasTodosLosPreciosCompraInteractivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosEstadisticasTesoreriaFlujoFondosToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator75 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeguridadCambiarContraseñaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MelriliaSerialPortDriverToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosProduccionToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosProduccionPRMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator61 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasVentasActualizarCódigoDeActividadParaTodosLosRegistrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator73 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PlanillaDeSaldosCajaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemitosDeAlmacenPorItemValoresCompraToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator77 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientoDDJJAgentesIIBBMisionesToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator79 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoMovimientosVentasSaldosCuentasCorrientesToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator80 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoMovimientosVentasSaldosCuentaCorrienteToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosCosotsActualizaciónDeCostoDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosArchivosListasPreciosItemToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator50 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator74 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator69 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator71 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator78 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientosTesoreriaValesCompraToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator81 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NovedadesDeLaVersiónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VERIFICAR_HARDKeyToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ReporteSemanalHasarToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator82 As System.Windows.Forms.ToolStripSeparator

End Class
