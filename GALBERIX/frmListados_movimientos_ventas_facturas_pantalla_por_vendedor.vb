' Shows sales invoice amounts summed per salesperson, with a detail grid for the selected
' salesperson. On load, one query runs for each checked item in lv. Each query wraps the caller's
' subquery and appends its grouped row to a shared typed table. A TOTAL row is then added to that
' table. Entering a summary row other than the last one runs the same subquery again, filtered to
' that salesperson, and binds the result to dg2. lv and PARAMETRO_SUBCONSULTA_SQL must both be set
' before the form loads.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_facturas_pantalla_por_vendedor
    ''' <summary>
    ''' Only checked items are read, and SubItems(1) of each must hold the salesperson number.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Inserted as text as a derived table in both queries. It must expose NUMERO_VENDEDOR,
    ''' NOMBRE_VENDEDOR, ANULADO, the IMPORTE_ columns and FECHA, NUMERO1, TIPO_COMPROBANTE and
    ''' NUMERO2.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim SQL As String

        'CARGAMOS LOS DATASET DE LA TABLA TEMPORAL EN BASE AL PARAMETRO SQL
        For Each l As ListViewItem In lv.CheckedItems

            ' Voided rows (ANULADO not 0) add 0 to every sum. A salesperson with no matching rows
            ' adds no row at all, because GROUP BY returns nothing for them.
            SQL = "SELECT " & _
                  "ISNULL(NUMERO_VENDEDOR, 0) AS NUMERO, " & _
                  "NOMBRE_VENDEDOR AS NOMBRE, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, " & _
                  "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL " & _
                  "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL " & _
                  "WHERE ISNULL(NUMERO_VENDEDOR, 0) = @NUMERO_VENDEDOR " & _
                  "GROUP BY NUMERO_VENDEDOR, " & _
                  "NOMBRE_VENDEDOR"

            Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Each checked item appends to the same table, so the summary rows follow the
                ' order of the checked items.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", l.SubItems(1).Text)
                da.Fill(ds.TABLA_VENDEDORES)
            End Using
        Next

        'LE AGREGAMOS EL TOTAL DE COLUMNAS
        Dim row As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_VENDEDORESRow
        row = ds.TABLA_VENDEDORES.NewTABLA_VENDEDORESRow()
        row.NOMBRE = "TOTAL"
        ' Indexes 0 and 1 are taken as number and name, and every later column is zeroed before
        ' summing. The new row is not yet in the table, so it is not added to itself. For example,
        ' SUM_TOTAL values of 100 and 50 give 150.
        For j As Integer = 2 To ds.TABLA_VENDEDORES.Columns.Count - 1
            row(j) = 0
        Next
        For Each r As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_VENDEDORESRow In ds.TABLA_VENDEDORES
            'SUMO COLUMNAS
            For j As Integer = 2 To ds.TABLA_VENDEDORES.Columns.Count - 1
                row(j) = CDec(row(j)) + CDec(r(j))
            Next
        Next
        ' Added last so that it is the final grid row, which the styling below and RowEnter treat
        ' as the total.
        ds.TABLA_VENDEDORES.AddTABLA_VENDEDORESRow(row)


        'CARGAMOS GRILLA
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_VENDEDORES
        For Each c As DataGridViewColumn In dg1.Columns
            ' With sorting off, the TOTAL row stays at the bottom.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A grid holding only the TOTAL row has no salesperson to detail.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using con As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    con.Open()

                    Dim sql As String
                    ' A null salesperson number is matched as 0, as in the summary and the list.
                    sql = "SELECT *" & _
                           " FROM" & _
                           " (" & PARAMETRO_SUBCONSULTA_SQL & ") AS PARAMETRO_SUBCONSULTASQL" & _
                           " WHERE ISNULL(NUMERO_VENDEDOR, 0) = @NUMERO_VENDEDOR" & _
                           " ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                    Using da As New SqlClient.SqlDataAdapter(sql, con)
                        ' The number shown was passed through ISNULL to 0, so the 0 row brings
                        ' back the invoices with no salesperson.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dt
                    End Using
                End Using
            Else
                ' Entering the TOTAL row clears the detail grid instead of querying.
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

        ' Runs after every branch, so the label tracks whatever dg2 now holds.
        Call Totaliza()

    End Sub

    Private Sub Totaliza()
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString
    End Sub

End Class
