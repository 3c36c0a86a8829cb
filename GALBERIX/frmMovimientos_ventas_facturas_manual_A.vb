' Declares the controls and fields of a Windows Forms form that shows item lines in a grid, with
' currency and price-list controls in its tool and status strips, and disposes of the form's
' designer components when the form is released. The public PARAMETRO_ fields are the only values
' that code outside the class can set, while the private fields hold per-document state for the
' form's own code.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses. The grid
    ''' columns hold one item line per row, from code and quantity through the bonificacion and IVA
    ''' values to the line total.
    ''' </summary>
    Friend WithEvents dgcCodigo As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio As DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion As DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total As DataGridViewTextBoxColumn
    Friend WithEvents cmdBuscarTipoComprobante As Button
    Friend WithEvents txtTipo_comprobante_afip As TextBox
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents BeneficioDto5672019ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As ToolStripStatusLabel
    Friend WithEvents txtSigno_moneda As ToolStripStatusLabel
    Friend WithEvents MonedaToolStripButton1 As ToolStripDropDownButton
    Friend WithEvents TipoMonedaExtranjeraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MonedaLocalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ListaPreciosToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents txtCodigoListaPreciosToolStripStatusLabel6 As ToolStripStatusLabel

    ''' <summary>
    ''' Byte limits the local number to 0 through 255, and Short limits the other NUMERO_ fields to
    ''' 32767.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    Public PARAMETRO_TIPO_ACTIVIDAD As mTiposGeneral.TiposActividadENUM

    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Private TIPO_CONTROL_ENTREGA As mTiposGeneral.TiposControlEntregaFacturaVentaENUM

    Private RetencionIVA As mTiposGeneral.TRetencionSufridaIVA

    Private CODIGO_COMPROBANTE_AFIP As Short

    Private NUMERO_CAEI As String
    Private FECHA_VENCE_CAEI As Date

    Private FECHA As Date

    Private PORCENTAJE_DESCUENTO As Decimal

    Private NUMERO_ALMACEN As Short
    Private NUMERO_UNIDAD_NEGOCIO As Byte
    Private NUMERO_ESTABLECIMIENTO As Short
    Private NUMERO_CAJA As Short

    Private SUMA_IMPORTE_CONTADO As Decimal

    Private IMPORTE_PAGADO As Decimal

    Private TIPO_BENEFICIO_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even when components.Dispose throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed components
            ' are left alone. The Nothing check covers a form that never created a components
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
