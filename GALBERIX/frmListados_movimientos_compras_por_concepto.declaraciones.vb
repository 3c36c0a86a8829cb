' Holds the form's two WHERE filter strings and an Excel exporter whose ordered column list the
' constructor builds right after InitializeComponent.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Partial Public Class frmListados_movimientos_compras_por_concepto
    Inherits System.Windows.Forms.Form

    Dim SQL_WHERE_COMPRAS_FACTURAS As String = mCONSTANTES.CONST_FILTRO_NULO
    Dim SQL_WHERE_ITEMS_VENTA As String = mCONSTANTES.CONST_FILTRO_NULO
    ''' <summary>
    ''' The exporter's column list is filled only in this constructor, once per form instance.
    ''' </summary>
    Dim oExportarExcel As New ClassExportarHojaExcel

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        oExportarExcel.AgregarCampo("FECHA", "FECHA", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("DESCRIPCION_CORTA_TIPO_COMPROBANTE", "TIPO DE COMPROBANTE", "IZQUIERDA", False, "")
        ' Zero-padded patterns show the point of sale with five digits and the voucher number with
        ' eight, so 12 would appear as 00012.
        oExportarExcel.AgregarCampo("NUMERO1", "PUNTO DE VENTA", "IZQUIERDA", False, "00000")
        oExportarExcel.AgregarCampo("NUMERO2", "NUMERO DE COMPROBANTE", "IZQUIERDA", False, "00000000")
        oExportarExcel.AgregarCampo("NOMBRE", "NOMBRE", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("NUMERO_PROVEEDOR", "Nº DE PROVEEDOR", "IZQUIERDA", False, "")
        oExportarExcel.AgregarCampo("DESCRIPCION_FACTURA", "DESCRIPCION", "IZQUIERDA", False, "")
        ' Price and quantity take their formats from shared functions, while the three amounts use
        ' a fixed two-decimal grouped pattern.
        oExportarExcel.AgregarCampo("PRECIO", "PRECIO", "DERECHA", False, FORMATO_PRECIO())
        ' The flag is True only for quantity and the three amount columns.
        oExportarExcel.AgregarCampo("CANTIDAD", "CANTIDAD", "DERECHA", True, FORMATO_CANTIDAD())
        oExportarExcel.AgregarCampo("IMPORTE_NETO", "IMPORTE NETO", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("IMPORTE_IVA", "IMPORTE IVA", "DERECHA", True, "###,###,##0.00")
        oExportarExcel.AgregarCampo("IMPORTE_TOTAL", "IMPORTE TOTAL", "DERECHA", True, "###,###,##0.00")

    End Sub

End Class
