' Declares the form's state as fields: public parameter values that any code holding a form
' instance can assign, and class-level Dim fields that stay private to the form.
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_ventas_facturas_A
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Until assigned, each of these fields holds its type's zero value, so an enum field starts at
    ''' whichever member equals zero.
    ''' </summary>
    Public PARAMETRO_TIPO_COMPROBANTE As mTiposGeneral.TiposComprobanteENUM
    Public PARAMETRO_PUNTO_VENTA As Integer
    Public PARAMETRO_NUMERO_CAJA As Int16
    Public PARAMETRO_NUMERO_ALMACEN As Int16
    Public PARAMETRO_TIPO_FORMA_EMISION As mTiposGeneral.TiposFormaEmisionFacturaENUM
    Public PARAMETRO_NUMERO_VENDEDOR As Integer
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public PARAMETRO_TIPO_CONTROL_ENTREGA As mTiposGeneral.TiposControlEntregaFacturaVentaENUM
    ''' <summary>
    ''' Byte limits this value to 0 through 255, and Int16 above allows up to 32767.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_NC As Byte

    Public PARAMETRO_REGISTRO_FACTURA_NC As Integer
    Public PARAMETRO_REGISTRO_PRESUPUESTO As Integer
    Public PARAMETRO_REGISTRO_PEDIDO As Integer
    Public PARAMETRO_TIPO_ACTIVIDAD As mTiposGeneral.TiposActividadENUM
    Public PARAMETRO_REGISTRO_PERFIL_VENTAS As Integer
    Public PARAMETRO_NUMERO_UNIDAD_NEGOCIO As Byte
        Public PARAMETRO_NUMERO_ESTABLECIMIENTO As Int16
    ''' <summary>
    ''' Dim at class level makes a field Private, so only code of this class can reach it.
    ''' </summary>
    Dim flag_ErrorInterceptable_FECAESolicitar As Boolean
    Dim RetencionIVA As Fenix_Datos_GT.mTiposGeneral.TRetencionSufridaIVA
    Dim CODIGO_COMPROBANTE_AFIP As Short
    ''' <summary>
    ''' DateTime and Date name the same type in Visual Basic.
    ''' </summary>
    Dim FECHA_VENCE_CAEI As DateTime
        Dim FECHA, FECHA_DESDE, FECHA_HASTA, FECHA_VENCE As Date
        Dim NUMERO1 As Integer
    Dim TIPO_CONCEPTO_FE As Fenix_Datos_GT.mTiposGeneral.TiposConceptoFacturaVentaENUM
    Dim HOJAS As Byte
    Dim IMPORTE_PAGADO As Decimal
    Dim SUMA_IMPORTE_CONTADO As Decimal

        ''' <summary>
        ''' Typed as Object, so member access on this field binds late, at run time.
        ''' </summary>
        Dim TiposRegistroVentasFacturas As Object
        Dim TIPO_BENEFICIO_DCTO_567_2019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019
End Class
