' Partial class for a Windows Forms form that holds a toolbar of buttons, a status strip, two date
' pickers and a tab control whose pages host list views with column headers, plus two string
' fields for the form's own use. The constructor runs InitializeComponent before anything else,
' and Dispose releases the designer's component container before the base form cleans up. The
' control fields are WithEvents, so any handler declared with Handles on them is attached whenever
' the field is assigned. SQL_PARAMETROS_BUSCAR starts as a condition that every row satisfies.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, because every control field declared below is Nothing
    ''' until it is assigned, and any code that touches a control before that would fail with a null
    ''' reference.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone. The container can also be Nothing if no designer component ever needed
            ' one.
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
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-based
    ''' event handlers onto the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents PantallaToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ImpresoraToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ExcelToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents SeleccionarTodoToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents DeseleccionarTodoToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents SalirToolStripButton As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents tc As TabControl
    Friend WithEvents TabPageProveedor As TabPage
    Friend WithEvents TabPageMateriaPrima As TabPage
    Friend WithEvents TabPageCuadrillero As TabPage
    Friend WithEvents TabPageChacra As TabPage
    Friend WithEvents TabPageGrupo1 As TabPage
    Friend WithEvents lvProveedores As ListView
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents lvChacra As ListView
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents TabPageMes As TabPage
    Friend WithEvents lvMeses As ListView
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents BuscarToolStripDropDownButton As ToolStripButton
    Friend WithEvents dtpHasta As DateTimePicker
    Friend WithEvents dtpDesde As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ActualizarToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents TabPageBascula As TabPage
    Friend WithEvents lvGrupo1 As ListView
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents lvBascula As ListView
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents TabPageNoAgrupado As TabPage

    ''' <summary>
    ''' As SQL, the condition 1 = 1 is true for every row, so this default filter matches
    ''' everything. Further conditions can be joined to it with AND without checking whether any
    ''' came before.
    ''' </summary>
    Dim SQL_PARAMETROS_BUSCAR As String = "1 = 1"

    Dim nombre_modulo As String = "Listado de tiques de báscula"

End Class
