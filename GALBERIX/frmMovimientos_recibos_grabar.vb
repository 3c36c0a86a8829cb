' Declares the designer-side half of a Windows Forms dialog. Its controls show a cash box number,
' an advance amount, an exchange-difference figure with a drop-down of two menu items, the
' currency sign, type and rate, an invoice grid and a grid of other concepts. Every control is
' declared WithEvents, so handlers in the partial class can bind through Handles clauses. Public
' fields let outside code pass in register, cash box, point-of-sale and business-unit values.
' Private fields hold a VAT withholding, a date, a number, an imputed amount and a receipt
' emission form, shared across the class's members.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NumeroCajaToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents txtImporte_adelanto_ctacte As TextBox
    Friend WithEvents TabPageAdelantoCtacte As TabPage
    ''' <summary>
    ''' Despite its txt prefix this is a Label, so the advance amount it holds can only be
    ''' displayed, never typed in by the user.
    ''' </summary>
    Friend WithEvents txtImporte_adelanto As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents LabelDiferenciaCambioToolStripLabel1 As ToolStripLabel
    ''' <summary>
    ''' A ToolStripLabel rather than a text box, so the exchange-difference figure here is output
    ''' only.
    ''' </summary>
    Friend WithEvents txtImporte_adelanto_diferencia_cambio As ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents CalcularDiferenciaCambioToolStripLabel2 As ToolStripDropDownButton
    Friend WithEvents CalcularDiferenciaDeCambioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoCalcularDiferenciaDeCambioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents MonedaToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents txtSigno_moneda As ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As ToolStripStatusLabel
    Friend WithEvents TipoMonedaExtranjeraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MonedaLocalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents dgcNumero_local_factura As DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro_factura As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_comprobante As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_comprobante As DataGridViewTextBoxColumn
    Friend WithEvents dgcFecha As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_pesos As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents dgcSaldo_factura As DataGridViewTextBoxColumn
    Friend WithEvents dgOTROS_CONCEPTOS As DataGridView
    Friend WithEvents dgcOtros_conceptos_renglon As DataGridViewTextBoxColumn
    Friend WithEvents dgcOtros_conceptos_detalle As DataGridViewTextBoxColumn
    Friend WithEvents dgcOtros_conceptos_importe As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Plain public fields with no validation: whatever a caller assigns is taken as is, and any
    ''' left unassigned stay at 0.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_NUMERO_CAJA As Short
    ''' <summary>
    ''' Punto de venta
    ''' </summary>
    Public PARAMETRO_PUNTO_VENTA As Integer
    ''' <summary>
    ''' Byte limits the business unit number to 0 through 255; converting 300 to Byte throws an
    ''' OverflowException.
    ''' </summary>
    Public PARAMETRO_NUMERO_UNIDAD_NEGOCIO As Byte
    Dim RetencionIVA As Fenix_Datos_GT.mTiposGeneral.TRetencionSufridaIVA

    '************************************************************
    'adicional de facturas
    '************************************************************

    Dim FECHA As Date
    Dim NUMERO2 As Integer
    ''' <summary>
    ''' Decimal keeps this amount exact in base ten, so adding 0.10 three times gives exactly 0.30,
    ''' which Double does not guarantee.
    ''' </summary>
    Dim IMPORTE_PAGO_A_CUENTA_IMPUTADO As Decimal
    Dim TIPO_FORMA_EMISION_RECIBO_X As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionReciboXENUM
End Class
