' Partial form that declares a ListView with three columns and two SQL WHERE fragments for remitos
' and items, both starting at CONST_FILTRO_NULO, and calls InitializeComponent when constructed.
Option Explicit On
Option Strict On

Imports Fenix_Datos_GT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListados_movimientos_ventas_remitos_por_item
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvAlmacen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' The remito and item filters are kept as separate strings.
    ''' </summary>
    Private SQL_WHERE_REMITOS As String = CONST_FILTRO_NULO
    Private SQL_WHERE_ITEMS As String = CONST_FILTRO_NULO

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False on the finalizer path, where managed components must be left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base Form still disposes even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
