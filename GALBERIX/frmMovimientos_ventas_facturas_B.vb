' Declares part of a Windows Forms sales-invoice dialog. It holds designer controls for the
' currency status display, a currency drop-down, a line-item grid and a toolbar button, plus
' public settings and private working values. The PARAMETRO_ members are plain public fields, so
' any code holding the form can assign them, and nothing here checks their values. None of the
' fields is initialized here, so each starts at its type default: zero for numbers and enums,
' False for Boolean and Date.MinValue for dates.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module2
Imports Fenix_Impresion_preimpreso_GT
Imports Fenix_Facturacion_Electronica

imports Fenix_Generador_listados

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_ventas_facturas_B
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The status labels show the currency type and its exchange rate as text.
    ''' </summary>
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' WithEvents lets Handles clauses in this class subscribe to the Click events of these two
    ''' menu items.
    ''' </summary>
    Friend WithEvents MonedaToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TipoMonedaExtranjeraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonedaLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Every grid column is a text-box column, numeric ones included. The order of these
    ''' declarations does not set the order of the columns in the grid.
    ''' </summary>
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_item_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUnidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Price, bonus amount and total each come in net and final forms, so one row carries both
    ''' figures.
    ''' </summary>
    Friend WithEvents dgcPrecio_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total_neto As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents ImputarFacturaConDiferenciasToolStripButton1 As System.Windows.Forms.ToolStripButton

    Public PARAMETRO_PUNTO_VENTA As Integer
    ''' <summary>
    ''' The Short fields accept -32768 to 32767. A larger Integer assigned to one throws
    ''' OverflowException under VB's default overflow checking.
    ''' </summary>
    Public PARAMETRO_NUMERO_CAJA As Short
    Public PARAMETRO_TIPO_COMPROBANTE As mTiposGeneral.TiposComprobanteENUM
    Public PARAMETRO_NUMERO_ALMACEN As Short
    Public PARAMETRO_TIPO_FORMA_EMISION As mTiposGeneral.TiposFormaEmisionFacturaENUM
    Public PARAMETRO_NUMERO_VENDEDOR As Integer
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public PARAMETRO_TIPO_CONTROL_ENTREGA As mTiposGeneral.TiposControlEntregaFacturaVentaENUM
    ''' <summary>
    ''' The Byte fields accept only 0 to 255. For example, assigning 300 throws OverflowException.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_NC As Byte
    Public PARAMETRO_REGISTRO_FACTURA_NC As Integer
    Public PARAMETRO_REGISTRO_PERFIL_VENTAS As Integer
    Public PARAMETRO_REGISTRO_PRESUPUESTO As Integer
    Public PARAMETRO_REGISTRO_PEDIDO As Integer
    Public PARAMETRO_TIPO_ACTIVIDAD As mTiposGeneral.TiposActividadENUM
    Public PARAMETRO_NUMERO_UNIDAD_NEGOCIO As Byte
    Public PARAMETRO_NUMERO_ESTABLECIMIENTO As Short

    ''' <summary>
    ''' Defaults to False until something sets it.
    ''' </summary>
    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    Private RetencionIVA As mTiposGeneral.TRetencionSufridaIVA

    Private CODIGO_COMPROBANTE_AFIP As Short

    ''' <summary>
    ''' At class level Dim declares a Private field, the same as its neighbours.
    ''' </summary>
    Dim FECHA_VENCE_CAEI As Date
    Private FECHA As Date
    ''' <summary>
    ''' Both numbers stay 0 until assigned.
    ''' </summary>
    Private NUMERO1 As Integer
    Private NUMERO2 As Integer
    ''' <summary>
    ''' Being a Byte, the page count cannot go above 255.
    ''' </summary>
    Private HOJAS As Byte
    Private TIPO_CONCEPTO_FE As mTiposGeneral.TiposConceptoFacturaVentaENUM
    ''' <summary>
    ''' Until assigned, both dates equal Date.MinValue, so a range built from them would start at
    ''' 1/1/0001.
    ''' </summary>
    Private FECHA_DESDE As Date
    Private FECHA_HASTA As Date
    Private FECHA_VENCE As Date

    ''' <summary>
    ''' Decimal keeps money amounts free of binary floating-point rounding, and each starts at 0.
    ''' </summary>
    Private SUMA_IMPORTE_CONTADO As Decimal
    Private IMPORTE_PAGADO As Decimal
    Private PORCENTAJE_DESCUENTO As Decimal

    ''' <summary>
    ''' Module2 is already imported, so the full qualification here is optional.
    ''' </summary>
    Private TIPO_BENEFICIO_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019
End Class
