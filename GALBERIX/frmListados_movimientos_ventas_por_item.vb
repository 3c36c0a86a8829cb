' Designer-side part of a Windows Forms form that releases its component container when disposed
' and declares three tab pages, each paired with a list view of three columns, plus a DataTable
' field.
Imports System.Math
Imports Newtonsoft.Json
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListados_movimientos_ventas_por_item
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if releasing the component
        ' container throws.
        Try
            ' Components are released only on explicit disposal (disposing True), not from
            ' finalization, and only when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; each tab page is followed by its
    ''' list view and three column headers.
    ''' </summary>
    Friend WithEvents TabPageAlmacen As System.Windows.Forms.TabPage
    Friend WithEvents lvAlmacenes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageTipoPorcentajeIVA As System.Windows.Forms.TabPage
    Friend WithEvents lvTipoPorcentajeIVA As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageTipoComprobante As System.Windows.Forms.TabPage
    Friend WithEvents lvTipoComprobante As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' Declared without New, so it holds Nothing until a table is assigned.
    ''' </summary>
    Dim dtEncabezadoXLSX As DataTable

End Class
