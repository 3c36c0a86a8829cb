' Declares the fields of a Windows Forms form: labels, combo boxes, check boxes, text boxes, tab
' pages, panels, a tool strip with buttons, a DataGridView and its text-box columns, a button, a
' components container and two private BindingSources. The control fields are Friend WithEvents.
' Because they are WithEvents, event handlers elsewhere in the partial class can attach to them
' with Handles clauses, and because they are Friend, other code in the same assembly can reach the
' controls directly. The BindingSources are plain Private fields with no initializer, so they stay
' Nothing until code assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArchivos_items_venta_grabar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a WithEvents field moves its Handles-clause handlers to the new object and
    ''' detaches them from the old one, so replacing one of these controls at run time keeps its
    ''' handlers working.
    ''' </summary>
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_credito_fiscal_iva As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TabPageYerbaMate As System.Windows.Forms.TabPage
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chkMantener_ctacte_cuadrilleros As System.Windows.Forms.CheckBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents chkItem_materia_prima As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem_venta As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkCompra_genera_asiento_costo As System.Windows.Forms.CheckBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_actualizacion_precio_compra As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Despite its prefix this is a Label, so its Text can only be set by code and cannot be typed
    ''' by the user.
    ''' </summary>
    Friend WithEvents txtComentarios_tipo_actualizacion As System.Windows.Forms.Label
    Friend WithEvents PanelListaPrecios As System.Windows.Forms.Panel
    Friend WithEvents TabPageContabilidad As System.Windows.Forms.TabPage
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox's Text is always a String, so any numeric use of this value has to parse it and
    ''' must cope with an empty or non-numeric entry.
    ''' </summary>
    Friend WithEvents txtTiempo_resposicion As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtLote_pedido As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' This Label shows the lot's unit of measure next to txtLote_pedido. It has no input of its
    ''' own.
    ''' </summary>
    Friend WithEvents txtUnidad_medida_lote_pedido As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlMensajeRojoListaPrecios As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TabPageBulto As System.Windows.Forms.TabPage
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ComboToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' These ToolStripButtons are separate WithEvents fields, so each one's Click can be handled on
    ''' its own through a Handles clause.
    ''' </summary>
    Friend WithEvents NuevoBultosToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ModificaBultoToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents QuitarBultosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgBulto As System.Windows.Forms.DataGridView
    Friend WithEvents chkBulto As System.Windows.Forms.CheckBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtFormato_numero_lote As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TabPageProduccion As System.Windows.Forms.TabPage
    Friend WithEvents chkPlanificar_requerimientos As System.Windows.Forms.CheckBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkItem_departamento As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTipo_porcentaje_iva_cf As System.Windows.Forms.ComboBox
    Friend WithEvents chkItem_produccion As System.Windows.Forms.CheckBox
    Friend WithEvents chkStock_por_proveedor As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents chkProvision_genera_asiento_costo As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These columns are DataGridViewTextBoxColumn, so their cells show and edit values as text.
    ''' Which grid each column appears in depends on where it is added to a grid's Columns, not on
    ''' this field.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cmdGenerarCodigoBarras As System.Windows.Forms.Button
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EscalasToolStripButton1 As System.Windows.Forms.ToolStripButton


    ''' <summary>
    ''' Both BindingSources start as Nothing. Each has to be created before a grid's DataSource is
    ''' set to it or its members are used.
    ''' </summary>
    Private bsDATAGRID_ITEMS_VENTA_BULTOS As BindingSource
    ''' <summary>
    ''' Unlike the controls, this field is not WithEvents, so handling one of its events, such as
    ''' ListChanged, needs AddHandler rather than a Handles clause.
    ''' </summary>
    Private bsDATAGRID_ITEMS_VENTA_CLASES As BindingSource
End Class
