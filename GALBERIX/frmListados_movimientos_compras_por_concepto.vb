' Declares the designer-managed half of a Windows Forms form: the controls it holds and the
' Dispose override that frees its designer components. The controls are toolbar buttons and
' separators, a drop-down button with two menu items, two date pickers with two masked text boxes,
' a save dialog, a status strip with three labels, two tab controls with their pages, and four
' list views with column headers. Layout, property values and event handlers all live in other
' parts of the partial class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. The components field stays Nothing when the designer added no
            ' components that need disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally so the form still releases its window handle and base
            ' resources even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause on one of these fields receive that
    ''' control's events, and assigning another control to the field moves those handlers with it;
    ''' Friend makes each control reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents PantallaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A DateTimePicker always holds a valid DateTime value, while a MaskedTextBox only accepts the
    ''' characters its Mask property allows, so text read from the masked boxes may still need
    ''' parsing into a date.
    ''' </summary>
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A SaveFileDialog only offers a usable path in FileName when ShowDialog returns
    ''' DialogResult.OK.
    ''' </summary>
    Friend WithEvents SaveDlg As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Each ToolStripStatusLabel shows its Text property inside the StatusStrip that holds it.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TabControl shows one TabPage at a time; SelectedTab or SelectedIndex reports which page is
    ''' current.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageItemsVenta As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageItemsVentaNoagrupado As System.Windows.Forms.TabPage
    Friend WithEvents TabPageItemsVentaPorFamilia As System.Windows.Forms.TabPage
    Friend WithEvents TabPageConceptosGasto As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ColumnHeader only appears when its ListView is in Details view, and each item's subitems
    ''' line up with the columns by index.
    ''' </summary>
    Friend WithEvents lvItemsFamilia As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ToolStripDropDownButton shows its DropDownItems list when clicked, and each
    ''' ToolStripMenuItem raises Click when it is chosen.
    ''' </summary>
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ItemsDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComprobantesDeCompraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TituloFiltroToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabPageItemsVentaPorProveedor As System.Windows.Forms.TabPage
    Friend WithEvents lvItemsPorProveedores As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcNumero_proveedor As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcNombre As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageItemsVentaPorMes As System.Windows.Forms.TabPage
    Friend WithEvents lvItemsPorMes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SeleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeseleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPageItemsVentaPorAlmacen As System.Windows.Forms.TabPage
    Friend WithEvents lvItemsPorAlmacen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider line between the buttons on either side of it and
    ''' raises no events of its own.
    ''' </summary>
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator

End Class
