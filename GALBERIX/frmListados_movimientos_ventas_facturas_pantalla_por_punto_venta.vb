' Shows sales-invoice totals per point of sale, with the matching invoices for whichever point of
' sale is selected. On load, it runs one aggregate query for each checked item in the caller's
' ListView over the caller's subquery, and appends every result to one typed table. A TOTAL row
' summing the numeric columns is then added last, and the table is bound to the upper grid.
' Entering a row in that grid re-queries the subquery for that point of sale and binds the detail
' rows to the lower grid, whose row count the status bar shows. Both public fields must be set
' before the form loads.
Imports Fenix_Datos_GT
Imports ZenlaNix

Public Class frmListados_movimientos_ventas_facturas_pantalla_por_punto_venta

    ''' <summary>
    ''' Only the checked items are read, and each item's second column supplies the point-of-sale
    ''' number.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' SQL text concatenated as a derived table into both queries, so it must expose NUMERO1,
    ''' ANULADO, FECHA, TIPO_COMPROBANTE, NUMERO2 and every summed IMPORTE_ column.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    ''' <summary>
    ''' Accumulates the rows from every checked item, then the TOTAL row.
    ''' </summary>
    Private ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        For Each Item As ListViewItem In lv.CheckedItems

            Dim CONSULTA_SQL As String
            ' Each sum counts only rows with ANULADO = 0, and ISNULL turns an all-annulled group
            ' into 0. NUMERO1 is padded to five characters, so 12 becomes '00012'.
            CONSULTA_SQL = "SELECT RIGHT('00000' + LTRIM(STR(NUMERO1)), 5) AS NUMERO1, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, " &
                           "ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL " &
                           "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL " &
                           "WHERE RIGHT('00000' + LTRIM(STR(NUMERO1)), 5) = @NUMERO1 " &
                           "GROUP BY RIGHT('00000' + LTRIM(STR(NUMERO1)), 5)"

            Using da As New SqlClient.SqlDataAdapter(CONSULTA_SQL, CADENA_CONEXION_SQLSERVER)
                ' The parameter is Int, so the item's text must parse as an integer. SQL Server
                ' converts the padded text to int for the comparison, so '00012' matches 12.
                da.SelectCommand.Parameters.Add("@NUMERO1", SqlDbType.Int).Value = Item.SubItems(1).Text
                da.SelectCommand.CommandTimeout = oConfiguracionLocal.COMMAND_TIMEOUT
                ' Fill appends rather than replaces, and a number with no rows adds nothing
                ' because the WHERE leaves no group.
                da.Fill(ds.TABLA_PUNTOS_VENTA)
            End Using

        Next

        Dim Row_CONSULTANTE As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_PUNTOS_VENTARow
        ' The TOTAL row stays detached until it is added below, so the summing loop never includes
        ' it. Column 0 holds the text label, and every later column is treated as numeric.
        Row_CONSULTANTE = ds.TABLA_PUNTOS_VENTA.NewTABLA_PUNTOS_VENTARow
        Row_CONSULTANTE.NUMERO1 = "TOTAL"

        Dim I_columnas As Integer
        For I_columnas = 1 To ds.TABLA_PUNTOS_VENTA.Columns.Count - 1
            ' Starting every column from 0 lets CDec add to a number instead of DBNull.
            Row_CONSULTANTE.Item(I_columnas) = 0
        Next I_columnas

        For Each ROW_COMPROBANTE_IMPUESTOS As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_PUNTOS_VENTARow In ds.TABLA_PUNTOS_VENTA
            For I_columnas = 1 To ds.TABLA_PUNTOS_VENTA.Columns.Count - 1
                Row_CONSULTANTE.Item(I_columnas) = CDec(Row_CONSULTANTE.Item(I_columnas)) + CDec(ROW_COMPROBANTE_IMPUESTOS.Item(I_columnas))
            Next I_columnas
        Next

        ' The TOTAL row is added last so it sits at the bottom of the grid, which the row
        ' colouring and the row check in dg1_RowEnter rely on.
        ds.TABLA_PUNTOS_VENTA.AddTABLA_PUNTOS_VENTARow(Row_CONSULTANTE)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_PUNTOS_VENTA

        ' Sorting is disabled so the TOTAL row cannot move from the last position.
        For Each Columna As DataGridViewColumn In dg1.Columns
            Columna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Row 0 always exists, because the TOTAL row is added even when no point of sale returned
        ' data.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' The detail grid is cleared when only the TOTAL row exists or when the TOTAL row itself
        ' is entered.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim CONSULTA_SQL As String
                    CONSULTA_SQL = "SELECT * " &
                                   "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS VENTAS_FACTURAS " &
                                   "WHERE VENTAS_FACTURAS.NUMERO1 = @NUMERO1 " &
                                   "ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"

                    Using da As New SqlClient.SqlDataAdapter(CONSULTA_SQL, cn)
                        ' The cell holds the padded text, such as '00012', and it is compared with
                        ' the subquery's own NUMERO1.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO1", dg1.Rows(e.RowIndex).Cells("dgc1Numero1").Value.ToString)
                        Dim Dt As New DataTable()
                        da.Fill(Dt)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = Dt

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
        ' This runs on every branch, so the status count also shows zero after the detail grid is
        ' cleared.
        TOTALIZA()
    End Sub

    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString
    End Sub

End Class
