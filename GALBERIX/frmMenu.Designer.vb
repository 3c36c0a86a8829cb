Partial Class frmMenu
    Inherits System.Windows.Forms.Form

#Region "Componentes de Menu"
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents EmpresaToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UsuarioToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuPrincipalStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosVentasItemsVentaToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosListasFacturacionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosParametrosGeneralesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosSalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosVentasFacturasPorListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosStockToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MovimientosTesoreriaOrdenesPagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosVentasClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosVentasItemsVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosVentasResumenDeudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosVentasResumenCuentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosVentasFacturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosVentasFacturasPorItemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosVentasLibroIVAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosVentasLibroVentasMonotributistasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosArchivosProveedoresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosComprasArchivosConceptos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosComprasResumenDeudaProveedoresToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosComprasResumenCuentaProveedoresToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientosCompraFacturasToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosComprasLibroIVAToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosTesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosTesoreriaCuentasTesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosTesoreriaDiarioTesoreriaToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosTesoreriaMayoresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
