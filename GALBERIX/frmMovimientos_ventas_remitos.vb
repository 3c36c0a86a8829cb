' Designer-generated half of a Windows Forms form. It declares the form's menu items, separators,
' a drop-down button and the text and check-box columns of a data grid, and it overrides Dispose
' so the designer's component container is released along with the form. All controls are held in
' Friend WithEvents fields, so event handlers elsewhere in the class can bind to them with Handles
' clauses.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports GALBERIX.General
Imports GALBERIX.Funciones
Imports GALBERIX.Fechas
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_ventas_remitos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone. The Nothing check covers forms whose designer never created a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose releases the window handle and the child controls. It sits in
            ' Finally so this happens on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these items. Assigning a new instance to one of
    ''' these fields moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents ModificarNúmeroDeUnidadDeNegocioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarNúmeroDeEstablecimientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarNúmeroDeAlmacenQueEntregoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarNumeroVendedorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The grid columns are fields so code in the same assembly can refer to them directly, for
    ''' example when reading cell values by column.
    ''' </summary>
    Friend WithEvents dgcNumero_local As DataGridViewTextBoxColumn
    Friend WithEvents dgcRegistro As DataGridViewTextBoxColumn
    Friend WithEvents dgcAnulado As DataGridViewCheckBoxColumn
    Friend WithEvents dgcFecha As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero1 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero2 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_cliente As DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_documento As DataGridViewTextBoxColumn
    Friend WithEvents dgcNumero_documento As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_condicion_iva As DataGridViewTextBoxColumn
    Friend WithEvents dgcCondicion_venta As DataGridViewTextBoxColumn
    Friend WithEvents dgcNombre_provincia As DataGridViewTextBoxColumn
    Friend WithEvents dgcTransportista As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_control_facturacion As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion_tipo_forma_emision As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As DataGridViewTextBoxColumn
    Friend WithEvents dgcF_modi As DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These menu items are also WithEvents, so their Click events can be bound by Handles clauses
    ''' in the class.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnularToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RevertirAnuladoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    ''' <summary>
    ''' A drop-down button that groups the grid layout items declared below it.
    ''' </summary>
    Friend WithEvents VerToolStripButton3 As ToolStripDropDownButton
    Friend WithEvents VerCuadricualaUsuarioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerCuadriculaPredeterminadaToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents VerGuardarCuadriculaToolStripMenuItem As ToolStripMenuItem

End Class
