' Builds a comparative report of purchase invoice amounts with one column per month, grouped by
' item code, by item family or by supplier according to the selected tab. The run handler checks
' the two MM/yyyy period boxes and turns them into the first day of the start month and the last
' day of the end month in FECHA_DESDE and FECHA_HASTA. Only after that does it call one of the
' SQL_PIVOT_ builders, because they read those fields to build the month columns and the date
' range. Each builder appends the optional filters from SQL_WHERE, and AGREGAR_PARAMETROS_WHERE
' must then add the matching parameters to the same command. The filled table gets row totals, a
' total row and a hidden SORT key before it is bound, and it stays in dtSQL for the Excel export.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports FendeZa

Public Class frmListados_movimientos_estadisticas_facturas_compras
    ''' <summary>
    ''' First day of the start month. It is set by the run handler before any SQL builder reads it.
    ''' </summary>
    Private FECHA_DESDE As Date
    ''' <summary>
    ''' Parsed as the first day of the end month, then moved to the last day of that month so the
    ''' inclusive date filter covers the whole month.
    ''' </summary>
    Private FECHA_HASTA As Date
    ''' <summary>
    ''' Result of the last successful run. The grid binds to it, and the Excel export copies it.
    ''' </summary>
    Private dtSQL As DataTable

    ''' <summary>
    ''' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
    ''' takes the shared window size and sits 110 pixels below the main menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_compras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub EjecutarToolStripButton1_Click(sender As Object, e As EventArgs) Handles EjecutarToolStripButton1.Click
        Dim oGrilla As DataGridView = Nothing
        ' The box holds MM/yyyy, so "01/" is put in front to form a full date that is read in the
        ' current culture's date order. For example, "03/2024" gives 1 March 2024. On failure the
        ' handler stops and puts the focus back on the bad box.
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
        ' Nothing is queried unless this check returns True.
        If mHARDKeyGT.VerificarConexionHARDKey() = False Then
            Exit Sub
        End If
        ' Day 0 of the next month is the last day of the given month. For example, 1 March 2024
        ' becomes DateSerial(2024, 4, 0), which is 31 March 2024. December also works, because
        ' month 13 rolls over into the next year.
        FECHA_HASTA = DateSerial(FECHA_HASTA.Year, FECHA_HASTA.Month + 1, 0)
        Try
            ' The tab name picks the grouping query, the grid and the sort key. All three cases
            ' handle totals the same way and differ only in the source of SORT.
            Select Case tb.SelectedTab.Name
                Case "TabPageCodigo"
                    Me.dgCodigo.DataSource = Nothing
                    Dim SQL As String
                    ' The pivot's output columns are CODIGO, DESCRIPCION, TOTAL and then one
                    ' column per month. The total logic below relies on these fixed positions (0,
                    ' 1, 2, 3 and up).
                    SQL = SQL_PIVOT_CODIGO() & " ORDER BY CODIGO"
                    dtSQL = New DataTable()
                    Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' The parameters must be added before Fill, because SQL_WHERE has already
                        ' put their placeholders into the query text.
                        AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                        DA.Fill(dtSQL)
                        ' Appends a blank row to hold the totals. Column 1 (the description) is
                        ' labelled "TOTAL", and every numeric column from 2 on starts at 0 so the
                        ' sums below can overwrite it.
                        dtSQL.Rows.Add(dtSQL.NewRow())
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                        For I As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(I) = 0
                        Next
                    End Using

                    ' Row totals skip the last row, which is the total row. Only the month columns
                    ' from index 3 on are added, and months with no purchases come back from the
                    ' pivot as DBNull, which counts as zero.
                    For I As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim dTotal As Decimal
                        dTotal = 0
                        For J As Integer = 3 To dtSQL.Columns.Count - 1
                            If dtSQL.Rows(I)(J) Is DBNull.Value Then
                            Else
                                dTotal += CDec(dtSQL.Rows(I)(J))
                            End If
                            ' The running sum is written after each month, so the last write holds
                            ' the full total. For example, months 100, DBNull and 50 leave TOTAL
                            ' at 150.
                            dtSQL.Rows(I)("TOTAL") = dTotal
                        Next
                    Next

                    ' Column totals start at index 2, so the TOTAL column is summed as well. That
                    ' is why row totals must be computed first.
                    For J As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim dTotal As Decimal
                        dTotal = 0
                        For I As Integer = 0 To dtSQL.Rows.Count - 2
                            If dtSQL.Rows(I)(J) Is DBNull.Value Then
                            Else
                                dTotal += CDec(dtSQL.Rows(I)(J))
                            End If
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(J) = dTotal
                        Next
                    Next

                    ' SORT is a string key that only drives the grid order. It is added after the
                    ' totals so the loops above never see it. The Excel export removes it again.
                    dtSQL.Columns.Add("SORT", GetType(String))
                    For I As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(I)("SORT") = dtSQL.Rows(I)("DESCRIPCION")
                    Next
                    ' A long run of Z gives the total row a key that sorts after the item
                    ' descriptions, so it shows last.
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
                    oGrilla = Me.dgCodigo
                Case "TabPageFamilia"
                    Me.dgFamilia.DataSource = Nothing
                    dtSQL = New DataTable()
                    Dim SQL As String = SQL_PIVOT_FAMILIA() & "  ORDER BY CODIGO"
                    Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                        DA.Fill(dtSQL)
                        dtSQL.Rows.Add(dtSQL.NewRow())
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                        For I As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(I) = 0
                        Next
                    End Using

                    For I As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim dTotal As Decimal
                        dTotal = 0
                        For J As Integer = 3 To dtSQL.Columns.Count - 1
                            If dtSQL.Rows(I)(J) Is DBNull.Value Then
                            Else
                                dTotal += CDec(dtSQL.Rows(I)(J))
                            End If
                            dtSQL.Rows(I)("TOTAL") = dTotal
                        Next
                    Next

                    For J As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim dTotal As Decimal
                        dTotal = 0
                        For I As Integer = 0 To dtSQL.Rows.Count - 2
                            If dtSQL.Rows(I)(J) Is DBNull.Value Then
                            Else
                                dTotal += CDec(dtSQL.Rows(I)(J))
                            End If
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(J) = dTotal
                        Next
                    Next

                    dtSQL.Columns.Add("SORT", GetType(String))
                    For I As Integer = 0 To dtSQL.Rows.Count - 2
                        ' Families keep the order returned by the query (ORDER BY CODIGO). The
                        ' index is padded to ten digits so the text sort matches that order, for
                        ' example 7 becomes "0000000007", which comes before "0000000012".
                        dtSQL.Rows(I)("SORT") = I.ToString("D10")
                    Next
                    ' Places the total row after every numeric index key.
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
                    oGrilla = Me.dgFamilia
                Case "TabPageProveedor"
                    Me.dgProveedor.DataSource = Nothing
                    dtSQL = New DataTable()
                    Dim SQL As String = SQL_PIVOT_PROVEEDOR() & "  ORDER BY NOMBRE"
                    Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                        DA.Fill(dtSQL)
                        dtSQL.Rows.Add(dtSQL.NewRow())
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                        For I As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(I) = 0
                        Next
                    End Using

                    For I As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim dTotal As Decimal
                        dTotal = 0
                        For J As Integer = 3 To dtSQL.Columns.Count - 1
                            If dtSQL.Rows(I)(J) Is DBNull.Value Then
                            Else
                                dTotal += CDec(dtSQL.Rows(I)(J))
                            End If
                            dtSQL.Rows(I)("TOTAL") = dTotal
                        Next
                    Next

                    For J As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim dTotal As Decimal
                        dTotal = 0
                        For I As Integer = 0 To dtSQL.Rows.Count - 2
                            If dtSQL.Rows(I)(J) Is DBNull.Value Then
                            Else
                                dTotal += CDec(dtSQL.Rows(I)(J))
                            End If
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(J) = dTotal
                        Next
                    Next

                    dtSQL.Columns.Add("SORT", GetType(String))
                    For I As Integer = 0 To dtSQL.Rows.Count - 2
                        ' Suppliers are listed by name, and the total row's "ZZZ" key is meant to
                        ' put it after them.
                        dtSQL.Rows(I)("SORT") = dtSQL.Rows(I)("NOMBRE")
                    Next
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZ"
                    oGrilla = Me.dgProveedor
                Case Else
                    ' Shown when the selected tab has none of the three expected names. The
                    ' handler leaves without touching any grid.
                    oMessageBox.MostrarError("Cambie la solapa según el tipo de informe que desea ver.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", "", Nothing)
                    Exit Sub
            End Select
            ' Export is enabled only once a table has been built. The catch block turns it off
            ' again if binding or formatting fails.
            ExcelToolStripButton.Enabled = True
            Dim oBS As New BindingSource
            oBS.DataSource = dtSQL
            ' Sorting happens through the BindingSource on the SORT column, so the DataTable keeps
            ' its query order, totals included.
            oBS.Sort = "SORT"
            oGrilla.DataSource = oBS
            ' The code and description columns size to their content. Columns from 2 on are
            ' numeric and get a thousands-separated two-decimal format aligned to the right.
            oGrilla.Columns.Item(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            oGrilla.Columns.Item(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            For I As Integer = 2 To oGrilla.Columns.Count - 1
                oGrilla.Columns(I).DefaultCellStyle.Format = "#,###,###,##0.00"
                oGrilla.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            ' Header click sorting is turned off on every column, so the SORT order stays in place
            ' and the total row stays last.
            For I As Integer = 0 To oGrilla.Columns.Count - 1
                oGrilla.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' The last column is SORT because it was the last one added to the table.
            oGrilla.Columns.Item(oGrilla.Columns.Count - 1).Visible = False
            ' After sorting, the total row is the last grid row, so it gets the total highlight
            ' colour.
            oGrilla.Rows.Item(oGrilla.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL

        Catch ex As Exception
            ' Any failure from the query, the totals or the binding ends here. Export is then
            ' disabled, so a stale table cannot be exported.
            oMessageBox.MostrarExepcion("Error controlado en la consulta.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", ex, "Verifique los parámetros en filtros y reintente.")
            ExcelToolStripButton.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Builds a SQL Server PIVOT of invoice line amounts by month, grouped by sale item code and
    ''' description. TOTAL is a constant 0.00 placeholder that the run handler fills in after
    ''' loading.
    ''' </summary>
    Private Function SQL_PIVOT_CODIGO() As String
        'buscamos las columnas para el pivot
        Dim columnas As String = "("
        ' Produces one bracketed column per month from FECHA_DESDE to FECHA_HASTA. For example,
        ' November 2024 to February 2025 gives a DateDiff of 3 and four columns: [2024/11],
        ' [2024/12], [2025/01] and [2025/02].
        For I As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim dt As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            columnas &= "[" & dt.Year.ToString().Trim & "/" & Format(dt.Month, "00") & "], "
        Next
        ' The trailing ", " is cut off and the list is closed. The list stays at "(" only when the
        ' loop never runs, which happens when the start month is after the end month. In that case
        ' a single column is used that no MES_ANIO value matches.
        If columnas.Length > 1 Then
            columnas = columnas.Substring(0, columnas.Length - 2) & ")"
        Else
            columnas = "([00/0000])"
        End If
        ' MES_ANIO is built as yyyy/MM, for example "2024/11", so it matches the pivot column
        ' names exactly. PIVOTE is the sum of the taxed, exempt and untaxed amounts of each line.
        ' LEFT JOINs keep lines whose item, supplier or family row is missing, and these group
        ' under NULL keys. The date bounds are compared as yyyyMMdd strings and include both ends.
        ' The joined filter text from SQL_WHERE follows an AND, which is why it never starts with
        ' one.
        SQL_PIVOT_CODIGO = "SELECT * FROM " &
            "(SELECT " &
            "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " &
            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, " &
            "TABLA_ITEMS_VENTA.CODIGO, " &
            "TABLA_ITEMS_VENTA.DESCRIPCION, " &
            "0.00 AS TOTAL, " &
            "COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " &
            "FROM COMPRAS_FACTURAS_ITEMS " &
            "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
            "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "WHERE " &
            "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " " &
            "AND COMPRAS_FACTURAS.TIPO_INTERNO = 1 " &
            "AND COMPRAS_FACTURAS.ANULADO = 0 " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "' " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "' " &
            "AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 " &
            "AND " & SQL_WHERE() & " ) AS P " &
            "PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " & columnas & ") AS T"
    End Function

    ''' <summary>
    ''' Same query as the item version, but grouped by the family code and description reached
    ''' through the item's CODIGO_FAMILIA. Lines whose item has no family are collected under a NULL
    ''' code.
    ''' </summary>
    Private Function SQL_PIVOT_FAMILIA() As String
        'buscamos las columnas para el pivot
        Dim columnas As String = "("
        For I As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim dt As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            columnas &= "[" & dt.Year.ToString().Trim & "/" & Format(dt.Month, "00") & "], "
        Next
        If columnas.Length > 1 Then
            columnas = columnas.Substring(0, columnas.Length - 2) & ")"
        Else
            columnas = "([00/0000])"
        End If
        SQL_PIVOT_FAMILIA = "SELECT * FROM " &
            "(SELECT " &
            "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " &
            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, " &
            "TABLA_FAMILIAS_ITEMS.CODIGO, " &
            "TABLA_FAMILIAS_ITEMS.DESCRIPCION, " &
            "0.00 AS TOTAL, " &
            "COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " &
            "FROM COMPRAS_FACTURAS_ITEMS " &
            "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
            "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "WHERE " &
            "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " " &
            "AND COMPRAS_FACTURAS.TIPO_INTERNO = 1 " &
            "AND COMPRAS_FACTURAS.ANULADO = 0 " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "' " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "' " &
            "AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 " &
            "AND " & SQL_WHERE() & " ) AS P " &
            "PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " & columnas & ") AS T"
    End Function

    ''' <summary>
    ''' Same query, grouped by the invoice's supplier number and the supplier name. The supplier
    ''' number comes from the invoice itself, so a line still keeps its number when no supplier row
    ''' matches.
    ''' </summary>
    Private Function SQL_PIVOT_PROVEEDOR() As String
        'buscamos las columnas para el pivot
        Dim columnas As String = "("
        For I As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim dt As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            columnas &= "[" & dt.Year.ToString().Trim & "/" & Format(dt.Month, "00") & "], "
        Next
        If columnas.Length > 1 Then
            columnas = columnas.Substring(0, columnas.Length - 2) & ")"
        Else
            columnas = "([00/0000])"
        End If
        SQL_PIVOT_PROVEEDOR = "SELECT * FROM " &
            "(SELECT " &
            "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " &
            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, " &
            "COMPRAS_FACTURAS.NUMERO_PROVEEDOR, " &
            "TABLA_PROVEEDORES.NOMBRE, " &
            "0.00 AS TOTAL, " &
            "COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " &
            "FROM COMPRAS_FACTURAS_ITEMS " &
            "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
            "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "WHERE " &
            "COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " " &
            "AND COMPRAS_FACTURAS.TIPO_INTERNO = 1 " &
            "AND COMPRAS_FACTURAS.ANULADO = 0 " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "' " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "' " &
            "AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 " &
            "AND " & SQL_WHERE() & " ) AS P " &
            "PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " & columnas & ") AS T"
    End Function

    ''' <summary>
    ''' Builds the same monthly pivot keyed by the invoice's establishment number. In this version
    ''' the company filter is applied to the line table rather than the invoice table.
    ''' </summary>
    Private Function SQL_PIVOT_NUMERO_ESTABLECIMIENTO() As String
        'buscamos las columnas para el pivot
        Dim columnas As String = "("
        For I As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim dt As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            columnas &= "[" & dt.Year.ToString().Trim & "/" & Format(dt.Month, "00") & "], "
        Next
        If columnas.Length > 1 Then
            columnas = columnas.Substring(0, columnas.Length - 2) & ")"
        Else
            columnas = "([00/0000])"
        End If
        SQL_PIVOT_NUMERO_ESTABLECIMIENTO = "SELECT * FROM " &
            "(SELECT " &
            "LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + " &
            "RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, " &
            "COMPRAS_FACTURAS.NUMERO_ESTABLECIMIENTO, " &
            "TABLA_ESTABLECIMIENTOS.DESCRIPCION, " &
            "0.00 AS TOTAL, " &
            "COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " &
            "FROM COMPRAS_FACTURAS_ITEMS " &
            "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
            "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
            "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "WHERE " &
            "COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " " &
            "AND COMPRAS_FACTURAS.TIPO_INTERNO = 1 " &
            "AND COMPRAS_FACTURAS.ANULADO = 0 " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "' " &
            "AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "' " &
            "AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = 1 " &
            "AND " & SQL_WHERE() & " ) AS P " &
            "PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " & columnas & ") AS T"
    End Function

    ''' <summary>
    ''' Starts from "1 = 1" so every optional filter can be appended with a leading " AND ". If any
    ''' filter was added, the first 10 characters ("1 = 1 AND ") are cut off, so that the callers'
    ''' own "AND " comes right before the first real condition. With no filters the length stays 5
    ''' and the result is "1 = 1".
    ''' </summary>
    Private Function SQL_WHERE() As String
        SQL_WHERE = "1 = 1"
        If txtCodigo_item_venta.Text <> "" Then
            ' Each placeholder here must match a parameter that AGREGAR_PARAMETROS_WHERE adds
            ' under the same condition. Adding a filter in one method but not the other breaks the
            ' query.
            SQL_WHERE &= " AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO_ITEM_VENTA"
        End If
        If txtCodigo_familia.Text <> "" Then
            SQL_WHERE &= " AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA"
        End If
        If txtNumero_proveedor.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
        End If
        If SQL_WHERE.Length > 5 Then
            SQL_WHERE = SQL_WHERE.Substring(10)
        End If
    End Function

    ''' <summary>
    ''' Adds the values for the placeholders that SQL_WHERE wrote, using the same non-empty tests on
    ''' the same text boxes. The raw text is passed as a string parameter.
    ''' </summary>
    Private Sub AGREGAR_PARAMETROS_WHERE(ByVal oComando As SqlClient.SqlCommand)
        If txtCodigo_item_venta.Text <> "" Then
            oComando.Parameters.AddWithValue("@CODIGO_ITEM_VENTA", txtCodigo_item_venta.Text)
        End If
        If txtCodigo_familia.Text <> "" Then
            oComando.Parameters.AddWithValue("@CODIGO_FAMILIA", txtCodigo_familia.Text)
        End If
        If txtNumero_proveedor.Text <> "" Then
            oComando.Parameters.AddWithValue("@NUMERO_PROVEEDOR", txtNumero_proveedor.Text)
        End If
    End Sub

    Private Sub cmdBuscarFamilia_Click(sender As Object, e As EventArgs) Handles cmdBuscarFamilia.Click
        Dim codigo As Integer
        ' The search returns 0 when nothing was chosen, and in that case the fields keep their
        ' previous contents.
        codigo = oBuscar_familia_items.Buscar()
        If codigo <> 0 Then
            Me.txtCodigo_familia.Text = codigo.ToString
            Me.txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(codigo)
        End If
        txtCodigo_familia.Focus()
    End Sub

    Private Sub SalirToolStripButton2_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form through the same path as the exit button.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton2_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_familia_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_familia.LostFocus
        ' The description is cleared first, so a code that is not numeric or not found leaves the
        ' description empty.
        Me.txtDescripcion_familia.Text = ""
        Dim codigo As Integer
        If Integer.TryParse(txtCodigo_familia.Text, codigo) Then
            If oTABLA_FAMILIAS_ITEMS.EXISTE(codigo) Then
                Me.txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(codigo)
            End If
        End If
    End Sub

    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        ' Writes the chosen date in the MM/yyyy form that the run handler expects. It runs when
        ' the calendar closes, not on every change of value.
        Me.txtPeriodo_desde.Text = Format(dtpDesde.Value, "MM/yyyy")
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        Me.txtPeriodo_hasta.Text = Format(dtpHasta.Value, "MM/yyyy")
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As Object, e As EventArgs) Handles ExcelToolStripButton.Click
        ' SORT exists only for the grid. It is removed from a copy of the bound table, so the grid
        ' keeps it. dtSQL is always set here, since the button starts disabled.
        Dim dtExportar As DataTable = dtSQL.Copy
        ' Removes only a trailing SORT column, so a table without one is exported as it is.
        If dtExportar.Columns(dtExportar.Columns.Count - 1).ColumnName = "SORT" Then
            dtExportar.Columns.Remove(dtExportar.Columns(dtExportar.Columns.Count - 1))
        End If
        oExportaDataTableExcel.Exportar(dtExportar, txtTitulo.Text, True, "INFORME DE VENTAS COMPARATIVO", "DESDE: " & Me.txtPeriodo_desde.Text & " - HASTA: " & Me.txtPeriodo_hasta.Text, False, "")
    End Sub


    Private Sub txtNumero_proveedor_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.GotFocus
        ' Selecting the whole text on focus lets a new supplier number replace the old one as the
        ' user types.
        Me.txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.LostFocus
        ' Same pattern as the family box: the name is cleared, then looked up again only for an
        ' existing numeric supplier.
        Me.txtNombre_proveedor.Text = ""
        Dim codigo As Integer
        If Integer.TryParse(Me.txtNumero_proveedor.Text, codigo) Then
            If oTABLA_PROVEEDORES.EXISTE(codigo) Then
                Me.txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(codigo)
            End If
        End If
    End Sub

    Private Sub cmdBuscarProveedor_Click(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click
        Dim codigo As Integer = oBuscar_proveedor.Buscar()
        If codigo <> 0 Then
            Me.txtNumero_proveedor.Text = codigo.ToString
            Me.txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(codigo)
            Me.txtNumero_proveedor.Focus()
            ' The Tab key moves the focus off the number box, which fires its LostFocus handler
            ' and repeats the name lookup for the chosen code.
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
