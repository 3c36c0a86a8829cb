' Shows sales invoice amounts summed by province, with a detail grid of the invoices for the
' selected province. On load, it runs one aggregate query for each item of the caller's ListView,
' filtered by the province code in that item's second column. All results go into one typed table,
' and a TOTAL row that adds up every amount column is appended last. Entering a province row in
' dg1 reloads dg2 with that province's invoices, and the status label shows the dg2 row count. The
' caller must set lv and PARAMETRO_SUBCONSULTA_SQL before the form loads.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmListados_movimientos_ventas_facturas_pantalla_por_provincia
    Public lv As ListView
    ''' <summary>
    ''' Spliced as raw text into a derived table by both queries, so it must be a complete SELECT
    ''' that exposes every column they reference, such as CODIGO_PROVINCIA, ANULADO, the IMPORTE_
    ''' columns, FECHA and NUMERO1.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    Private ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas
    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each Fill appends to TABLA_PROVINCIAS, so rows accumulate across iterations; a province
        ' with no matching invoices yields no group and therefore no row.
        For i As Integer = 0 To lv.Items.Count - 1 Step +1
            Dim item As ListViewItem = lv.Items(i)
            ' Rows with ANULADO other than 0 add 0 to every sum.
            Dim SQL As String = "SELECT CODIGO_PROVINCIA, NOMBRE_PROVINCIA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS SQL WHERE CODIGO_PROVINCIA = @CODIGO_PROVINCIA GROUP BY CODIGO_PROVINCIA, NOMBRE_PROVINCIA"
            Using adapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                adapter.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", item.SubItems(1).Text)
                adapter.Fill(ds.TABLA_PROVINCIAS)
            End Using
        Next

        Dim r As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_PROVINCIASRow
        r = ds.TABLA_PROVINCIAS.NewTABLA_PROVINCIASRow
        r.NOMBRE_PROVINCIA = "TOTAL"
        ' Columns from index 2 on are treated as the amount sums, after code and name; they are
        ' zeroed first because a new row's values start as DBNull, which CDec cannot convert.
        For i As Integer = 2 To ds.TABLA_PROVINCIAS.Columns.Count - 1 Step +1
            r(i) = 0
        Next
        ' The TOTAL row is not yet in the table, so it is not summed into itself; for example,
        ' SUM_TOTAL values of 100 and 50 give 150.
        For Each fila_datos As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_PROVINCIASRow In ds.TABLA_PROVINCIAS
            For i As Integer = 2 To ds.TABLA_PROVINCIAS.Columns.Count - 1 Step +1
                r(i) = CDec(r(i)) + CDec(fila_datos(i))
            Next
        Next
        ds.TABLA_PROVINCIAS.AddTABLA_PROVINCIASRow(r)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_PROVINCIAS
        For Each col As DataGridViewColumn In dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The TOTAL row was added last, so it is styled as the final grid row.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' If lv had no items, the table holds only the TOTAL row, and row 0 is that row.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub
    Private Sub frmLI_Listados_movimientos_ventas_facturas_pantalla_por_condicion_iva_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' The TOTAL row has no province code, so entering it, or a grid holding only that row,
        ' clears dg2 instead of querying.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < (dg1.Rows.Count - 1) Then
                Using db As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    db.Open()
                    Dim SQL As String
                    SQL = "SELECT * FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS VENTAS_FACTURAS WHERE CODIGO_PROVINCIA = @CODIGO_PROVINCIA ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
                    Using adapter As New SqlClient.SqlDataAdapter(SQL, db)
                        ' The code is read from the entered grid row, and a fresh DataTable
                        ' replaces the previous detail each time.
                        adapter.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", dg1.Rows(e.RowIndex).Cells("dgc1Codigo_provincia").Value.ToString())
                        Dim t As New DataTable
                        adapter.Fill(t)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = t
                    End Using
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
        ' Runs on every row entry, so the count also refreshes after dg2 is cleared.
        TOTALIZA()
    End Sub
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " + dg2.Rows.Count.ToString
    End Sub
End Class
