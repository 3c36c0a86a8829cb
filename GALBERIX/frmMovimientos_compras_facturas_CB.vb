Imports Fenix_Datos_GT
Imports Fenix_Facturacion_GT
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public fields can be read and written by any code holding the form, with no validation on
    ''' assignment; this one starts at 0.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Int32
    ''' <summary>
    ''' An enum field starts at the underlying value 0, whether or not the enum defines a member
    ''' with that value.
    ''' </summary>
    Public PARAMETRO_TIPO_CONTROL_ENTREGA As Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaCompraENUM
    ''' <summary>
    ''' Also Int16, so only values from -32768 to 32767 can be assigned.
    ''' </summary>
    Public PARAMETRO_NUMERO_ALMACEN As Int16

    Private CODIGO_COMPROBANTE_AFIP As Int16
    ''' <summary>
    ''' Date fields start as Date.MinValue (1/1/0001), not Nothing, so an unassigned date cannot be
    ''' detected with a Nothing check.
    ''' </summary>
    Private FECHA_COMPROBANTE As Date
    ''' <summary>
    ''' String fields start as Nothing, so calling instance methods on them before they are assigned
    ''' throws NullReferenceException.
    ''' </summary>
    Private NUMERO_CAE As String
    Private VENCIMIENTO_CAE As Date
    Private FECHA_VENCE As Date


    'Variables controles validacion
    ''' <summary>
    ''' Boolean flags start False until code sets them.
    ''' </summary>
    Private flag_ErrorInterceptable_FECAESolicitar As Boolean

    'Variables para actualizacion BD

    ''' <summary>
    ''' Int16 caps this counter at 32767. Going past that raises OverflowException unless integer
    ''' overflow checks are turned off for the project.
    ''' </summary>
    Private RENGLON As Int16

    Private REGISTRO_CENTRO_COSTO As Int32

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its own resources even when
        ' disposing the component container throws.
        Try
            ' components stays Nothing when the designer added no component that needs disposing,
            ' so it must be checked first. When disposing is False the call comes from the
            ' finalizer, and managed objects must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Must run on every path; skipping it leaves the base form's window and child controls
            ' unreleased.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
