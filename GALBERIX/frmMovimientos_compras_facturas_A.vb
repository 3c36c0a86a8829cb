' Partial Windows Forms class that declares its grid columns, labels, combo box, text box, button
' and tool strip items as WithEvents fields, so Handles clauses in the class can bind their
' events. Public fields can be assigned from outside the form, and private fields hold state
' shared across its methods. Dispose frees the component container, then always calls the base
' Form's Dispose.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_compras_facturas_A
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtImporte_iva_computable As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_comprobante As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipo_comprobante_afip As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarTipoComprobante As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNumero_almacen As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CodigoItemProveedorToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImpuestosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtImporte_percepcion_municipal As System.Windows.Forms.Label
    Friend WithEvents txtImporte_percepcion_iibb As System.Windows.Forms.Label
    Friend WithEvents txtImporte_percepcion_iva As System.Windows.Forms.Label

    ''' <summary>
    ''' These are public, so the code that creates the form can set them.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_TIPO_CONTROL_ENTREGA As Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM
    Public PARAMETRO_NUMERO_ALMACEN As Short

    ''' <summary>
    ''' Until assigned, these hold their defaults: 0, Date.MinValue and False.
    ''' </summary>
    Private CODIGO_COMPROBANTE_AFIP As Short
    Private FECHA_COMPROBANTE As Date
    Private FECHA_VENCE As Date
    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    Private REGISTRO_CENTRO_COSTO As Integer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' components stays Nothing when no components were added. disposing is False during
            ' finalization, when other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
