Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents CirreDeCajacajeroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosPedidosVentaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientosPedidosPendientesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosYerbaMateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosYerbaMateCuadrillerosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosYerbaMateChacrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosYerbaMateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosYerbaMateMateriaPrimaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosYerbaMateMateriaPrimaPorProductorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateProductoresPorMateriaPrimaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateTiquesBásculaParaLiquidarComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateTiquesDeBásculaPorLiquidaciónDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateResumenDeCuentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateResumenCuentaCuadrillerosToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosYerbaMateMovimientosResumenDeudaCuadrillerosToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateTiquesDeBásculaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosYerbaMateTiquesDeBásculaPorMateriaPrimaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosYerbaMateTiquesDeBásculaPorCuadrilleroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosYerbaMateBásculasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosContabilidadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosContabilidadCuentasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosContabilidadImputacionesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosComprasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosComprasProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosComprasConceptosGastosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosComprasRegimenesPercepcionIVAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosContabilidadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosArchivoAsientosXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosComprasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
