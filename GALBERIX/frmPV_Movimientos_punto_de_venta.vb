' Declares part of a designer-generated Windows Forms form for point-of-sale movements. It
' disposes the designer's component container, declares toolbar and status-bar controls, and holds
' the state used while building a ticket. Public fields take caller parameters: vendor, cash
' register and activity type. Private fields hold the voucher identity, customer document and VAT
' condition, the discount, the running totals per tax category, and the payment, change and
' current-account amounts.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The Nothing check covers a form that never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents RecargoToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarItemVentaToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MailToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ConsolaPreciosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel14 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Despite its prefix this is a ToolStripStatusLabel, so it only displays a value through Text
    ''' and accepts no input.
    ''' </summary>
    Friend WithEvents txtImporte_saldo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents QuitarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TipoComprobanteToolStripStatusLabel15 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HoraToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ListaPreciosTiqueToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator

    'CONSTRUCCION DEL TIQUE

    Public PARAMETRO_NUMERO_VENDEDOR As Integer
    ''' <summary>
    ''' These are public so the caller can set them before showing the form. As an Int16, the
    ''' register number ranges from -32768 to 32767.
    ''' </summary>
    Public PARAMETRO_NUMERO_CAJA As Int16
    Public PARAMETRO_TIPO_ACTIVIDAD As TiposActividadENUM
    Private ESTADO_PUNTO_VENTA As TiposEstadoPuntoVentaENUM
    Private NUMERO1 As Integer
    Private NUMERO2 As Integer
    Private FECHA As Date
    Private TIPO_CONDICION_VENTA As TiposCondicionVentaENUM
    Private TIPO_FORMA_EMISION As TiposFormaEmisionFacturaENUM
    Private CODIGO_PERCEPCION_MISIONES As Int16
    ''' <summary>
    ''' As a Byte this is limited to 0 through 255, and assigning a larger value throws an
    ''' OverflowException.
    ''' </summary>
    Private NUMERO_UNIDAD_NEGOCIO As Byte
    Private NUMERO_ESTABLECIMIENTO As Int16
    Private RENGLON As Int16

    Private bs As BindingSource
    Private TIPO_COMPROBANTE As TiposComprobanteENUM
    Private TIPO_DOCUMENTO As TiposDocumentoENUM
    Private NUMERO_DOCUMENTO As String
    Private TIPO_CONDICION_IVA As TiposCondicionIVAClientesENUM
    Private MAIL As String
    Private TIPO_COMPROBANTE_INICIAL As TiposComprobanteENUM
    ''' <summary>
    ''' The discount is kept both as an amount and as a percentage. Decimal keeps money values free
    ''' of binary rounding error.
    ''' </summary>
    Private IMPORTE_DESCUENTO As Decimal
    Private PORCENTAJE_DESCUENTO As Decimal
    ''' <summary>
    ''' The SUMA_ fields keep one separate total for each amount and tax category of the ticket.
    ''' </summary>
    Private SUMA_IMPORTE_DESCUENTO As Decimal
    Private SUMA_IMPORTE_GRAVADO As Decimal
    Private SUMA_IMPORTE_EXENTO As Decimal
    Private SUMA_IMPORTE_NO_GRAVADO As Decimal
    Private SUMA_IMPORTE_IVA As Decimal
    Private SUMA_IMPORTE_IMPUESTOS_INTERNOS As Decimal
    Private SUMA_IMPORTE_IMPUESTO_ICLYGN As Decimal
    Private SUMA_IMPORTE_IMPUESTO_TH As Decimal
    Private SUMA_IMPORTE_PERCEPCION_IIBB As Decimal
    Private SUMA_IMPORTE_PERCEPCION_MUNICIPAL As Decimal
    Private IMPORTE_TOTAL As Decimal
    Private IMPORTE_PAGOS As Decimal
    Private IMPORTE_VUELTO As Decimal
    Private IMPORTE_CUENTA_CORRIENTE As Decimal
    Private REDONDEO_CONTABLE As Decimal
    Private REGISTRO As Integer
    Private PORCENTAJE_RECARGO_CTACTE As Decimal
    Private CODIGO_LISTA_PRECIOS_TIQUE As Integer

End Class
