' Holds the designer half of a Windows Forms dialog for treasury payment movements. It declares
' the dialog's controls, a set of public fields that other code can assign to pass in context, and
' private working state. Dispose releases the designer component container and then always defers
' to the base Form. The public fields cover the document, supplier, cash box, local number and
' movement type, the voucher total, two typed datasets, and three retention records, while private
' fields hold a binding source and the form's own retention values.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix.Global_Configuracion_Local
Imports System.Data.SqlClient
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Encripta_Lib.Global_Encripta_Lib
Imports ValleVo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched. The container can also be Nothing if no designer
            ' components were ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Lets the base Form release its window handle and child controls, in both the
            ' explicit and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in the partial class attach to these controls' events with Handles
    ''' clauses, and rebinds those handlers whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents txtTotal_orden_pago As System.Windows.Forms.Label
    Friend WithEvents txtLeyendaTotal As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AgregarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificarImporteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvcCodigo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtImporte_saldo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_pagos As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitarToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtSigno_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdSaldoCtaCte As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtImporte_cuenta_corriente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lvcDescripcion As System.Windows.Forms.ColumnHeader

    Public PARAMETRO_FECHA As Date
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    Public PARAMETRO_TIPO_DOCUMENTO As TiposDocumentoENUM
    Public PARAMETRO_NUMERO_DOCUMENTO As String
    Public PARAMETRO_NUMERO_CAJA As Short
    Public PARAMETRO_ADMITE_RETENCIONES As Boolean
    ''' <summary>
    ''' Decimal keeps money amounts exact, so 0.1 plus 0.2 gives exactly 0.3 without binary rounding
    ''' drift.
    ''' </summary>
    Public PARAMETRO_TOTAL_COMPROBANTE As Decimal
    Public PARAMETRO_DATASET_ASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' The Ganancias, IVA and SUSS retention inputs each have their own type, matched one to one by
    ''' the private fields below.
    ''' </summary>
    Public PARAMETRO_RETENCION_PRACTICADA_GANANCIAS As TRetencionPracticadaGanancias
    Public PARAMETRO_RETENCION_PRACTICADA_IVA As TRetencionPracticadaIVA
    Public PARAMETRO_RETENCION_PRACTICADA_SUSS As TRetencionPracticadaSUSS
    Public PARAMETRO_TIPO_MOVIMIENTO As TiposMovimientosTesoreriaENUM
    Public PARAMETRO_NUMERO_LOCAL_MOVIMIENTO As Byte
    Public PARAMETRO_REGISTRO_MOVIMIENTO As Integer
    Public PARAMETRO_TESORERIA_ORDENES_PAGO As DataSetMovimientos_tesoreria_ordenes_pago
    Public PARAMETRO_CODIGO_REGIMEN_RETENCION_GANANCIAS As Integer

    ''' <summary>
    ''' Declared without an instance, so it stays Nothing until something assigns it.
    ''' </summary>
    Private bsASIENTOS_TESORERIA_IMPUTACIONES As BindingSource


    ''' <summary>
    ''' These are separate from the public PARAMETRO_RETENCION_PRACTICADA fields of the same types.
    ''' A value stored here is not visible through the public fields unless it is also assigned
    ''' there.
    ''' </summary>
    Private RetencionPracticadaGanancias As TRetencionPracticadaGanancias
    Private RetencionPracticadaIVA As TRetencionPracticadaIVA
    Private RetencionPracticadaSUSS As TRetencionPracticadaSUSS

End Class
