' Runs a caller-supplied SQL query once when the form loads, shows the rows in a grid sorted by
' date and numbers, then totals each amount column into text boxes. PARAMETRO_SUBCONSULTA_SQL must
' be assigned before the form is shown. TOTALIZA reads the same table that Load fills.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_ventas_facturas_pantalla_no_agrupado
    Dim dt As New DataTable
    ''' <summary>
    ''' The complete query text, executed exactly as given.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    Private Sub frmListadosMovimientosFacturas_no_agrupado_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim sql As String = PARAMETRO_SUBCONSULTA_SQL


        '-Traer datos
        Using da As New SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The result must contain every column named in the sort and in TOTALIZA, or the sort
            ' or the summing fails.
            da.Fill(dt)
        End Using

        Dim bs As New BindingSource()
        bs.DataSource = dt
        ' Sorting changes only the order shown in the grid. The rows in dt keep their query order,
        ' which does not change the totals.
        bs.Sort = "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
        ' Only the columns defined in the designer are shown, each bound to its own data property.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        TOTALIZA()
    End Sub

    Private Sub TOTALIZA()

        Dim total_gravado As Decimal = 0
        Dim total_exento As Decimal = 0
        Dim total_no_gravado As Decimal = 0
        Dim total_iva As Decimal = 0
        Dim total_percepcion_iva As Decimal = 0
        Dim total_percepcion_iibb As Decimal = 0
        Dim total_percepcion_municipal As Decimal = 0
        Dim total_iva_no_categorizados As Decimal = 0
        Dim total_impuestos_internos As Decimal = 0
        Dim total_iclygn As Decimal = 0
        Dim total_th As Decimal = 0
        Dim total_tasa_forestal As Decimal = 0
        Dim total As Decimal = 0

        Dim r As DataRow
        For Each r In dt.Rows
            ' Rows flagged anulado are left out of every total. A DBNull in anulado or in any
            ' amount column makes CBool or CDec throw.
            If Not CBool(r("anulado")) = True Then
                total_gravado += CDec(r("monto_gravado"))
                total_exento += CDec(r("monto_exento"))
                total_no_gravado += CDec(r("monto_no_gravado"))
                total_iva += CDec(r("monto_iva"))
                total_percepcion_iva += CDec(r("monto_percepcion_iva"))
                total_percepcion_iibb += CDec(r("monto_percepcion_iibb"))
                total_percepcion_municipal += CDec(r("monto_percepcion_municipal"))
                total_iva_no_categorizados += CDec(r("monto_percepcion_iva_no_categorizado"))
                total_impuestos_internos += CDec(r("monto_impuestos_internos"))
                total_iclygn += CDec(r("monto_impuesto_iclygn"))
                total_th += CDec(r("monto_impuesto_th"))
                total_tasa_forestal += CDec(r("monto_tasa_forestal"))
                total += CDec(r("monto_total"))
            End If
        Next

        ' The pattern uses the current culture's separators. For example, 1234567.5 shows as
        ' 1,234,567.50 and zero as 0.00.
        txtTotal_importe_gravado.Text = Format(total_gravado, "###,###,##0.00")
        txtTotal_importe_exento.Text = Format(total_exento, "###,###,##0.00")
        txtTotal_importe_no_gravado.Text = Format(total_no_gravado, "###,###,##0.00")
        txtTotal_importe_iva.Text = Format(total_iva, "###,###,##0.00")
        txtTotal_importe_percepcion_iva.Text = Format(total_percepcion_iva, "###,###,##0.00")
        txtTotal_importe_percepcion_iibb.Text = Format(total_percepcion_iibb, "###,###,##0.00")
        txtTotal_importe_percepcion_municipal.Text = Format(total_percepcion_municipal, "###,###,##0.00")
        txtTotal_importe_iva_no_categorizados.Text = Format(total_iva_no_categorizados, "###,###,##0.00")
        txtTotal_importe_impuestos_internos.Text = Format(total_impuestos_internos, "###,###,##0.00")
        txtTotal_importe_impuesto_iclygn.Text = Format(total_iclygn, "###,###,##0.00")
        txtTotal_importe_impuesto_th.Text = Format(total_th, "###,###,##0.00")
        txtTotal_importe_tasa_forestal.Text = Format(total_tasa_forestal, "###,###,##0.00")
        txtImporte_total.Text = Format(total, "###,###,##0.00")

        ' Counts every grid row, including the anulado rows that the totals skip.
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg.Rows.Count
    End Sub
End Class
