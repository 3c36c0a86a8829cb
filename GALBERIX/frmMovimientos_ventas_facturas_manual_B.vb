' Declares the designer side of the form: a Dispose override that releases its component
' container, the toolbar and status-strip controls for currency, customers and price list, and
' plain fields that hold the invoice's parameters and working state for the rest of the class to
' read and set, such as dates, discount, store and cash-box numbers, and paid amounts.
Imports Fenix_Datos_GT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos_ventas_facturas_manual_B
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' Components are released only on an explicit Dispose call; when disposing is False,
            ' only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MonedaToolStripButton1 As ToolStripDropDownButton
    Friend WithEvents TipoMonedaExtranjeraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MonedaLocalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ClientesToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents PadrónDeClientesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AgregarClienteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesdeServidorAFIPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ListaPreciosToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents txtCodigoListaPreciosToolStripStatusLabel6 As ToolStripStatusLabel

    ''' <summary>
    ''' These fields are public, so code outside the form can assign them; Byte limits the local
    ''' number to 0 through 255.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_TIPO_ACTIVIDAD As mTiposGeneral.TiposActividadENUM
    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    Dim RetencionIVA As mTiposGeneral.TRetencionSufridaIVA

    Private TIPO_CONTROL_ENTREGA As mTiposGeneral.TiposControlEntregaFacturaVentaENUM
    Private CODIGO_COMPROBANTE_AFIP As Short
    ''' <summary>
    ''' This number is kept next to its expiry date on the following line.
    ''' </summary>
    Private NUMERO_CAEI As String
    Private FECHA_VENCE_CAEI As Date

    Private FECHA As Date
    Private PORCENTAJE_DESCUENTO As Decimal
    Private NUMERO_ALMACEN As Short
    Private NUMERO_UNIDAD_NEGOCIO As Byte
    Private NUMERO_ESTABLECIMIENTO As Short
    Private NUMERO_CAJA As Short


    ''' <summary>
    ''' Decimal keeps currency sums exact, without binary floating-point rounding.
    ''' </summary>
    Private SUMA_IMPORTE_CONTADO As Decimal
    Private IMPORTE_PAGADO As Decimal

End Class
