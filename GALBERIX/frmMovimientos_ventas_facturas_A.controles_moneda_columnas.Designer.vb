Partial Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeneficioDto5672019ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtSigno_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtMail As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MonedaToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TipoMonedaExtranjeraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonedaLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImputarFacturaConDiferenciasToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_item_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUnidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_exacto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_remitida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_actividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_rechazado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_impuesto_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_interno_fijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_iclygn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_th As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_tabla_items As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_lista_precios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_lote As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
