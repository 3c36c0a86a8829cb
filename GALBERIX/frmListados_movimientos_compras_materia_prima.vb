' Declares the designer half of a Windows Forms window for a listing filtered by raw material,
' supplier, date range and other criteria, with toolbar, status bar and a tab control of list
' views. Dispose releases the designer's component container before the base form disposes itself.
' The constructor runs InitializeComponent, which creates and wires the controls declared here.
' Two private strings hold form-wide state: a default SQL filter and a module title.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form is disposed even if disposing the container throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True), not from
            ' the finalizer. The container stays Nothing when the form has no non-control
            ' components, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last so the base class can release its window handle and child controls after
            ' the container is gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the form's handlers attach to these controls through Handles clauses, and
    ''' rebinds those handlers if a field is reassigned.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeseleccionarTodoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TituloFiltroToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Tab control whose pages hold the list views for suppliers, crews, farms and months.
    ''' </summary>
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lvProveedores As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvCuadrilleros As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvChacra As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents lvMeses As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Declared as a plain ToolStripButton, so it raises Click and shows no drop-down.
    ''' </summary>
    Friend WithEvents BuscarToolStripDropDownButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFecha_hasta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFecha_desde As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its prefix this is a Label, so its text is display-only and not editable by the
    ''' user.
    ''' </summary>
    Friend WithEvents txtDescripcion As System.Windows.Forms.Label
    Friend WithEvents txtCodigo_materia_prima As System.Windows.Forms.TextBox
    Friend WithEvents cmdBuscarMateriaPrima As System.Windows.Forms.Button
    Friend WithEvents lblProveedor As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ActualizarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProcesandoToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' "1 = 1" is always true, so a WHERE clause made of this string alone matches every row.
    ''' </summary>
    Private SQL_PARAMETROS_BUSCAR As String = "1 = 1" 'Se usa para buscar en la consulta sql es este formulario. WHERE ...

    ''' <summary>
    ''' Module title text kept for use elsewhere in the form.
    ''' </summary>
    Private nombre_modulo As String = "Listado de tiques de báscula"

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
