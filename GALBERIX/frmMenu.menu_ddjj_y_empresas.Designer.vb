Partial Class frmMenu
     Inherits System.Windows.Forms.Form

    Friend WithEvents ListadosDDJJConvenioToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator63 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CierreXToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpresoraHASAR2GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaAlWebSericeFecredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator83 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArchivosVentasEstadosComprobanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosYerbaMateTiquesBasculaParaImputacionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RodadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasAuditoriaComprasComprasItemsToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosCotizacionesToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator85 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OtrosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosMovimientosTesoreriaComisionesPorVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator86 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AgentesAFIPToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadosIVADigitalToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator70 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator87 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GenerarCertificadoDigitalX509ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarPedidocsrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConvertirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator88 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PorEmpresasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrimeRexToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OBLARIOToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoMayorDeTesoreriakassabToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchivosEstablecerFechaContableToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesoreriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarCódigoDeMedioDePagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarCódigoDeCuentaDeTesoreríaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator60 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FacturacionPresupuestosToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator62 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DDJJ_DGR_SF160ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator84 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadosMovimientoDDJJSF160CompraHojaVerdeToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
End Class
