' Declares part of a Windows Forms form: the controls it hosts as WithEvents fields, public
' parameter fields that outside code can set, private fields for state, and the Dispose override.
' The parameter fields use types from the imported Fenix_Datos_GT library, and nothing here reads
' or validates them, so they hold whatever callers assign before the form uses them.
Imports Fenix_Datos_GT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_ventas_remitos_grabar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to these controls through Handles
    ''' clauses, and assigning a different control to one of these fields moves those handlers to
    ''' the new control.
    ''' </summary>
    Friend WithEvents cmdImprimir_impresora_windows_preimpreso As System.Windows.Forms.Button
    Friend WithEvents PuntoVentaToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdGrabar As System.Windows.Forms.Button
    Friend WithEvents ImputarFacturasToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdNuevo_cliente As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_destinatario As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdImprimir_impresora_windows_hoja_lisa As System.Windows.Forms.Button
    Friend WithEvents PanelEscaner As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtEscaner As System.Windows.Forms.TextBox
    Friend WithEvents CantidadEscaner1ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CantidadEscaner2ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AlmacenToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NumeroVendedorToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_um As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public fields start at their defaults (zero for the numbers and the enums' zero value) until
    ''' outside code assigns them, and nothing here checks their range.
    ''' </summary>
    Public PARAMETRO_PUNTO_VENTA As Integer

    Public PARAMETRO_TIPO_FORMA_EMISION As Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionRemitosENUM
    Public PARAMETRO_TIPO_REMITO_VENTA As Fenix_Datos_GT.mTiposGeneral.TiposRemitoVentaENUM
    Public PARAMETRO_TIPO_CONTROL_FACTURACION As Fenix_Datos_GT.mTiposGeneral.TiposControlFacturacionRemitoENUM

    Public PARAMETRO_NUMERO_ALMACEN As Short

    ''' <summary>
    ''' This table stays Nothing until it is assigned, so any code reading it must handle a missing
    ''' table.
    ''' </summary>
    Private dtComprobantes_asociados As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable


    ''' <summary>
    ''' This string is Nothing until it is assigned.
    ''' </summary>
    Private LETRA As String


    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, not the current date.
    ''' </summary>
    Private FECHA As Date


    Private NUMERO2 As Integer


    Private BULTOS As Decimal

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form cleanup still runs even if disposing the components
        ' container throws.
        Try
            ' The components container is disposed only on an explicit Dispose call (disposing is
            ' True), not from a finalizer, and it is skipped while it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
