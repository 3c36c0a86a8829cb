' Declares the state of a Windows Forms form partial class: designer-created grid columns, menu
' items and status labels for the currency, public parameters that callers can set, and private
' fields for a record's dates, numbers and decimal totals. Only declarations appear here, so
' nothing is computed.
Imports Fenix_Datos_GT.mTiposGeneral

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos_ventas_pedidos_grabar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each grid column is declared WithEvents, so other parts of this partial class can attach
    ''' handlers with Handles clauses, and Friend access lets code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents dgcTipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUnidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_impuesto_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_interno_fijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_iclygn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_th As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Two currency menu items, used as named, alongside the status labels that show the currency
    ''' description, type and quotation.
    ''' </summary>
    Friend WithEvents TipoMonedaPesosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoMonedaDolaresDOLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDescripcion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImpuestosToolStripButton1 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Public fields, so any code holding the form instance can assign them before showing it, and
    ''' until then they keep their type defaults, zero for the integers and the enum.
    ''' </summary>
    Public PARAMETRO_NUMERO_VENDEDOR As Integer
    Public PARAMETRO_PUNTO_VENTA As Integer
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public PARAMETRO_TIPO_ACTIVIDAD As TiposActividadENUM

    ''' <summary>
    ''' A Boolean field, so it starts as False for each new form instance.
    ''' </summary>
    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    ''' <summary>
    ''' Date fields start at Date.MinValue and numeric fields at zero until code assigns them.
    ''' </summary>
    Private FECHA As Date
    Private NUMERO1 As Integer
    ''' <summary>
    ''' A Byte holds only 0 to 255, so assigning a larger value raises an OverflowException, which
    ''' also holds for HOJAS.
    ''' </summary>
    Private TIPO_CONCEPTO As Byte
    Private FECHA_DESDE As Date
    Private FECHA_HASTA As Date
    Private HOJAS As Byte
    Private FECHA_VENCE As Date
    Private IMPORTE_PAGADO As Decimal

    'totales
    Private SUMA_IMPORTE_GRAVADO As Decimal
    ''' <summary>
    ''' Decimal keeps amounts exact in base ten, so 0.10 plus 0.20 gives exactly 0.30, where Double
    ''' would not.
    ''' </summary>
    Private SUMA_IMPORTE_DESCUENTO As Decimal
    Private SUMA_IMPORTE_EXENTO As Decimal
    Private SUMA_IMPORTE_NO_GRAVADO As Decimal
    Private SUMA_IMPORTE_IVA As Decimal
    Private SUMA_IMPORTE_IMPUESTOS_INTERNOS As Decimal
    Private SUMA_IMPORTE_IMPUESTO_ICLYGN As Decimal
    Private SUMA_IMPORTE_IMPUESTO_TH As Decimal

    Private SUMA_IMPORTE_PERCEPCION_IVA As Decimal
    Private SUMA_IMPORTE_PERCEPCION_IIBB As Decimal
    Private SUMA_IMPORTE_PERCEPCION_MUNICIPAL As Decimal

    Private SUMA_IMPORTE_SUBTOTAL_CON_REDONDEO As Decimal
    Private SUMA_IMPORTE_TOTAL As Decimal
    ''' <summary>
    ''' This type is written in full because only mTiposGeneral is imported from Fenix_Datos_GT.
    ''' </summary>
    Private TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019

End Class
