' Declares part of a Windows Forms form class: data grid columns and toolbar items wired with
' WithEvents, public fields that outside code assigns to configure the form, and private fields
' holding dates, document numbers and decimal totals. The Dispose override releases the designer's
' component container before the base form cleans up.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TipoMonedaLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' WithEvents lets methods of this class handle these columns' events through Handles clauses.
    ''' </summary>
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_item_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_remitida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_actividad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad_rechazado As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_tabla_items As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_lista_precios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_lote As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImputarFacturaConDiferenciasToolStripButton1 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' These are plain public fields with no validation. Each starts at zero, or at the enum member
    ''' whose value is zero, until assigned.
    ''' </summary>
    Public PARAMETRO_PUNTO_VENTA As Integer
    Public PARAMETRO_NUMERO_CAJA As Short
    Public PARAMETRO_TIPO_COMPROBANTE As TiposComprobanteENUM
    Public PARAMETRO_NUMERO_ALMACEN As Short
    Public PARAMETRO_TIPO_FORMA_EMISION As TiposFormaEmisionFacturaENUM
    Public PARAMETRO_NUMERO_VENDEDOR As Integer
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public PARAMETRO_TIPO_CONTROL_ENTREGA As TiposControlEntregaFacturaVentaENUM
    ''' <summary>
    ''' A Byte holds only 0 to 255, so assigning a larger number raises an OverflowException.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_NC As Byte
    Public PARAMETRO_REGISTRO_FACTURA_NC As Integer
    Public PARAMETRO_REGISTRO_PERFIL_VENTAS As Integer
    Public PARAMETRO_REGISTRO_PRESUPUESTO As Integer
    Public PARAMETRO_REGISTRO_PEDIDO As Integer
    Public PARAMETRO_TIPO_ACTIVIDAD As TiposActividadENUM
    Public PARAMETRO_NUMERO_UNIDAD_NEGOCIO As Byte
    Public PARAMETRO_NUMERO_ESTABLECIMIENTO As Short

    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Private flag_new As Boolean
    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    Private RetencionIVA As TRetencionSufridaIVA

    Dim CODIGO_COMPROBANTE_AFIP As Short


    Dim FECHA_VENCE_CAEI As Date

    Dim FECHA As Date
    Dim NUMERO1 As Integer
    Dim NUMERO2 As Integer
    ''' <summary>
    ''' Byte range limits this count to 0 to 255.
    ''' </summary>
    Dim HOJAS As Byte

    Dim TIPO_CONCEPTO_FE As TiposConceptoFacturaVentaENUM
    Dim FECHA_DESDE As Date
    Dim FECHA_HASTA As Date
    Dim FECHA_VENCE As Date

    ''' <summary>
    ''' Decimal keeps currency amounts exact in base ten, so sums such as 0.1 + 0.2 give exactly
    ''' 0.3. Each total starts at 0.
    ''' </summary>
    Dim SUMA_IMPORTE_CONTADO As Decimal
    Dim IMPORTE_PAGADO As Decimal
    Dim PORCENTAJE_DESCUENTO As Decimal

    Dim SUMA_IMPORTE_SUBTOTAL As Decimal
    Dim SUMA_IMPORTE_DESCUENTO As Decimal
    Dim PORCENTAJE_RECARGO_CTACTE As Decimal
    Dim SUMA_IMPORTE_TOTAL As Decimal

    ''' <summary>
    ''' Subscribers attach with AddHandler or a Handles clause. The handler signature comes from
    ''' GraboEventHandler.
    ''' </summary>
    Public Event Grabo As GraboEventHandler

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from finalization and managed objects must
            ' not be touched. The components field is Nothing when the designer created no
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
