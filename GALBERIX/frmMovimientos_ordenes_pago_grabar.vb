' Declares the designer half of a Windows Forms form: its grid, text box and label controls,
' public fields that code outside the form can set or read, private datasets and binding sources,
' and a Dispose override that releases the component container before base disposal.
Imports Fenix_Datos_GT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_ordenes_pago_grabar
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtCodigo_regimen_retencion_ganancias As System.Windows.Forms.TextBox
    Friend WithEvents dgORDENES_PAGO_OTROS_CONCEPTOS As System.Windows.Forms.DataGridView
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dgcOtros_conceptos_renglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOtros_conceptos_detalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcOtros_conceptos_importe As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public, so a caller can read it after the form closes; it stays False until something
    ''' assigns it.
    ''' </summary>
    Public CANCELADO As Boolean

    ''' <summary>
    ''' These parameter fields are zero until a caller assigns them; the cash box number is a Short,
    ''' so it cannot exceed 32767.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_PUNTO_VENTA As Integer
    Public PARAMETRO_NUMERO_CAJA As Short
    Private numero_proveedor_mostrado As Integer

    ''' <summary>
    ''' Created with New, so each form instance owns its own dataset.
    ''' </summary>
    Private dsASIENTOS_TESORERIA As New DataSetASIENTOS_TESORERIA

    Private RetencionPracticadaGanancias As mTiposGeneral.TRetencionPracticadaGanancias
    Private RetencionPracticadaIVA As mTiposGeneral.TRetencionPracticadaIVA
    Private RetencionPracticadaSUSS As mTiposGeneral.TRetencionPracticadaSUSS
    Private RetencionPracticadaINYM As mTiposGeneral.TRetencionPracticadaINYM

    Private dsMovimientos_ordenes_pago As New DataSetMovimientos_tesoreria_ordenes_pago

    Private bsCOMPRAS_FACTURAS As New BindingSource
    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned, unlike the other three binding
    ''' sources.
    ''' </summary>
    Private bsVENDEDOR_VENTAS_FACTURAS As BindingSource
    Private bsORDENES_PAGO_OTROS_CONCEPTOS As New BindingSource
    Private bsORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As New BindingSource

    Private renglon_otros_conceptos As Integer
    Private FECHA As Date
    Private NUMERO2 As Integer

    'pagos imputados a cta cte
    Private IMPORTE_PAGO_A_CUENTA_IMPUTADO As Decimal
    Private dsORDENES_PAGO As New DataSetORDENES_PAGO

    Private nombre_modulo As String

    Private RENGLON_TIQUE_NETO As Integer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if disposing the components throws.
        Try
            ' Components are released only on explicit disposal, not during finalization, and only
            ' when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
