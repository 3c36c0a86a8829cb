' Builds a month-by-month comparison of treasury entries whose movement type is
' TiposDeMovimiento.VENTA, grouped by payment method, treasury account, point of sale,
' establishment or business unit according to the selected tab, and shows it in that tab's grid
' with a TOTAL row at the bottom. The Ejecutar click handler parses the period boxes into
' FECHA_DESDE and FECHA_HASTA and then calls one SQL_PIVOT_* builder. That builder reads those
' fields and SQL_WHERE to produce a PIVOT query with one column per month. The handler then binds
' AGREGAR_PARAMETROS_WHERE's parameters, fills dtSQL, and adds row totals, column totals and a
' hidden SORT key. SQL_WHERE and AGREGAR_PARAMETROS_WHERE read the same three filter boxes, so
' every @name placed in the text gets a value. dtSQL stays as the grid's source and is what the
' Excel button exports.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mTiposGeneral
Imports FendeZa
Imports FendeZa.oExportaDataTableExcel

Public Class frmListados_movimientos_estadisticas_tesoreria_ingreso_por_ventas
    ''' <summary>
    ''' The first day of the starting month and, once the click handler widens it, the last day of
    ''' the ending month; the SQL_PIVOT_* builders read both, so they must be set before any builder
    ''' runs.
    ''' </summary>
    Dim FECHA_DESDE As Date
    Dim FECHA_HASTA As Date
    ''' <summary>
    ''' Holds the last result, including the TOTAL row and the SORT column; it is bound to the
    ''' active grid and copied by the Excel export.
    ''' </summary>
    Dim dtSQL As DataTable

    ''' <summary>
    ''' In MDI mode the form is pinned to the parent's top-left corner and optionally maximized;
    ''' otherwise it takes the fixed window size and sits under frmMenu, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_ingresos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If


    End Sub

    ''' <summary>
    ''' WindowState is set to Maximized here for every mode, before Load applies any position or
    ''' size.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Runs the report for the active tab: it validates the period, queries the pivot, appends
    ''' totals, and then binds and formats the grid that the chosen case stored in dg.
    ''' </summary>
    Private Sub EjecutarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles EjecutarToolStripButton1.Click

        ' This stays Nothing until a tab case assigns a grid; Case Else exits before dg is used.
        Dim dg As DataGridView = Nothing

        ' The period text is expected as MM/yyyy, which is the format the date pickers write, so
        ' prefixing "01/" gives the first day of that month; parsing follows the current culture's
        ' date order.
        If Not Date.TryParse("01/" + txtPeriodo_desde.Text, FECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_desde.Focus()
            Exit Sub
        End If
        If Not Date.TryParse("01/" + txtPeriodo_hasta.Text, FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_hasta.Focus()
            Exit Sub
        End If

        ' When this check returns False, the handler ends without a query and without a message
        ' from this code.
        If mHARDKeyGT.VerificarConexionHARDKey() Then

            ' Day 0 of the following month rolls back to the last day of the chosen month (28 to
            ' 31), so the FECHA <= filter covers the whole month; for month 12, month 13 rolls
            ' into January of the next year and day 0 lands on 31 December.
            FECHA_HASTA = DateSerial(FECHA_HASTA.Year, FECHA_HASTA.Month + 1, 0)

            Try

                ' The name of the selected tab decides which builder, sort key and grid are used;
                ' the tab names are matched as literal strings.
                Select Case tb.SelectedTab.Name

                    Case "TabPageCodigoMedioPago"
                        ' The old binding is cleared first, so if the query fails the grid is left
                        ' empty rather than showing stale rows.
                        dgCodigoMedioPago.DataSource = Nothing
                        ' The grid is re-sorted by SORT afterwards, so this ORDER BY only fixes
                        ' the order of rows inside dtSQL, which is also the order the Excel export
                        ' uses.
                        Dim SQL As String = SQL_PIVOT_CODIGO_MEDIO_PAGO() + " ORDER BY CODIGO"
                        dtSQL = New DataTable
                        ' Fill opens and closes the connection itself, and Using disposes the
                        ' adapter once the TOTAL row is in place.
                        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            ' The parameters must be added after the SQL text is built, because
                            ' SQL_WHERE only inserts @names for filter boxes that are not empty.
                            AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                            DA.Fill(dtSQL)
                            ' PIVOT returns the key in column 0, the label in column 1, TOTAL in
                            ' column 2 and one column per month from column 3 on. The extra row
                            ' appended here becomes the TOTAL row and is always the last row of
                            ' dtSQL.
                            dtSQL.Rows.Add(dtSQL.NewRow())
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                            For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                                ' These zeros stay in place when the query returns no data rows,
                                ' because the summing loops below then never run.
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = 0
                            Next
                        End Using
                        ' Rows.Count - 2 stops before the TOTAL row, so it is not added into
                        ' itself.
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            Dim TOTAL_RENGLON As Decimal = 0
                            ' The loop starts at column 3 so the month columns are summed but the
                            ' TOTAL column is not. Months with no movements come back as DBNull
                            ' and are skipped. For example, 120.00, DBNull and 30.50 give a TOTAL
                            ' of 150.50.
                            For C As System.Int32 = 3 To dtSQL.Columns.Count - 1
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_RENGLON = TOTAL_RENGLON + CDec(dtSQL.Rows(R)(C))
                                End If
                                ' This is written on every pass, so after the last month column
                                ' the cell holds the full sum for the row.
                                dtSQL.Rows(R)("TOTAL") = TOTAL_RENGLON
                            Next
                        Next
                        ' Unlike the row loop, this one starts at column 2, so the TOTAL row's
                        ' TOTAL cell becomes the grand total. For example, row totals of 150.50
                        ' and 49.50 give 200.00.
                        For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                            Dim TOTAL_COLUMNA As Decimal = 0
                            For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_COLUMNA = TOTAL_COLUMNA + CDec(dtSQL.Rows(R)(C))
                                End If
                                ' This is written on every pass, so the last pass leaves the full
                                ' column sum; with no data rows the zeros set above remain.
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = TOTAL_COLUMNA
                            Next
                        Next
                        ' SORT is added after Fill, so it is always the last column; the grid code
                        ' later hides the last column on that basis.
                        dtSQL.Columns.Add("SORT", GetType(String))
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            ' On this tab the grid is ordered alphabetically by description, even
                            ' though the query ordered rows by CODIGO.
                            dtSQL.Rows(R)("SORT") = dtSQL.Rows(R)("DESCRIPCION")
                        Next
                        ' The long run of Z gives the TOTAL row a sort key that compares after the
                        ' description strings, so it shows at the bottom of the sorted grid.
                        dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
                        dg = dgCodigoMedioPago

                    ' Same flow as the payment-method case, but grouped by treasury account, with
                    ' a numeric SORT key taken from CODIGO.
                    Case "TabPageCodigoCuentaTesoreria"
                        dgCodigoCuentaTesoreria.DataSource = Nothing
                        dtSQL = New DataTable
                        Dim SQL As String = SQL_PIVOT_CODIGO_CUENTA_TESORERIA() + "  ORDER BY CODIGO"
                        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                            DA.Fill(dtSQL)
                            dtSQL.Rows.Add(dtSQL.NewRow())
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                            For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = 0
                            Next
                        End Using
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            Dim TOTAL_RENGLON As Decimal = 0
                            For C As System.Int32 = 3 To dtSQL.Columns.Count - 1
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_RENGLON = TOTAL_RENGLON + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(R)("TOTAL") = TOTAL_RENGLON
                            Next
                        Next
                        For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                            Dim TOTAL_COLUMNA As Decimal = 0
                            For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_COLUMNA = TOTAL_COLUMNA + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = TOTAL_COLUMNA
                            Next
                        Next
                        dtSQL.Columns.Add("SORT", GetType(Int32))
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            dtSQL.Rows(R)("SORT") = dtSQL.Rows(R)("CODIGO")
                        Next
                        ' Int32.MaxValue is the largest value the Int32 SORT column can hold, so
                        ' the TOTAL row sorts after every account code.
                        dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = Int32.MaxValue
                        dg = dgCodigoCuentaTesoreria

                    ' Grouped by point of sale, with OBSERVACIONES in column 1 as the label; the
                    ' "TOTAL" text is therefore written into OBSERVACIONES.
                    Case "TabPagePuntoVenta"
                        dgPuntoVenta.DataSource = Nothing
                        dtSQL = New DataTable
                        Dim SQL As String = SQL_PIVOT_PUNTO_VENTA() + "  ORDER BY NUMERO"
                        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            ' Only this tab raises the command timeout, which is measured in
                            ' seconds; the other tabs keep the adapter's default.
                            DA.SelectCommand.CommandTimeout = 100000
                            AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                            DA.Fill(dtSQL)
                            dtSQL.Rows.Add(dtSQL.NewRow())
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                            For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = 0
                            Next
                        End Using
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            Dim TOTAL_RENGLON As Decimal = 0
                            For C As System.Int32 = 3 To dtSQL.Columns.Count - 1
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_RENGLON = TOTAL_RENGLON + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(R)("TOTAL") = TOTAL_RENGLON
                            Next
                        Next
                        For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                            Dim TOTAL_COLUMNA As Decimal = 0
                            For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_COLUMNA = TOTAL_COLUMNA + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = TOTAL_COLUMNA
                            Next
                        Next
                        ' SORT is an Int16 copy of NUMERO, so a NUMERO that does not fit in Int16
                        ' raises an error and lands in the Catch block.
                        dtSQL.Columns.Add("SORT", GetType(Int16))
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            dtSQL.Rows(R)("SORT") = dtSQL.Rows(R)("NUMERO")
                        Next
                        ' The TOTAL row stays last only while every point-of-sale NUMERO is below
                        ' this value.
                        dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = 9999
                        dg = dgPuntoVenta

                    ' Grouped by establishment through the sales invoice linked to each treasury
                    ' entry; the sort key is NUMERO, stored as Int16.
                    Case "TabPageEstablecimiento"
                        dgEstablecimiento.DataSource = Nothing
                        dtSQL = New DataTable
                        Dim SQL As String = SQL_PIVOT_NUMERO_ESTABLECIMIENTO() + "  ORDER BY NUMERO"
                        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                            DA.Fill(dtSQL)
                            dtSQL.Rows.Add(dtSQL.NewRow())
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                            For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = 0
                            Next
                        End Using
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            Dim TOTAL_RENGLON As Decimal = 0
                            For C As System.Int32 = 3 To dtSQL.Columns.Count - 1
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_RENGLON = TOTAL_RENGLON + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(R)("TOTAL") = TOTAL_RENGLON
                            Next
                        Next
                        For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                            Dim TOTAL_COLUMNA As Decimal = 0
                            For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_COLUMNA = TOTAL_COLUMNA + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = TOTAL_COLUMNA
                            Next
                        Next
                        dtSQL.Columns.Add("SORT", GetType(Int16))
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            dtSQL.Rows(R)("SORT") = dtSQL.Rows(R)("NUMERO")
                        Next
                        ' The TOTAL row stays last only while every establishment NUMERO is below
                        ' this value.
                        dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = 32766
                        dg = dgEstablecimiento

                    ' Grouped by business unit through the linked sales invoice, with the same
                    ' Int16 NUMERO sort key as the establishment case.
                    Case "TabPageUnidadNegocio"
                        dgUnidadNegocio.DataSource = Nothing
                        dtSQL = New DataTable
                        Dim SQL As String = SQL_PIVOT_NUMERO_UNIDAD_NEGOCIO() + "  ORDER BY NUMERO"
                        Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            AGREGAR_PARAMETROS_WHERE(DA.SelectCommand)
                            DA.Fill(dtSQL)
                            dtSQL.Rows.Add(dtSQL.NewRow())
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                            For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = 0
                            Next
                        End Using
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            Dim TOTAL_RENGLON As Decimal = 0
                            For C As System.Int32 = 3 To dtSQL.Columns.Count - 1
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_RENGLON = TOTAL_RENGLON + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(R)("TOTAL") = TOTAL_RENGLON
                            Next
                        Next
                        For C As System.Int32 = 2 To dtSQL.Columns.Count - 1
                            Dim TOTAL_COLUMNA As Decimal = 0
                            For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                                If dtSQL.Rows(R)(C) IsNot DBNull.Value Then
                                    TOTAL_COLUMNA = TOTAL_COLUMNA + CDec(dtSQL.Rows(R)(C))
                                End If
                                dtSQL.Rows(dtSQL.Rows.Count - 1)(C) = TOTAL_COLUMNA
                            Next
                        Next
                        dtSQL.Columns.Add("SORT", GetType(Int16))
                        For R As System.Int32 = 0 To dtSQL.Rows.Count - 2
                            dtSQL.Rows(R)("SORT") = dtSQL.Rows(R)("NUMERO")
                        Next
                        ' The TOTAL row stays last only while every business-unit NUMERO is below
                        ' this value.
                        dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = 32766
                        dg = dgUnidadNegocio

                    ' Any other tab gets an error message and no query; the Excel button keeps
                    ' whatever state it had before.
                    Case Else
                        oMessageBox.MostrarError("Cambie la solapa según el tipo de informe que desea ver.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", "", Nothing)
                        Exit Sub

                End Select

                ' Export is enabled only once dtSQL holds a finished result; the Catch block
                ' disables it again.
                ExcelToolStripButton.Enabled = True

                'BindingSource 
                Dim BS As New BindingSource
                ' The DataView sort behind the BindingSource orders the grid by SORT without
                ' changing row order in dtSQL.
                BS.DataSource = dtSQL
                BS.Sort = "SORT"
                dg.DataSource = BS

                ' Columns 0 and 1 hold the key and the label, so they are sized to their content.
                dg.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                dg.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                ' Every column from TOTAL onward gets two decimals, grouping separators and right
                ' alignment; the hidden SORT column is included but never shown.
                For C As System.Int32 = 2 To dg.Columns.Count - 1
                    dg.Columns(C).DefaultCellStyle.Format = "#,###,###,##0.00"
                    dg.Columns(C).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next

                'No puede ordenar 

                For C As System.Int32 = 0 To dg.Columns.Count - 1
                    ' Header-click sorting is turned off so the user cannot move the TOTAL row
                    ' away from the bottom.
                    dg.Columns(C).SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                ' The last column is SORT, which is kept only for ordering. The statement that
                ' follows colours the last grid row, and after the SORT ordering that row is the
                ' TOTAL row.
                dg.Columns(dg.Columns.Count - 1).Visible = False

                'Totales
                dg.Rows(dg.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL

            Catch ex As Exception
                ' Any failure in the query, the totals or the grid setup ends up here. The grid
                ' may already have been cleared, and export is turned off.
                oMessageBox.MostrarExepcion("Error controlado en la consulta.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", ex, "Verifique los parámetros en filtros y reintente.")
                ExcelToolStripButton.Enabled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the pivot query grouped by payment method; FECHA_DESDE and FECHA_HASTA must already
    ''' hold the adjusted range.
    ''' </summary>
    Private Function SQL_PIVOT_CODIGO_MEDIO_PAGO() As String

        Dim PIVOT_IN_ As String = "("
        ' DateDiff counts the month boundaries between the two dates, so the loop makes one column
        ' per month, both ends included. For example, month 11 of year N through month 02 of year
        ' N+1 gives DateDiff 3 and four columns: N/11, N/12, N+1/01 and N+1/02.
        For I As System.Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            ' Column names are built as [yyyy/MM], which must match the MES_ANIO text produced in
            ' SQL exactly; otherwise PIVOT puts no amounts under that column.
            PIVOT_IN_ = PIVOT_IN_ + "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "], "
        Next
        ' This trims the trailing ", " and closes the list. If FECHA_HASTA is before FECHA_DESDE,
        ' the loop never runs and a single column is used that MES_ANIO can never equal, so every
        ' month cell comes back NULL.
        If PIVOT_IN_.Length > 1 Then PIVOT_IN_ = PIVOT_IN_.Substring(0, PIVOT_IN_.Length - 2) + ")" Else PIVOT_IN_ = "([00/0000])"

        ' The inner query gives one row per imputation, holding the month label, key, label, a
        ' constant TOTAL and DEBE minus HABER. PIVOT sums that difference per month and groups by
        ' the remaining columns. Lookup tables are LEFT JOINed, so entries with no matching lookup
        ' row share one row with a NULL key. The company key, the movement type and the dates are
        ' inlined, with dates as yyyyMMdd text, which SQL Server reads the same way under any
        ' language setting.
        Return "SELECT * FROM" _
                + " (SELECT" _
                + " LTRIM(STR(YEAR(ASIENTOS_TESORERIA.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(ASIENTOS_TESORERIA.FECHA))), 2) AS MES_ANIO" _
                + ", TABLA_MEDIOS_PAGO.CODIGO" _
                + ", TABLA_MEDIOS_PAGO.DESCRIPCION" _
                + ", 0.00 AS TOTAL" _
                + ", ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS PIVOTE" _
                + " FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN" _
                + " ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN" _
                + " TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN" _
                + " TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 LEFT JOIN" _
                + " VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO AND" _
                + " VENTAS_FACTURAS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO LEFT JOIN" _
                + " TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN" _
                + " TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO LEFT JOIN" _
                + " TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA" _
                + " WHERE" _
                + " ASIENTOS_TESORERIA.REGISTRO_CUIT = " + CStr(REGISTRO_CUIT) _
                + " AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(TiposDeMovimiento.VENTA) _
                + " AND ASIENTOS_TESORERIA.ANULADO = 0" _
                + " AND ASIENTOS_TESORERIA.FECHA >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND ASIENTOS_TESORERIA.FECHA <= '" + Format(FECHA_HASTA, "yyyyMMdd") + _
                "' AND " + SQL_WHERE() + " ) AS P" _
                + " PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " + PIVOT_IN_ + ") AS T"

    End Function

    ''' <summary>
    ''' The same query as the payment-method builder, except that the treasury account's CODIGO and
    ''' DESCRIPCION form the grouping columns.
    ''' </summary>
    Private Function SQL_PIVOT_CODIGO_CUENTA_TESORERIA() As String

        Dim PIVOT_IN_ As String = "("
        For I As System.Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            PIVOT_IN_ = PIVOT_IN_ + "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "], "
        Next
        If PIVOT_IN_.Length > 1 Then PIVOT_IN_ = PIVOT_IN_.Substring(0, PIVOT_IN_.Length - 2) + ")" Else PIVOT_IN_ = "([00/0000])"

        Return "SELECT * FROM" _
                + " (SELECT" _
                + " LTRIM(STR(YEAR(ASIENTOS_TESORERIA.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(ASIENTOS_TESORERIA.FECHA))), 2) AS MES_ANIO" _
                + ", TABLA_CUENTAS_TESORERIA.CODIGO" _
                + ", TABLA_CUENTAS_TESORERIA.DESCRIPCION" _
                + ", 0.00 AS TOTAL" _
                + ", ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS PIVOTE" _
                + " FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN" _
                + " ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN" _
                + " TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN" _
                + " TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 LEFT JOIN" _
                + " VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO AND" _
                + " VENTAS_FACTURAS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO LEFT JOIN" _
                + " TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN" _
                + " TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO LEFT JOIN" _
                + " TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA" _
                + " WHERE" _
                + " ASIENTOS_TESORERIA.REGISTRO_CUIT = " + CStr(REGISTRO_CUIT) _
                + " AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(TiposDeMovimiento.VENTA) _
                + " AND ASIENTOS_TESORERIA.ANULADO = 0" _
                + " AND ASIENTOS_TESORERIA.FECHA >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND ASIENTOS_TESORERIA.FECHA <= '" + Format(FECHA_HASTA, "yyyyMMdd") + _
                "' AND " + SQL_WHERE() + " ) AS P" _
                + " PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " + PIVOT_IN_ + ") AS T"

    End Function

    ''' <summary>
    ''' The same query as the other builders, except that the point-of-sale NUMERO and OBSERVACIONES
    ''' form the grouping columns; the join matches the point of sale on the entry's
    ''' COMPROBANTE_NUMERO1.
    ''' </summary>
    Private Function SQL_PIVOT_PUNTO_VENTA() As String

        Dim PIVOT_IN_ As String = "("
        For I As System.Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            PIVOT_IN_ = PIVOT_IN_ + "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "], "
        Next
        If PIVOT_IN_.Length > 1 Then PIVOT_IN_ = PIVOT_IN_.Substring(0, PIVOT_IN_.Length - 2) + ")" Else PIVOT_IN_ = "([00/0000])"

        Return "SELECT * FROM" _
                + " (SELECT" _
                + " LTRIM(STR(YEAR(ASIENTOS_TESORERIA.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(ASIENTOS_TESORERIA.FECHA))), 2) AS MES_ANIO" _
                + ", TABLA_PUNTOS_VENTA.NUMERO" _
                + ", TABLA_PUNTOS_VENTA.OBSERVACIONES" _
                + ", 0.00 AS TOTAL" _
                + ", ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS PIVOTE" _
                + " FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN" _
                + " ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN" _
                + " TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN" _
                + " TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 LEFT JOIN" _
                + " VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO AND" _
                + " VENTAS_FACTURAS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO LEFT JOIN" _
                + " TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN" _
                + " TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO LEFT JOIN" _
                + " TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA" _
                + " WHERE" _
                + " ASIENTOS_TESORERIA.REGISTRO_CUIT = " + CStr(REGISTRO_CUIT) _
                + " AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(TiposDeMovimiento.VENTA) _
                + " AND ASIENTOS_TESORERIA.ANULADO = 0" _
                + " AND ASIENTOS_TESORERIA.FECHA >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND ASIENTOS_TESORERIA.FECHA <= '" + Format(FECHA_HASTA, "yyyyMMdd") + _
                "' AND " + SQL_WHERE() + " ) AS P" _
                + " PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " + PIVOT_IN_ + ") AS T"

    End Function

    ''' <summary>
    ''' The same query as the other builders, except that the establishment's NUMERO and
    ''' DESCRIPCION, reached through VENTAS_FACTURAS, form the grouping columns.
    ''' </summary>
    Private Function SQL_PIVOT_NUMERO_ESTABLECIMIENTO() As String

        Dim PIVOT_IN_ As String = "("
        For I As System.Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            PIVOT_IN_ = PIVOT_IN_ + "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "], "
        Next
        If PIVOT_IN_.Length > 1 Then PIVOT_IN_ = PIVOT_IN_.Substring(0, PIVOT_IN_.Length - 2) + ")" Else PIVOT_IN_ = "([00/0000])"

        Return "SELECT * FROM" _
                + " (SELECT" _
                + " LTRIM(STR(YEAR(ASIENTOS_TESORERIA.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(ASIENTOS_TESORERIA.FECHA))), 2) AS MES_ANIO" _
                + ", TABLA_ESTABLECIMIENTOS.NUMERO" _
                + ", TABLA_ESTABLECIMIENTOS.DESCRIPCION" _
                + ", 0.00 AS TOTAL" _
                + ", ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS PIVOTE" _
                + " FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN" _
                + " ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN" _
                + " TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN" _
                + " TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 LEFT JOIN" _
                + " VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO AND" _
                + " VENTAS_FACTURAS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO LEFT JOIN" _
                + " TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN" _
                + " TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO LEFT JOIN" _
                + " TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA" _
                + " WHERE" _
                + " ASIENTOS_TESORERIA.REGISTRO_CUIT = " + CStr(REGISTRO_CUIT) _
                + " AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(TiposDeMovimiento.VENTA) _
                + " AND ASIENTOS_TESORERIA.ANULADO = 0" _
                + " AND ASIENTOS_TESORERIA.FECHA >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND ASIENTOS_TESORERIA.FECHA <= '" + Format(FECHA_HASTA, "yyyyMMdd") + _
                "' AND " + SQL_WHERE() + " ) AS P" _
                + " PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " + PIVOT_IN_ + ") AS T"

    End Function

    ''' <summary>
    ''' The same query as the other builders, except that the business unit's NUMERO and
    ''' DESCRIPCION, reached through VENTAS_FACTURAS, form the grouping columns.
    ''' </summary>
    Private Function SQL_PIVOT_NUMERO_UNIDAD_NEGOCIO() As String

        Dim PIVOT_IN_ As String = "("
        For I As System.Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            PIVOT_IN_ = PIVOT_IN_ + "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "], "
        Next
        If PIVOT_IN_.Length > 1 Then PIVOT_IN_ = PIVOT_IN_.Substring(0, PIVOT_IN_.Length - 2) + ")" Else PIVOT_IN_ = "([00/0000])"

        Return "SELECT * FROM" _
                + " (SELECT" _
                + " LTRIM(STR(YEAR(ASIENTOS_TESORERIA.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(ASIENTOS_TESORERIA.FECHA))), 2) AS MES_ANIO" _
                + ", TABLA_UNIDADES_NEGOCIO.NUMERO" _
                + ", TABLA_UNIDADES_NEGOCIO.DESCRIPCION" _
                + ", 0.00 AS TOTAL" _
                + ", ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS PIVOTE" _
                + " FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN" _
                + " ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO LEFT JOIN" _
                + " TABLA_MEDIOS_PAGO ON TABLA_MEDIOS_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_MEDIOS_PAGO.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_MEDIO_PAGO LEFT JOIN" _
                + " TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " TABLA_PUNTOS_VENTA.NUMERO = ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 LEFT JOIN" _
                + " VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND" _
                + " VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO AND" _
                + " VENTAS_FACTURAS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO LEFT JOIN" _
                + " TABLA_ESTABLECIMIENTOS ON TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN" _
                + " TABLA_UNIDADES_NEGOCIO ON TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO LEFT JOIN" _
                + " TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND" _
                + " TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA" _
                + " WHERE" _
                + " ASIENTOS_TESORERIA.REGISTRO_CUIT = " + CStr(REGISTRO_CUIT) _
                + " AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(TiposDeMovimiento.VENTA) _
                + " AND ASIENTOS_TESORERIA.ANULADO = 0" _
                + " AND ASIENTOS_TESORERIA.FECHA >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND ASIENTOS_TESORERIA.FECHA <= '" + Format(FECHA_HASTA, "yyyyMMdd") + _
                "' AND " + SQL_WHERE() + " ) AS P" _
                + " PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " + PIVOT_IN_ + ") AS T"

    End Function

    ''' <summary>
    ''' Returns the optional filter conditions that are appended after "AND" in each builder; every
    ''' active condition uses a named parameter instead of the typed text.
    ''' </summary>
    Private Function SQL_WHERE() As String

        ' This seed makes it easy to append each condition with " AND ", and it is returned
        ' unchanged when no filter box has text.
        Dim _WHERE As String = "1 = 1"

        If txtCodigo_medio_pago.Text <> "" Then _WHERE = _WHERE + " AND TABLA_MEDIOS_PAGO.CODIGO = @CODIGO_MEDIO_PAGO"
        If txtCodigo_cuenta_tesoreria.Text <> "" Then _WHERE = _WHERE + " AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA"
        If txtNumero_establecimiento.Text <> "" Then _WHERE = _WHERE + " AND TABLA_ESTABLECIMIENTOS.NUMERO = @NUMERO_ESTABLECIMIENTO"

        ' "1 = 1" plus " AND " is 10 characters, so Substring(10) removes both and leaves the
        ' first real condition. For example, "1 = 1 AND TABLA_MEDIOS_PAGO.CODIGO =
        ' @CODIGO_MEDIO_PAGO" becomes "TABLA_MEDIOS_PAGO.CODIGO = @CODIGO_MEDIO_PAGO".
        If _WHERE.Length > 5 Then _WHERE = _WHERE.Substring(10)

        Return _WHERE

    End Function

    Private Sub AGREGAR_PARAMETROS_WHERE(ByVal CMD As SqlCommand)
        If txtCodigo_medio_pago.Text <> "" Then CMD.Parameters.AddWithValue("@CODIGO_MEDIO_PAGO", txtCodigo_medio_pago.Text)
        If txtCodigo_cuenta_tesoreria.Text <> "" Then CMD.Parameters.AddWithValue("@CODIGO_CUENTA", txtCodigo_cuenta_tesoreria.Text)
        If txtNumero_establecimiento.Text <> "" Then CMD.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", txtNumero_establecimiento.Text)
    End Sub

    ''' <summary>
    ''' Closes the form; Escape in the KeyDown handler reuses this handler.
    ''' </summary>
    Private Sub SalirToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A form-level KeyDown sees keys pressed inside child controls only when the form's KeyPreview
    ''' is on.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then SalirToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' This fills the establishment filter from the lookup dialog and shows its description.
    ''' </summary>
    Private Sub cmdBuscarEstablecimiento_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarEstablecimiento.Click
        Dim _Numero_establecimiento As Int16 = oBuscar_numero_establecimiento.Buscar(-32768)
        ' For an Int16, comparing with Nothing means comparing with 0, so a lookup that returns 0
        ' is treated as no selection and the boxes are left as they were.
        If _Numero_establecimiento <> Nothing Then
            txtNumero_establecimiento.Text = _Numero_establecimiento.ToString
            txtDescripcion_establecimiento.Text = oTABLA_ESTABLECIMIENTOS.SELECT_DESCRIPCION(_Numero_establecimiento)
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets a new number replace the old one as it is typed.
    ''' </summary>
    Private Sub txtNumero_establecimiento_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_establecimiento.GotFocus
        txtNumero_establecimiento.SelectAll()
    End Sub

    ''' <summary>
    ''' This refreshes the description for whatever number was typed. Text that does not parse as
    ''' Int16, or names no existing establishment, leaves the description blank, while the typed
    ''' text stays and SQL_WHERE still uses it whenever it is not empty.
    ''' </summary>
    Private Sub txtNumero_establecimiento_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_establecimiento.LostFocus
        txtDescripcion_establecimiento.Text = ""
        Dim Numero_establecimiento As Int16
        If Int16.TryParse(txtNumero_establecimiento.Text, Numero_establecimiento) Then
            If oTABLA_ESTABLECIMIENTOS.EXISTE(Numero_establecimiento) Then
                txtDescripcion_establecimiento.Text = oTABLA_ESTABLECIMIENTOS.SELECT_DESCRIPCION(Numero_establecimiento)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handles CloseUp despite its name. It writes MM/yyyy so that the click handler's "01/"
    ''' prefix turns the text into a full date.
    ''' </summary>
    Private Sub dtpDesde_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpDesde.CloseUp
        txtPeriodo_desde.Text = Format(dtpDesde.Value, "MM/yyyy")

    End Sub

    ''' <summary>
    ''' This writes the ending period in the same MM/yyyy form that the click handler parses.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As System.EventArgs) Handles dtpHasta.CloseUp
        txtPeriodo_hasta.Text = Format(dtpHasta.Value, "MM/yyyy")
    End Sub

    Private Sub ExcelToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ExcelToolStripButton.Click

        ' Removing SORT from a copy leaves only the report columns for the export, while dtSQL,
        ' still the grid's data source, keeps it. Rows go out in DataTable order, with TOTAL last.
        ' The button is enabled only at the end of a run, so dtSQL holds a result here.
        Dim dtExportar As DataTable = dtSQL.Copy()
        If dtExportar.Columns.Contains("SORT") Then dtExportar.Columns.Remove("SORT")
        ' The subtitle uses the period boxes as they read now, which may differ from the range of
        ' the last run if they were edited afterwards.
        oExportaDataTableExcel.Exportar(dtExportar, txtTitulo.Text, True, "INFORME DE INGRESOS POR VENTAS COMPARATIVO", "DESDE: " + txtPeriodo_desde.Text + " - HASTA: " + txtPeriodo_hasta.Text, False, "")

    End Sub

    ''' <summary>
    ''' This fills the treasury-account filter from its lookup dialog.
    ''' </summary>
    Private Sub cmdBuscarCuentaTesoreria_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCuentaTesoreria.Click
        Dim Codigo As Int16 = oBuscar_tabla_cuentas_tesoreria.Buscar()
        ' As with the establishment lookup, a returned code of 0 equals Nothing for an Int16 and
        ' is treated as no selection.
        If Codigo <> Nothing Then
            txtCodigo_cuenta_tesoreria.Text = Codigo.ToString
            txtDescripcion_cuenta_tesoreria.Text = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Codigo)
        End If
    End Sub

    ''' <summary>
    ''' This clears and then refills the account description only when the text parses as Int16 and
    ''' the account exists; the typed code stays as the filter either way.
    ''' </summary>
    Private Sub txtCodigo_cuenta_tesoreria_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_cuenta_tesoreria.LostFocus
        txtDescripcion_cuenta_tesoreria.Text = ""
        Dim Numero As Int16
        If Int16.TryParse(txtCodigo_cuenta_tesoreria.Text, Numero) Then
            If oTABLA_CUENTAS_TESORERIA.EXISTE(Numero) Then
                txtDescripcion_cuenta_tesoreria.Text = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Numero)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Key presses in the account box are passed to KeyPressed in integer-number mode.
    ''' </summary>
    Private Sub txtCodigo_cuenta_tesoreria_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_tesoreria.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMERICO_ENTERO)
    End Sub
End Class
