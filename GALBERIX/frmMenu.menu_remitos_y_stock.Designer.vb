Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents Movimientos_ventas_remitosToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosTransportistasToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemitosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ArchivosVendedoresToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MovimientosTesoreriaRecibosXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosTesoreriaToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArchivosActividadesToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasComandosImpresoraFiscalToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosFaltantesStockMayorizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ErroresParametrosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Listados_movimientos_remitos_sin_facturarToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Listados_movimientos_ventas_facturas_sin_remitirToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosRegimenAlmacenamientoRegistracionRG3685ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosVentasClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ListadosVentasRecibosXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosComprasOrdenesPagoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientosVentasRemitosToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosComprasRecepcionToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientosComprasRemitosSinFacturaToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosComprasFacturasPorConceptoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosOrdenesPagoPorFacturaToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Movimientos_ventas_tiquetZToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MiEstudioContableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosConceptosVendidosPorClienteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosConceptosCompradosPorProveedorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MovimientosCierreCajaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosPresupuestosVentasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
