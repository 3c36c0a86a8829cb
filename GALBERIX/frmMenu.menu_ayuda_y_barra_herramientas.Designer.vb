Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosTesoreriaChequesTercerosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosTesoreriaChequesPropiosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosDDJJIngresosBrutosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosIVAF2002ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosHerramientaNumeracionHojasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaAlWebSericeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecuperarCAEPendienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaOnLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlDeVersionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AyudaDescargarActualizaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaUltimaVersionToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ClientesToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItemsVentaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FacturacionToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecibosToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrdenesPagoToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComprobantesCompraToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprobantesCompraSeparadorToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosRegimenInformativoRG3685ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosVentasControlesFacturasRecibosXToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Movimientos_ventas_facturacion_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimientosComprasSeparadorToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosArchivosFamiliasItemsVentaToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosListasPreciosToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeguridadAdministracionDeUsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeguridadLoginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AyudaLicenciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
End Class
