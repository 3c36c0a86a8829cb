' Shows sales invoice totals per business unit, with a drill-down into each unit's records. Load
' runs one aggregate query for each checked item in lv, filtered from the caller's subquery, and
' appends the result rows to a typed table. It then adds a TOTAL row that sums the amount columns
' and binds the table to dg1. Entering a unit row in dg1 reloads dg2 with that unit's records,
' while the total row clears dg2. The caller must set lv and PARAMETRO_SQL_SUBCONSULTA before the
' form loads, because Load reads both.
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_ventas_facturas_pantalla_por_unidad_negocio

    ''' <summary>
    ''' Each checked item's SubItems(1) text supplies the business unit number for one summary
    ''' query.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' This text is placed inside FROM (...), so it must be a full SELECT that exposes every column
    ''' both queries use.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String

    Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim lviItem As ListViewItem
        Dim sqlSelect As String

        ' 01 SUMARIZA MOVIMIENTOS POR UNIDAD DE NEGOCIO
        For Each lviItem In lv.CheckedItems
            ' Voided rows (ANULADO not 0) add 0 to each sum, and ISNULL turns a null sum into 0.
            ' Because of the WHERE and GROUP BY, a unit with no matching records returns no row at
            ' all.
            sqlSelect = "SELECT NUMERO_UNIDAD_NEGOCIO AS NUMERO, DESCRIPCION_UNIDAD_NEGOCIO AS DESCRIPCION, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL " & _
                    "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                    "WHERE NUMERO_UNIDAD_NEGOCIO = @pNUMERO_UNIDAD_NEGOCIO " & _
                    "GROUP BY NUMERO_UNIDAD_NEGOCIO , DESCRIPCION_UNIDAD_NEGOCIO"
            Using da As New SqlClient.SqlDataAdapter(sqlSelect, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@pNUMERO_UNIDAD_NEGOCIO", lviItem.SubItems(1).Text)
                ' Fill appends to the same table on each pass, so the rows build up in checked
                ' order.
                da.Fill(ds.TABLA_UNIDADES_NEGOCIO)
            End Using
        Next

        Dim registro_total As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_UNIDADES_NEGOCIORow = ds.TABLA_UNIDADES_NEGOCIO.NewTABLA_UNIDADES_NEGOCIORow
        registro_total.DESCRIPCION = "TOTAL"

        ' Columns 0 and 1 (number and description) are skipped. The amounts are set to 0 first
        ' because the new row's fields start as DBNull, which CDec cannot convert.
        For y As Integer = 2 To ds.TABLA_UNIDADES_NEGOCIO.Columns.Count - 1
            registro_total(y) = 0
        Next

        ' 02 SUMA X COLUMNA
        For Each r As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_UNIDADES_NEGOCIORow In ds.TABLA_UNIDADES_NEGOCIO
            For y As Integer = 2 To ds.TABLA_UNIDADES_NEGOCIO.Columns.Count - 1
                ' For example, units with SUM_TOTAL values of 100 and 50 give the total row 150.
                ' The total row is not in the table yet, so it is never added to itself.
                registro_total(y) = CDec(registro_total(y)) + CDec(r(y))
            Next
        Next
        ' The total is added last, so it becomes the final row, which the styling and dg1_RowEnter
        ' rely on.
        ds.TABLA_UNIDADES_NEGOCIO.AddTABLA_UNIDADES_NEGOCIORow(registro_total)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_UNIDADES_NEGOCIO

        For Each column As DataGridViewColumn In dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' Setting the current cell raises RowEnter for row 0, which loads the first unit's records
        ' into dg2.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' If dg1 holds only one row, that row is the total, and dg2 is cleared.
        If dg1.Rows.Count > 1 Then
            ' The last index is the total row, which has no unit number, so it gets no detail
            ' query.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    cn.Open()

                    'Ordena por fecha, punto de venta, tipo y numero de comprobante
                    Dim sentencia_sql As String = "SELECT * FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS PARAMETRO_SUBCONSULTASQL WHERE NUMERO_UNIDAD_NEGOCIO = @pNUMERO_UNIDAD_NEGOCIO ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using adaptador As New SqlClient.SqlDataAdapter(sentencia_sql, cn)

                        ' The unit number is read from the row the user entered, not from lv.
                        adaptador.SelectCommand.Parameters.AddWithValue("@pNUMERO_UNIDAD_NEGOCIO", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)

                        Dim tabla As New DataTable
                        adaptador.Fill(tabla)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = tabla

                        Totaliza()

                    End Using
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

                Totaliza()
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

            Totaliza()
        End If

    End Sub

    Private Sub Totaliza()
        ' The status label is refreshed after every rebind or clear of dg2.
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString
    End Sub

End Class
