' Holds the controls and form-level state of a Windows Forms window, split as a partial class so
' the designer's members and hand-written fields share one type. Menu items, status labels and a
' grid of text columns are declared here. The public parameter fields are meant to be assigned by
' whoever creates the form. The private fields keep dates, numbers and amounts alive between the
' form's event handlers.
Imports System.Convert
Imports System.Drawing
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.Module1
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.mClases_Generales
Imports Fenix_Datos_GT.DS_Database
Imports Fenix_Datos_GT.DS_Facturacion
Imports Fenix_Datos_GT.DS_Logistica
Imports Fenix_Datos_GT.DS_Tablas_General
Imports Fenix_Datos_GT.DS_Tablas_Descubiertos
Imports Fenix_Datos_GT.DS_Tablas_Padron
Imports ZenlaNix.mClases_Configuracion
Imports Fenix_Facturacion_Electronica
Imports Fenix_Datos_GT.DS_SubTablas
Imports Fenix_Codigo_Impuestos_Estatico_GT
Imports Fenix_Datos_GT.DS_Tablas_Impositiva
Imports Fenix_Generacion_Factuas_Borrador_GT.mClases_Facturas
Imports Fenix_Documentos_GT
Imports Fenix_Facturacion_Electronica
Imports Fenix_Codigo_Impuestos_Dinamico_GT
Imports GALBERIX.mClases_Generales_FE

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in any part of this partial class attach to these controls through
    ''' Handles clauses, and re-attach if a control is replaced.
    ''' </summary>
    Friend WithEvents TipoMonedaDolaresDOLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtDescripcion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtTipo_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtCotizacion_moneda As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImpuestosToolStripButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Every grid column is a plain text-box column, so each cell value has to be converted to a
    ''' number or date wherever it is read.
    ''' </summary>
    Friend WithEvents dgcValido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcRenglon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_item_stock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_unidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUnidad_medida As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_neto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_final As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_bonificacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_porcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_iva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImporte_total As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPorcentaje_impuesto_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_interno_fijo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_iclygn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcImpuesto_th As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcCodigo_lista_precios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPrecio_tabla_items As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "DECLARACIONES"

    'Variable que se carga por el instanciador de la ventana con el numero de local actual de 1 a 255
    Public PARAMETRO_NUMERO_VENDEDOR As Integer
    ''' <summary>
    ''' Public fields, so the caller can set them after construction and before showing the form; if
    ''' left unset, the integers are 0.
    ''' </summary>
    Public PARAMETRO_PUNTO_VENTA As Integer
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    ''' <summary>
    ''' Typed with the imported enumeration, so only its members are meant to be assigned, although
    ''' VB will accept a cast integer.
    ''' </summary>
    Public PARAMETRO_TIPO_ACTIVIDAD As TiposActividadENUM

    ''' <summary>
    ''' A class-level Boolean starts as False and keeps whatever value it was last given until it is
    ''' reset.
    ''' </summary>
    Dim flag_ErrorInterceptable_FECAESolicitar As Boolean

    ''' <summary>
    ''' Date fields that are never assigned keep Date.MinValue, so code using them should check that
    ''' they were set.
    ''' </summary>
    Dim FECHA As Date
    Dim NUMERO1 As Integer
    ''' <summary>
    ''' Byte holds 0 to 255; assigning 256 or more raises an OverflowException under default
    ''' checking.
    ''' </summary>
    Dim TIPO_CONCEPTO As Byte
    Dim FECHA_DESDE As Date
    Dim FECHA_HASTA As Date
    Dim HOJAS As Byte
    Dim FECHA_VENCE As Date

    ''' <summary>
    ''' Decimal avoids binary rounding on money and starts at 0.
    ''' </summary>
    Dim IMPORTE_PAGADO As Decimal


    Dim REGISTRO_PERFIL_VENTAS As Integer

    'DATOS PARA BENEFICIO IMPOSITIVO DTO 567/2019
    Dim TIPO_BENEFICIO_INSCRIPTOS_DCTO_567_2019 As TiposBeneficioInscriptosIVADto5672019
#End Region


End Class
