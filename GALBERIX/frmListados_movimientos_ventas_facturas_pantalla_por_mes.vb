''' <summary>
''' Shows invoice totals per month for the months checked in a caller-supplied list, plus a
''' grand-total row, and lists the matching invoices for the month the user selects. The caller must
''' set lv and PARAMETRO_SUBCONSULTA_SQL before the form loads, because both the monthly summary and
''' the detail query wrap that SQL as a derived table. Load fills ds.MES with one query per checked
''' month and then appends the total row. Moving to a row fires RowEnter, which reloads dg2 for that
''' month and refreshes the record count.
''' </summary>
Public Class frmListados_movimientos_ventas_facturas_pantalla_por_mes

    ''' <summary>
    ''' Each checked item's SubItems(1) text must be a month key in the same "YYYY/MM" form the
    ''' queries build.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Must return FECHA, ANULADO, the IMPORTE_ amount columns, NUMERO1, TIPO_COMPROBANTE and
    ''' NUMERO2.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' CARGO EN EL DATA SET:
        Dim SQL As String

        For Each fila As ListViewItem In lv.CheckedItems

            ' Builds the key as year plus zero-padded month, so year Y and month 3 give "Y/03".
            ' Only rows with ANULADO = 0 add to each sum, and ISNULL turns an empty sum into 0.
            SQL = "SELECT LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) AS MES, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL WHERE LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @MES GROUP BY LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2)"

            Using da = New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@MES", fila.SubItems(1).Text)
                ' Each Fill appends at most one row, because the WHERE and GROUP BY both use the
                ' single month key. A month with no rows adds nothing.
                da.Fill(ds.MES)
            End Using

        Next

        ' AGREGO LA FILA DEL TOTAL:
        Dim fila_total As DataSetListados_movimientos_ventas_facturas_registros_facturas.MESRow
        fila_total = ds.MES.NewMESRow
        fila_total.MES = "TOTAL"

        ' Starts from column 1, which assumes column 0 holds the MES text and every later column
        ' is numeric.
        For i As Integer = 1 To ds.MES.Columns.Count - 1
            fila_total(i) = 0
        Next

        ' Runs before the total row is added, so the total does not count itself. For example,
        ' month sums of 100 and 50 give 150.
        For Each fila As DataSetListados_movimientos_ventas_facturas_registros_facturas.MESRow In ds.MES
            For i As Integer = 1 To ds.MES.Columns.Count - 1
                fila_total(i) = CDec(fila_total(i)) + CDec(fila(i))
            Next
        Next

        ds.MES.AddMESRow(fila_total)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.MES

        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The total row is styled as the last grid row; disabling sorting keeps it at the bottom.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Setting the current cell fires RowEnter, so the first month's detail loads when the form
        ' opens.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        Dim dt As New DataTable

        ' More than one row means at least one month exists besides the total.
        If dg1.Rows.Count > 1 Then

            ' The total row has no single month, so selecting it clears the detail grid.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Using connection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    connection.Open()

                    Dim SQL = "SELECT * FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS VENTAS_FACTURAS WHERE LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) = @MES ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

                    Using data_adapter = New SqlClient.SqlDataAdapter(SQL, connection)

                        ' Reuses the selected row's MES text, so the detail matches the same month
                        ' key as the summary.
                        data_adapter.SelectCommand.Parameters.AddWithValue("@MES", dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString)

                        Dim table = New DataTable

                        data_adapter.Fill(table)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = table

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

        ' Runs on every path, so the count also updates after dg2 is cleared.
        Totaliza()

    End Sub

    Private Sub Totaliza()

        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString

    End Sub

End Class
