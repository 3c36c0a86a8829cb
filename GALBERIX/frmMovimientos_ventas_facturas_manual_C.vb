' Holds the disposal logic and part of the field set of a designer-generated partial Windows Forms
' class. Dispose releases the designer component container and then always hands off to the base
' form. The fields hold toolbar and status-strip items, externally assignable parameters, and
' private voucher, location and total state, each starting at its type's default until assigned.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mSeguridad
Imports Fenix_Datos_GT.mFunciones
Imports Fenix_Datos_GT.mPostCalculos
Imports Fenix_Datos_GT.mTiposVenta.TiposCalculoVentas
Imports Fenix_Datos_GT.mTiposVenta.TiposVencimientoImportePagoVentas
Imports Fenix_Datos_GT.mTiposVenta.TiposControlEntregaFacturaVenta
Imports Fenix_Datos_GT.mTiposGeneral.TiposCalculoMonedaExtranjera
Imports Fenix_Datos_GT.mTipos.Retenciones_Impositivas
Imports Fenix_Datos_GT.mTiposVenta

Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Datos_GT.DataSetMovimientos_retenciones_impositivas_sufridas

Imports Fenix.mArmaListados
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports DataSetMovimientos_ventas_facturas_C


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos_ventas_facturas_manual_C
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures MyBase.Dispose still runs if disposing the component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only if it was ever created.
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
    ''' WithEvents lets Handles clauses bind to these items' events.
    ''' </summary>
    Friend WithEvents TipoMonedaExtranjeraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonedaLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaPreciosToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCodigoListaPreciosToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' Public, so code outside the form can assign these; unassigned, they read 0, False or the
    ''' enum's zero value.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_ASUAR As Boolean
    Public PARAMETRO_TIPO_ACTIVIDAD As Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Private TIPO_CONTROL_ENTREGA As Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM

    Private CODIGO_COMPROBANTE_AFIP As Short
    ''' <summary>
    ''' Until assigned, both dates hold Date.MinValue and NUMERO_CAE is Nothing.
    ''' </summary>
    Private FECHA_COMPROBANTE As Date
    Private NUMERO_CAE As String
    Private VENCIMIENTO_CAE As Date

    Private NUMERO_ALMACEN As Short
    Private NUMERO_UNIDAD_NEGOCIO As Byte
    Private NUMERO_ESTABLECIMIENTO As Short
    Private NUMERO_CAJA As Short

    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    Private RetencionIVA As mTiposGeneral.TRetencionSufridaIVA

    ''' <summary>
    ''' A class-level Dim is Private, and this total starts at 0.
    ''' </summary>
    Dim importe_total As Decimal


End Class
