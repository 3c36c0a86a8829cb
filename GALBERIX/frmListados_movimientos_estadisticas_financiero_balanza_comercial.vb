' Builds a comparative monthly report of sales against purchases, grouped by sale item or by item
' family, and shows it in the grid of the selected tab. The Execute handler reads the month range
' from the period boxes and stores it in the date fields. It then runs a SQL Server PIVOT query,
' built by one of the two SQL builders, that turns each month into a column. Sales lines count
' positive and purchase lines negative. The handler then adds a TOTAL value per row and a totals
' row, and binds the table sorted by a hidden SORT column, which the Excel export later drops from
' its copy.
Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports FendeZa

Public Class frmListados_movimientos_estadisticas_financiero_balanza_comercial
    ''' <summary>
    ''' First day of the first month. Execute sets it before calling the SQL builders, which read it
    ''' to build both the month columns and the date filter.
    ''' </summary>
    Private FECHA_DESDE As Date
    ''' <summary>
    ''' Last day of the last month once Execute has widened it. Until then it holds the first of
    ''' that month.
    ''' </summary>
    Private FECHA_HASTA As Date
    ''' <summary>
    ''' Table from the last successful query, with totals row and SORT column added. It is shared by
    ''' Execute, which fills it, and the Excel export, which copies it.
    ''' </summary>
    Private dtSQL As DataTable

    ''' <summary>
    ''' In MDI mode the form docks at the top-left corner and is maximized if configured. Otherwise
    ''' it takes the configured window size and opens 110 pixels below the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_balanza_comercial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Validates the period, fills dtSQL for the active tab, computes totals and binds the result
    ''' to that tab's grid. The SQL builders depend on FECHA_DESDE and FECHA_HASTA being set first,
    ''' so the date parsing must stay ahead of them.
    ''' </summary>
    Private Sub EjecutarToolStripButton1_Click(sender As Object, e As EventArgs) Handles EjecutarToolStripButton1.Click
        Dim dgLocal As DataGridView = Nothing

        ' The period boxes hold month/year text, as the date pickers write it, so the "01/" prefix
        ' turns each into the first day of that month.
        If Date.TryParse("01/" & txtPeriodo_desde.Text, FECHA_DESDE) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_desde.Focus()
            Exit Sub
        End If
        If Date.TryParse("01/" & txtPeriodo_hasta.Text, FECHA_HASTA) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_hasta.Focus()
            Exit Sub
        End If
        If VerificarConexionHARDKey() = False Then Exit Sub

        ' Day 0 of the next month is the last day of this one: March 2024 gives DateSerial(2024,
        ' 4, 0) = 31 March 2024, and December rolls month 13 into the next year to give 31
        ' December.
        FECHA_HASTA = DateSerial(FECHA_HASTA.Year, FECHA_HASTA.Month + 1, 0)

        Try
            ' The tab's Name picks the grouping; renaming a tab page sends it to the Case Else
            ' message.
            Select Case tb.SelectedTab.Name
                Case "TabPageCodigo"
                    dgCodigo.DataSource = Nothing

                    ' The ORDER BY applies to the pivoted result, so the table arrives ordered by
                    ' item code.
                    Dim SQL As String = SQL_PIVOT_CODIGO() & " " & "ORDER BY CODIGO"

                    dtSQL = New DataTable

                    ' Both parameters are added even when SQL_WHERE does not reference them. Each
                    ' one may appear twice in the query, once per UNION branch, and takes one
                    ' value.
                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_ITEM_VENTA", txtCodigo_item_venta.Text)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", txtCodigo_familia.Text)
                        da.Fill(dtSQL)

                        ' The query's columns are CODIGO, DESCRIPCION, TOTAL and then one per
                        ' month. This appended row holds "TOTAL" in the description column and
                        ' acts as the totals row.
                        dtSQL.Rows.Add(dtSQL.NewRow)
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"

                        ' Zero-filling from column 2 gives the totals row a value in TOTAL and
                        ' every month column before the sums overwrite them.
                        For X As Integer = 2 To dtSQL.Columns.Count - 1 Step 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(X) = 0
                        Next
                    End Using

                    ' Per-row total over the month columns (index 3 on), skipping months with no
                    ' movement. It must run before the column sums so the totals row also sums the
                    ' TOTAL column.
                    For X As Integer = 0 To dtSQL.Rows.Count - 2 Step 1
                        Dim TOTAL As Decimal = 0.0

                        For Y As Integer = 3 To dtSQL.Columns.Count - 1 Step 1
                            If dtSQL.Rows(X)(Y) IsNot DBNull.Value Then
                                TOTAL = TOTAL + CDec(dtSQL.Rows(X)(Y))
                            End If
                            ' Assigned on each pass, so only the value after the last month column
                            ' remains; a row with no month columns keeps the query's 0.00.
                            dtSQL.Rows(X)("TOTAL") = TOTAL
                        Next
                    Next

                    ' Column sums over all data rows, including TOTAL at index 2. The grand total
                    ' therefore equals the sum of the row totals.
                    For X As Integer = 2 To dtSQL.Columns.Count - 1 Step 1
                        Dim TOTAL As Decimal = 0.0

                        For Y As Integer = 0 To dtSQL.Rows.Count - 2
                            If dtSQL.Rows(Y)(X) IsNot DBNull.Value Then
                                TOTAL = TOTAL + CDec(dtSQL.Rows(Y)(X))
                            End If
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(X) = TOTAL
                        Next
                    Next

                    ' Added after the sums so the loops above never treat it as a numeric column.
                    ' Being last, it is the column the grid later hides.
                    dtSQL.Columns.Add("SORT", GetType(String))

                    For Y As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(Y)("SORT") = dtSQL.Rows(Y)("DESCRIPCION")
                    Next
                    ' A long run of Z's puts the totals row after any description that compares
                    ' lower under the view's sort.
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"

                    dgLocal = dgCodigo
                Case "TabPageFamilia"
                    dgFamilia.DataSource = Nothing

                    dtSQL = New DataTable

                    ' Same table layout and totals as the item tab, grouped by family code and
                    ' description instead.
                    Dim SQL As String = SQL_PIVOT_FAMILIA() & "  " & "ORDER BY CODIGO"
                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_ITEM_VENTA", txtCodigo_item_venta.Text)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", txtCodigo_familia.Text)
                        da.Fill(dtSQL)

                        dtSQL.Rows.Add(dtSQL.NewRow)
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"

                        For X As Integer = 2 To dtSQL.Columns.Count - 1 Step 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(X) = 0
                        Next
                    End Using


                    For X As Integer = 0 To dtSQL.Rows.Count - 2 Step 1
                        Dim TOTAL As Decimal = 0.0

                        For Y As Integer = 3 To dtSQL.Columns.Count - 1 Step 1
                            If dtSQL.Rows(X)(Y) IsNot DBNull.Value Then
                                TOTAL = TOTAL + CDec(dtSQL.Rows(X)(Y))
                            End If
                            dtSQL.Rows(X)("TOTAL") = TOTAL
                        Next
                    Next

                    For X As Integer = 2 To dtSQL.Columns.Count - 1 Step 1
                        Dim TOTAL As Decimal = 0.0

                        For Y As Integer = 0 To dtSQL.Rows.Count - 2
                            If dtSQL.Rows(Y)(X) IsNot DBNull.Value Then
                                TOTAL = TOTAL + CDec(dtSQL.Rows(Y)(X))
                            End If
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(X) = TOTAL
                        Next
                    Next

                    dtSQL.Columns.Add("SORT", GetType(String))

                    ' SORT holds each row's place in the query, which orders the numeric family codes by value.
                    For Y As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(Y)("SORT") = Y.ToString("D10")
                    Next
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"

                    dgLocal = dgFamilia
                ' Any other tab page ends the run without querying and leaves dtSQL and the Excel
                ' button as they were.
                Case Else
                    oMessageBox.MostrarError("Cambie la solapa según el tipo de informe que desea ver.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", "", Nothing)
                    Exit Sub
            End Select

            ' Export is allowed only once a table has been built; a failed run turns it off again
            ' in the Catch.
            ExcelToolStripButton.Enabled = True

            Dim src As New BindingSource

            src.DataSource = dtSQL
            ' The view sorts by SORT while dtSQL keeps query order, so the grid and the Excel
            ' export can list rows in different orders.
            src.Sort = "SORT"

            dgLocal.DataSource = src

            dgLocal.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgLocal.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            ' Every column from TOTAL on gets number formatting, including the hidden SORT.
            For X = 2 To dgLocal.Columns.Count - 1
                dgLocal.Columns(X).DefaultCellStyle.Format = "#,###,###,##0.00"
                dgLocal.Columns(X).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            ' Blocking header sorting keeps the SORT order, so the totals row stays the grid's
            ' last row.
            For X = 0 To dgLocal.Columns.Count - 1
                dgLocal.Columns(X).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            dgLocal.Columns(dgLocal.Columns.Count - 1).Visible = False
            ' Colors the grid's last row, which the SORT value puts at the bottom, as the totals
            ' row.
            dgLocal.Rows(dgLocal.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error controlado en la consulta.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", ex, "Verifique los parámetros en filtros y reintente.")
            ExcelToolStripButton.Enabled = False
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Returns the pivot query grouped by sale item, with one column per month from FECHA_DESDE to
    ''' FECHA_HASTA.
    ''' </summary>
    Private Function SQL_PIVOT_CODIGO() As String
        Dim COLUMNAS As String = "("

        ' Inclusive month count: November 2024 to 28 February 2025 gives DateDiff 3, so X runs 0
        ' to 3 and builds [2024/11], [2024/12], [2025/01], [2025/02].
        For X As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim Calculada As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + X, 1)

            COLUMNAS = COLUMNAS & "[" & Calculada.Year.ToString.Trim & "/" & Format(Calculada.Month, "00") & "], "
        Next
        ' The slice drops the trailing ", ". If FECHA_DESDE falls after FECHA_HASTA, the loop adds
        ' nothing and a single placeholder column keeps the PIVOT valid. No year/month value can
        ' match it, so it stays empty.
        If COLUMNAS.Length > 1 Then
            COLUMNAS = COLUMNAS.Substring(0, COLUMNAS.Length - 2) & ")"
        Else
            COLUMNAS = "([00/0000])"
        End If

        ' MES_ANIO is built as year, "/", two-digit month, which matches the column names above;
        ' if the two formats differ, no amount lands in a month column. Sales lines from
        ' non-voided invoices of the FACTURA_A type count positive; purchase lines of article
        ' concept count negative and are dated by FECHA_CONTABLE. CAST to DATE keeps times on the
        ' last day inside the range, and yyyyMMdd literals do not depend on the server's date
        ' settings. UNION ALL keeps identical lines from both sides so SUM adds each.
        Return "SELECT * FROM" & " " &
                "(" &
                    "SELECT" & " " &
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO," & " " &
                        "TABLA_ITEMS_VENTA.CODIGO," & " " &
                        "TABLA_ITEMS_VENTA.DESCRIPCION," & " " &
                        "0.00 AS TOTAL," & " " &
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS IMPORTE_NETO" & " " &
                    "FROM" & " " &
                        "VENTAS_FACTURAS_ITEMS" & " " &
                    "INNER JOIN" & " " &
                        "VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA" & " " &
                    "WHERE" & " " &
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " " &
                        "AND VENTAS_FACTURAS.TIPO_INTERNO = " & ENUMERADORES.TAB_TIPO_INTERNO.FACTURA_A & " " &
                        "AND VENTAS_FACTURAS.ANULADO = 0" & " " &
                        "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" & " " &
                        "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" & " " &
                        "AND " & SQL_WHERE() & " " &
                "UNION ALL" & " " &
                    "SELECT" & " " &
                        "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO," & " " &
                        "TABLA_ITEMS_VENTA.CODIGO," & " " &
                        "TABLA_ITEMS_VENTA.DESCRIPCION," & " " &
                        "0.00 AS TOTAL," & " " &
                        "-(COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS IMPORTE_NETO" & " " &
                    "FROM" & " " &
                        "COMPRAS_FACTURAS_ITEMS" & " " &
                    "INNER JOIN" & " " &
                        "COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA" & " " &
                    "WHERE" & " " &
                        "COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " " &
                        "AND COMPRAS_FACTURAS.ANULADO = 0" & " " &
                        "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" & " " &
                        "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" & " " &
                        "AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & ENUMERADORES.TAB_TIPO_CONCEPTO.ARTICULOS & " " &
                        "AND " & SQL_WHERE() & " " &
                ") AS P PIVOT (SUM(IMPORTE_NETO) FOR MES_ANIO IN " & COLUMNAS & ") AS T"
    End Function
    ''' <summary>
    ''' Same query as the item version, but the grouping columns come from TABLA_FAMILIAS_ITEMS. The
    ''' item filters in SQL_WHERE still apply through TABLA_ITEMS_VENTA.
    ''' </summary>
    Private Function SQL_PIVOT_FAMILIA() As String
        Dim COLUMNAS As String = "("

        For X As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim Calculada As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + X, 1)

            COLUMNAS = COLUMNAS & "[" & Calculada.Year.ToString.Trim & "/" & Format(Calculada.Month, "00") & "], "
        Next
        If COLUMNAS.Length > 1 Then
            COLUMNAS = COLUMNAS.Substring(0, COLUMNAS.Length - 2) & ")"
        Else
            COLUMNAS = "([00/0000])"
        End If

        Return "SELECT * FROM" & " " &
                "(" &
                    "SELECT" & " " &
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO," & " " &
                        "TABLA_FAMILIAS_ITEMS.CODIGO," & " " &
                        "TABLA_FAMILIAS_ITEMS.DESCRIPCION," & " " &
                        "0.00 AS TOTAL," & " " &
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS IMPORTE_NETO" & " " &
                    "FROM" & " " &
                        "VENTAS_FACTURAS_ITEMS" & " " &
                    "INNER JOIN" & " " &
                        "VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA" & " " &
                    "WHERE" & " " &
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " " &
                        "AND VENTAS_FACTURAS.TIPO_INTERNO = " & ENUMERADORES.TAB_TIPO_INTERNO.FACTURA_A & " " &
                        "AND VENTAS_FACTURAS.ANULADO = 0" & " " &
                        "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" & " " &
                        "AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" & " " &
                        "AND " & SQL_WHERE() & " " &
                "UNION ALL" & " " &
                    "SELECT" & " " &
                        "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO," & " " &
                        "TABLA_FAMILIAS_ITEMS.CODIGO," & " " &
                        "TABLA_FAMILIAS_ITEMS.DESCRIPCION," & " " &
                        "0.00 AS TOTAL," & " " &
                        "-(COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS IMPORTE_NETO" & " " &
                    "FROM" & " " &
                        "COMPRAS_FACTURAS_ITEMS" & " " &
                    "INNER JOIN" & " " &
                        "COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO" & " " &
                    "LEFT JOIN" & " " &
                        "TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA" & " " &
                    "WHERE" & " " &
                        "COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " " &
                        "AND COMPRAS_FACTURAS.ANULADO = 0" & " " &
                        "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" & " " &
                        "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" & " " &
                        "AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & ENUMERADORES.TAB_TIPO_CONCEPTO.ARTICULOS & " " &
                        "AND " & SQL_WHERE() & " " &
                ") AS P PIVOT (SUM(IMPORTE_NETO) FOR MES_ANIO IN " & COLUMNAS & ") AS T"
    End Function
    ''' <summary>
    ''' Returns the filter shared by both UNION branches. It gives "1 = 1" when both boxes are
    ''' empty, so the preceding "AND" stays valid SQL. A box holding only spaces still adds its
    ''' filter.
    ''' </summary>
    Private Function SQL_WHERE() As String
        Dim WHERE As String = "1 = 1"

        If txtCodigo_item_venta.Text <> "" Then
            WHERE = WHERE & " AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO_ITEM_VENTA"
        End If
        If txtCodigo_familia.Text <> "" Then
            WHERE = WHERE & " AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA"
        End If

        ' Cuts the 10 characters of "1 = 1 AND " once a filter exists. The item filter alone gives
        ' "TABLA_ITEMS_VENTA.CODIGO = @CODIGO_ITEM_VENTA", and with both filters the family filter
        ' follows it after " AND ".
        If WHERE.Length > 5 Then
            WHERE = WHERE.Substring(10)
        End If

        Return WHERE
    End Function

    ''' <summary>
    ''' Opens the family search and, on a choice, fills the code and its description.
    ''' </summary>
    Private Sub cmdBuscarFamilia_Click(sender As Object, e As EventArgs) Handles cmdBuscarFamilia.Click
        Dim intCodigo_familia As Integer = oBuscar_familia_items.Buscar

        ' For an Integer, Nothing means 0, so a search returning 0 is taken as no selection and
        ' leaves both boxes unchanged.
        If intCodigo_familia <> Nothing Then
            txtCodigo_familia.Text = intCodigo_familia.ToString
            txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(intCodigo_familia)
        End If

        txtCodigo_familia.Focus()
    End Sub

    Private Sub SalirToolStripButton2_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape reuses the exit button's handler to close the form.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Call SalirToolStripButton2_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the family description from the typed code. A non-numeric or unknown code leaves
    ''' the description blank but keeps the text, which SQL_WHERE still uses as a filter.
    ''' </summary>
    Private Sub txtCodigo_familia_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_familia.LostFocus
        txtDescripcion_familia.Text = ""

        Dim intCodigo_familia As Integer

        If Integer.TryParse(txtCodigo_familia.Text, intCodigo_familia) = True Then
            If oTABLA_FAMILIAS_ITEMS.EXISTE(intCodigo_familia) = True Then
                txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(intCodigo_familia)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when the picker's drop-down closes and writes MM/yyyy, the form Execute parses after
    ''' adding "01/".
    ''' </summary>
    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtPeriodo_desde.Text = Format(dtpDesde.Value, "MM/yyyy")
    End Sub
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtPeriodo_hasta.Text = Format(dtpHasta.Value, "MM/yyyy")
    End Sub

    ''' <summary>
    ''' Exports the last built table with the report title and the period text as typed in the
    ''' boxes.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        ' SORT is removed from a copy before export, so the table bound to the grid keeps it.
        Dim dtExportar As DataTable = dtSQL.Copy()
        If dtExportar.Columns.Contains("SORT") Then
            dtExportar.Columns.Remove(dtExportar.Columns("SORT"))
        End If
        ' The copy is in dtSQL's query order, not the grid's SORT order; the totals row is still
        ' last because it was appended last.
        oExportaDataTableExcel.Exportar(dtExportar, txtTitulo.Text, True, "INFORME DE VENTAS COMPARATIVO", "DESDE: " & txtPeriodo_desde.Text & " - HASTA: " & txtPeriodo_hasta.Text, False, "")
    End Sub
End Class
