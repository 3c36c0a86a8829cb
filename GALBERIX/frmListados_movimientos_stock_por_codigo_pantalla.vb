' When the form loads, it wraps the caller's SQL text as a subquery, fetches the movements dated
' within the inclusive date range and binds them to the grid. TOTALIZA then derives the opening
' stock, the period totals and the closing stock. The callers must set PARAMETRO_VISTA_SQL and
' both dates before the form is shown.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient


Public Class frmListados_movimientos_stock_por_codigo_pantalla 

    Public PARAMETRO_LISTA As ListView
    ''' <summary>
    ''' Inserted verbatim into both queries, so it must be a complete SELECT that exposes FECHA,
    ''' REGISTRO, F_ALTA, CANTIDAD_INGRESO and CANTIDAD_EGRESO.
    ''' </summary>
    Public PARAMETRO_VISTA_SQL As String

    Public PARAMETRO_FECHA_DESDE As DateTime
    Public PARAMETRO_FECHA_HASTA As DateTime

    ''' <summary>
    ''' Holds only the rows inside the range; TOTALIZA sums these rows, so it must be filled first.
    ''' </summary>
    Private dtSTOCK As New DataTable
    Private bsSTOCK As BindingSource = New BindingSource


    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim Consulta_sql As String = "SELECT * " _
                              & "FROM (" & PARAMETRO_VISTA_SQL & ") AS VISTA " _
                              & "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " _
                              & "ORDER BY FECHA, REGISTRO"


        Using dtsqlX As New SqlDataAdapter(Consulta_sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtsqlX.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
            dtsqlX.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
            dtsqlX.Fill(dtSTOCK)
            bsSTOCK.DataSource = dtSTOCK
            ' Reorders only the grid view; dtSTOCK keeps the query's FECHA, REGISTRO order.
            bsSTOCK.Sort = "FECHA, F_ALTA"
            dg2.AutoGenerateColumns = False
            dg2.DataSource = bsSTOCK
        End Using

        TOTALIZA()

    End Sub
    Private Sub TOTALIZA()
        Dim dt0 As New DataTable
        ' SUM over no earlier rows gives NULL, so ISNULL makes the result 0 and the query always
        ' returns one row.
        Dim Consulta_sql As String = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " _
                                     & "FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS " _
                                     & "WHERE FECHA < @FECHA_DESDE"
        Using dtsqlX As New SqlDataAdapter(Consulta_sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtsqlX.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            dtsqlX.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
            dtsqlX.Fill(dt0)
        End Using

        Dim xsuma_ingreso As Decimal = 0
        Dim xsuma_egreso As Decimal = 0

        For Each XROW As DataRow In dtSTOCK.Rows
            xsuma_ingreso = xsuma_ingreso + CDec(XROW("CANTIDAD_INGRESO"))
            xsuma_egreso = xsuma_egreso + CDec(XROW("CANTIDAD_EGRESO"))
        Next

        txtStock_inicial.Text = Format(dt0.Rows(0)("STOCK_INICIAL"), "#,###,##0.00")
        txtTotal_ingreso.Text = Format(xsuma_ingreso, "#,###,##0.00")
        txtTotal_egreso.Text = Format(xsuma_egreso, "#,###,##0.00")
        ' With an opening stock of 100, intake of 30 and outflow of 45, the closing stock is 100 +
        ' 30 - 45 = 85.
        txtStock_final.Text = Format(CDec(dt0.Rows(0)("STOCK_INICIAL")) + xsuma_ingreso - xsuma_egreso, "#,###,##0.00")

    End Sub


End Class
