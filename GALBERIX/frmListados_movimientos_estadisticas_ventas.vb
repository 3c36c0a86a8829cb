' Builds a month-by-month comparative sales report from invoice lines, grouped by item, family,
' point of sale, establishment or business unit depending on which grid tab is selected. The run
' button validates the two period boxes into the FECHA_DESDE and FECHA_HASTA fields and calls the
' pivot builder for the selected tab. That builder calls SQL_WHERE for the optional filters, while
' SQL_PARAMETROS binds their values to the same command. The filled table gets row and column
' totals plus a hidden SORT key computed in code, is kept in dtSQL and is bound to the tab's grid
' through a sorted BindingSource. The Excel button exports a copy of that same table, so it
' reflects the most recent run. Lookup buttons and focus handlers fill the filter boxes and their
' descriptions.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports FendeZa

Public Class frmListados_movimientos_estadisticas_ventas
#Region " DECLARACIONES "
    ''' <summary>
    ''' First day of the starting month, parsed from txtPeriodo_desde on each run. The pivot
    ''' builders read it for the first month column and the lower date bound, so it must be set
    ''' before any of them is called.
    ''' </summary>
    Private FECHA_DESDE As Date
    ''' <summary>
    ''' Parsed as the first day of the ending month, then moved by the run handler to that month's
    ''' last day before the builders read it. For example, 03/2024 becomes 31/03/2024.
    ''' </summary>
    Private FECHA_HASTA As Date

    ''' <summary>
    ''' The last result, shared by the grid binding and the Excel export. It is replaced on every
    ''' run that reaches a query, and the export leaves out its SORT column.
    ''' </summary>
    Private dtSQL As DataTable

#End Region

#Region " PANTALLA "
    ''' <summary>
    ''' Positions the window according to the local settings. Under the MDI interface it sits at the
    ''' top-left corner and is maximized only when FORMS_MAXIMIZED is on; the constructor has
    ''' already set Maximized, and nothing here sets it back when the flag is off. Otherwise it
    ''' takes the fixed window size constants and is placed 110 pixels below the main menu's top
    ''' edge, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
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
    ''' Maximizes the form right after the designer builds its controls, before Load runs and
    ''' applies the settings-based placement.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.WindowState = FormWindowState.Maximized

    End Sub
#End Region

#Region " BOTONES "
    ''' <summary>
    ''' Runs the report for the selected tab. The tab's name picks one of five branches. Each branch
    ''' builds its SQL, fills a fresh dtSQL, appends a total row, computes the totals, and adds a
    ''' SORT column whose values put the total row last, then names the grid to bind. The shared
    ''' tail binds dtSQL to that grid, formats the amount columns, hides SORT and colours the total
    ''' row. Any exception from the query or the post-processing lands in the Catch, which disables
    ''' the Excel export.
    ''' </summary>
    Private Sub EjecutarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EjecutarToolStripButton1.Click
        ' Receives the grid of the branch that ran. Every branch that reaches the shared tail
        ' assigns it, and the Case Else and the Cantidad checks exit before the tail reads it.
        Dim dgSQL As DataGridView = Nothing

        ' VERIFICO FECHAS
        If Not Date.TryParse("01/" + txtPeriodo_desde.Text, FECHA_DESDE) Then
            ' Reached when the period text, prefixed with "01/", does not parse under the current
            ' culture. With the MM/yyyy text that the date pickers write, a valid entry reads as
            ' day 01 of that month. A failed TryParse leaves FECHA_DESDE at Date.MinValue, but the
            ' Return stops the run before any builder reads it.
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_desde.Focus()
            Return
        End If

        ' The end period is parsed the same way and at first holds day 01 of its month.
        If Not Date.TryParse("01/" + txtPeriodo_hasta.Text, FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_hasta.Focus()
            Return
        End If

        ' Both dates are checked before this call, so a bad period is reported even when the key
        ' check would fail. A False result ends the run here with no message from this method,
        ' leaving the grid and dtSQL from any earlier run untouched. Only after it passes is
        ' FECHA_HASTA moved to its month's last day: DateSerial with day 0 gives the day before
        ' the first of the next month, so 02/2024 gives DateSerial(2024, 3, 0) = 29/02/2024, and
        ' 12/2023 gives DateSerial(2023, 13, 0) = 31/12/2023 because month 13 rolls into the next
        ' year.
        If Not mHARDKeyGT.VerificarConexionHARDKey() Then
            Exit Sub
        End If

        ' FORMATEO LA FECHA
        FECHA_HASTA = DateSerial(FECHA_HASTA.Year, FECHA_HASTA.Month + 1, 0)

        ' EJECUTO CONSULTAS
        Try
            ' Branches on the tab page's Name, so renaming a tab page in the designer sends the
            ' run to Case Else.
            Select Case tb.SelectedTab.Name
                Case "TabPageCodigo"
                    ' ULTIMO CARGO QUE NECESITO
                    dgCodigo.DataSource = Nothing

                    ' The grid was detached on the line above before dtSQL is replaced, so it
                    ' stops showing the old table while the new one is filled.
                    Dim SQL As String

                    ' Rows arrive ordered by item CODIGO. The grid later reorders them by the
                    ' description copied into SORT.
                    SQL = Me.SQL_PIVOT_CODIGO() + " ORDER BY CODIGO"

                    ' A new table is created on every run rather than cleared, so columns from an
                    ' earlier tab or period never carry over. The number of month columns changes
                    ' with the chosen period.
                    dtSQL = New DataTable
                    ' SqlDataAdapter.Fill opens and closes a closed connection by itself, so no
                    ' explicit Open is needed. The Using block disposes the adapter and its
                    ' command.
                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' Parameters must be bound before Fill, and only for the filters that
                        ' SQL_WHERE emitted. Both methods test the same four text boxes, so the
                        ' parameter names in the SQL and on the command stay in step only while
                        ' the two methods change together.
                        SQL_PARAMETROS(da.SelectCommand)
                        ' After the PIVOT the columns are, by position: 0 the group code, 1 the
                        ' description, 2 TOTAL, and from 3 onward one column per month in the
                        ' order of the IN list. Every index-based loop below depends on that
                        ' layout.
                        da.Fill(dtSQL)

                        ' The blank row appended last becomes the total row. Every loop below
                        ' stops at Rows.Count - 2, so this row is never summed into itself.
                        dtSQL.Rows.Add(dtSQL.NewRow)

                        ' The label goes in the description column, position 1; position 0 of the
                        ' total row stays DBNull.
                        dtSQL.Rows(dtSQL.Rows.Count - 1).Item(1) = "TOTAL"

                        ' Seeds every numeric cell of the total row, TOTAL included, with zero.
                        ' The total row therefore still shows zeros when the query returns no data
                        ' rows and the summing loops below do not run.
                        For i As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = 0
                        Next
                    End Using

                    ' TOTAL COLUMNA
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        ' Row total: adds the month cells, columns 3 onward, and skips the DBNull
                        ' cells that PIVOT leaves for months with no matching lines. For example,
                        ' months of 120.50, DBNull and 30 give a TOTAL of 150.50. TOTAL is
                        ' rewritten on each pass of the inner loop, so it holds the full sum once
                        ' the last month has been added.
                        Dim Total As Decimal = 0

                        For j As Integer = 3 To dtSQL.Columns.Count - 1
                            ' verificar valor null
                            If dtSQL.Rows(i).Item(j) IsNot DBNull.Value Then
                                ' Adding the Object cell to a Decimal is late-bound, so the
                                ' numeric SUM value is converted to Decimal here.
                                Total += dtSQL.Rows(i).Item(j)
                            End If

                            dtSQL.Rows(i).Item("TOTAL") = Total
                        Next
                    Next

                    ' TOTAL FILA
                    For i As Integer = 2 To dtSQL.Columns.Count - 1
                        ' Column totals: for each column from TOTAL (index 2) onward, sums the
                        ' data rows into the total row, so the total row's TOTAL cell becomes the
                        ' grand total of all row totals. This loop must run after the row-total
                        ' loop, whose results it reads. In the other order it would add up the
                        ' 0.00 placeholders the query returned for TOTAL.
                        Dim Total As Decimal = 0

                        For j As Integer = 0 To dtSQL.Rows.Count - 2
                            ' verifico valores null
                            If Not dtSQL.Rows(j).Item(i) Is DBNull.Value Then
                                Total += dtSQL.Rows(j).Item(i)
                            End If

                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = Total
                        Next
                    Next

                    ' ORDENAMIENTO
                    dtSQL.Columns.Add("SORT", GetType(String))
                    ' SORT is added after the totals so that it is the last column, which the
                    ' shared tail hides by position. On this tab it copies DESCRIPCION, so the
                    ' grid lists items alphabetically by description rather than by code.
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(i).Item("SORT") = dtSQL.Rows(i).Item("DESCRIPCION")
                    Next

                    ' The run of Z's gives the total row a string key that compares after any
                    ' description that compares lower than it, such as one that begins with A to Y
                    ' or a digit. The ascending sort then puts the total row at the bottom, where
                    ' the tail colours the last grid row.
                    dtSQL.Rows(dtSQL.Rows.Count - 1).Item("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"

                    dgSQL = dgCodigo
                Case "TabPageFamilia"
                    ' Only the item tab has a Cantidad query. SQL_PIVOT_FAMILIA and the three
                    ' builders after it have no Cantidad branch and would return an empty string,
                    ' so quantity is rejected here before dtSQL or the grid is touched.
                    If rbtnCantidad.Checked Then
                        oMessageBox.MostrarError("El campo resumen Not puede ser Cantidad.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > Ejecutar", "Cambie el campo resúmen.", Nothing)
                        Exit Sub
                    End If

                    ' CARGO EL GRID 
                    dgFamilia.DataSource = Nothing

                    Dim SQL As String

                    ' From here the branch follows the same steps as the item tab; only the
                    ' builder, the ORDER BY column and the SORT key differ.
                    dtSQL = New DataTable
                    ' CODIGO in this pivot is the family code from TABLA_FAMILIAS_ITEMS, so rows
                    ' arrive in family-code order.
                    SQL = Me.SQL_PIVOT_FAMILIA() + "  ORDER BY CODIGO"

                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        SQL_PARAMETROS(da.SelectCommand)
                        da.Fill(dtSQL)

                        dtSQL.Rows.Add(dtSQL.NewRow)

                        ' INICIALIZO LA FILA DE TOTALES
                        dtSQL.Rows(dtSQL.Rows.Count - 1).Item(1) = "TOTAL"

                        For i As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = 0
                        Next
                    End Using

                    ' TOTAL COLUMNA
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim Total As Decimal = 0

                        For j As Integer = 3 To dtSQL.Columns.Count - 1
                            ' verificar valor null
                            If dtSQL.Rows(i).Item(j) IsNot DBNull.Value Then
                                Total += dtSQL.Rows(i).Item(j)
                            End If

                            dtSQL.Rows(i).Item("TOTAL") = Total
                        Next
                    Next

                    ' TOTAL FILA
                    For i As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim Total As Decimal = 0

                        For j As Integer = 0 To dtSQL.Rows.Count - 2
                            ' verifico valores null
                            If Not dtSQL.Rows(j).Item(i) Is DBNull.Value Then
                                Total += dtSQL.Rows(j).Item(i)
                            End If

                            ' agrego al total columna
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = Total
                        Next
                    Next

                    ' The row index, padded to ten digits, is the sort key, so string comparison
                    ' matches numeric order. Row 9 gives "0000000009", which sorts before row 10's
                    ' "0000000010"; unpadded, "9" would sort after "10".
                    dtSQL.Columns.Add("SORT", GetType(String))
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        ' The row's position keeps the query's numeric ORDER BY CODIGO.
                        dtSQL.Rows(i).Item("SORT") = i.ToString("D10")
                    Next
                    ' Every ten-digit key begins with a digit, so the Z string sorts after all of
                    ' them and keeps the total row last.
                    dtSQL.Rows(dtSQL.Rows.Count - 1).Item("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"

                    dgSQL = dgFamilia
                Case "TabPagePuntoVenta"
                    ' Same quantity check as on the family tab, for the same reason:
                    ' SQL_PIVOT_PUNTO_VENTA has no Cantidad branch.
                    If rbtnCantidad.Checked Then
                        oMessageBox.MostrarError("El campo resumen Not puede ser Cantidad.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > Ejecutar", "Cambie el campo resúmen.", Nothing)
                        Exit Sub
                    End If

                    dgPuntoVenta.DataSource = Nothing

                    Dim SQL As String

                    dtSQL = New DataTable
                    ' NUMERO1 is the point-of-sale number, column 0 of this pivot. Column 1 is
                    ' TABLA_PUNTOS_VENTA.OBSERVACIONES, which receives the "TOTAL" label in the
                    ' total row.
                    SQL = Me.SQL_PIVOT_PUNTO_VENTA() + "  ORDER BY NUMERO1"

                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        ' Only this tab raises the timeout. CommandTimeout counts seconds, so
                        ' 120000 is about 33 hours, while the other tabs keep the default of 30
                        ' seconds.
                        da.SelectCommand.CommandTimeout = 120000
                        SQL_PARAMETROS(da.SelectCommand)
                        da.Fill(dtSQL)

                        dtSQL.Rows.Add(dtSQL.NewRow)

                        ' INICIALIZO LA FILA DE TOTALES
                        dtSQL.Rows(dtSQL.Rows.Count - 1).Item(1) = "TOTAL"

                        For i As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = 0
                        Next
                    End Using

                    ' TOTAL COLUMNA
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim Total As Decimal = 0

                        For j As Integer = 3 To dtSQL.Columns.Count - 1
                            ' verificar valor null
                            If dtSQL.Rows(i).Item(j) IsNot DBNull.Value Then
                                Total += dtSQL.Rows(i).Item(j)
                            End If

                            dtSQL.Rows(i).Item("TOTAL") = Total
                        Next
                    Next

                    ' TOTAL FILA
                    For i As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim Total As Decimal = 0

                        For j As Integer = 0 To dtSQL.Rows.Count - 2
                            ' verifico valores null
                            If Not dtSQL.Rows(j).Item(i) Is DBNull.Value Then
                                Total += dtSQL.Rows(j).Item(i)
                            End If

                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = Total
                        Next
                    Next

                    ' SORT is numeric here (Int16), so points of sale are ordered as numbers. Each
                    ' NUMERO1 value is converted to Int16 on assignment, and a value outside
                    ' -32768 to 32767 raises an exception that the Catch reports.
                    dtSQL.Columns.Add("SORT", GetType(Int16))
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(i).Item("SORT") = dtSQL.Rows(i).Item("NUMERO1")
                    Next
                    ' 9999 gives the total row a key above every point-of-sale number lower than
                    ' it, which places the row last in the ascending sort.
                    dtSQL.Rows(dtSQL.Rows.Count - 1).Item("SORT") = 9999

                    dgSQL = dgPuntoVenta

                Case "TabPageEstablecimiento"
                    ' Same quantity check; the establishment builder has only Neto, Utilidad and
                    ' Costo branches.
                    If rbtnCantidad.Checked Then
                        oMessageBox.MostrarError("El campo resumen Not puede ser Cantidad.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > Ejecutar", "Cambie el campo resúmen.", Nothing)
                        Exit Sub
                    End If

                    dgEstablecimiento.DataSource = Nothing

                    Dim SQL As String

                    dtSQL = New DataTable
                    ' Rows are ordered by the invoice's establishment number, column 0. Column 1
                    ' holds the description from a left join, so it is DBNull for numbers that
                    ' have no TABLA_ESTABLECIMIENTOS row.
                    SQL = Me.SQL_PIVOT_NUMERO_ESTABLECIMIENTO() + "  ORDER BY NUMERO_ESTABLECIMIENTO"

                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        SQL_PARAMETROS(da.SelectCommand)
                        da.Fill(dtSQL)

                        dtSQL.Rows.Add(dtSQL.NewRow)

                        ' INICIALIZO LA FILA DE TOTALES
                        dtSQL.Rows(dtSQL.Rows.Count - 1).Item(1) = "TOTAL"

                        For i As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = 0
                        Next
                    End Using

                    ' TOTAL COLUMNA
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim Total As Decimal = 0

                        For j As Integer = 3 To dtSQL.Columns.Count - 1
                            ' verificar valor null
                            If dtSQL.Rows(i).Item(j) IsNot DBNull.Value Then
                                Total += dtSQL.Rows(i).Item(j)
                            End If

                            dtSQL.Rows(i).Item("TOTAL") = Total
                        Next
                    Next

                    ' TOTAL FILA
                    For i As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim Total As Decimal = 0

                        For j As Integer = 0 To dtSQL.Rows.Count - 2
                            ' verifico valores null
                            If Not dtSQL.Rows(j).Item(i) Is DBNull.Value Then
                                Total += dtSQL.Rows(j).Item(i)
                            End If

                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = Total
                        Next
                    Next

                    ' The establishment number becomes an Int16 key, converted on assignment in
                    ' the same way as the point-of-sale number.
                    dtSQL.Columns.Add("SORT", GetType(Int16))
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(i).Item("SORT") = dtSQL.Rows(i).Item("NUMERO_ESTABLECIMIENTO")
                    Next
                    ' 32766 is one below Int16.MaxValue, so it fits the column and sorts after
                    ' every establishment number below it.
                    dtSQL.Rows(dtSQL.Rows.Count - 1).Item("SORT") = 32766

                    dgSQL = dgEstablecimiento
                Case "TabPageUnidadNegocio"
                    ' Same quantity check; the business-unit builder has no Cantidad branch.
                    If rbtnCantidad.Checked Then
                        oMessageBox.MostrarError("El campo resumen Not puede ser Cantidad.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > Ejecutar", "Cambie el campo resúmen.", Nothing)
                        Exit Sub
                    End If

                    dgNumeroUnidadNegocio.DataSource = Nothing

                    Dim SQL As String

                    dtSQL = New DataTable
                    ' NUMERO is the business-unit column produced by the builder. In the Neto
                    ' query it comes from TABLA_UNIDADES_NEGOCIO through a left join; in the other
                    ' two it comes from the invoice itself.
                    SQL = Me.SQL_PIVOT_NUMERO_UNIDAD_NEGOCIO() + "  ORDER BY NUMERO"

                    Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        SQL_PARAMETROS(da.SelectCommand)
                        da.Fill(dtSQL)

                        dtSQL.Rows.Add(dtSQL.NewRow)

                        ' INICIALIZO LA FILA DE TOTALES
                        dtSQL.Rows(dtSQL.Rows.Count - 1).Item(1) = "TOTAL"

                        For i As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = 0
                        Next
                    End Using

                    ' TOTAL COLUMNA
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim Total As Decimal = 0

                        For j As Integer = 3 To dtSQL.Columns.Count - 1
                            ' verificar valor null
                            If dtSQL.Rows(i).Item(j) IsNot DBNull.Value Then
                                Total += dtSQL.Rows(i).Item(j)
                            End If

                            dtSQL.Rows(i).Item("TOTAL") = Total
                        Next
                    Next

                    ' TOTAL FILA
                    For i As Integer = 2 To dtSQL.Columns.Count - 1
                        Dim Total As Decimal = 0

                        For j As Integer = 0 To dtSQL.Rows.Count - 2
                            ' verifico valores null
                            If Not dtSQL.Rows(j).Item(i) Is DBNull.Value Then
                                Total += dtSQL.Rows(j).Item(i)
                            End If

                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(i) = Total
                        Next
                    Next

                    dtSQL.Columns.Add("SORT", GetType(Int16))
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        ' The unit number becomes an Int16 key; a DBNull NUMERO stays DBNull in
                        ' SORT.
                        dtSQL.Rows(i).Item("SORT") = dtSQL.Rows(i).Item("NUMERO")
                    Next
                    ' Same total-row key as on the establishment tab, placing that row after every
                    ' unit number below 32766.
                    dtSQL.Rows(dtSQL.Rows.Count - 1).Item("SORT") = 32766

                    dgSQL = dgNumeroUnidadNegocio

                Case Else
                    ' Reached when the selected tab is none of the five named pages. The run stops
                    ' before dtSQL or any grid is changed.
                    oMessageBox.MostrarError("Cambie la solapa según el tipo de informe que desea ver.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", "", Nothing)
                    Exit Sub
            End Select

            ' ASIGNO EL ORIGEN DE DATOS SQL AL GRID
            ExcelToolStripButton.Enabled = True
            ' The export button was enabled on the line above before binding; if any step below
            ' throws, the Catch disables it again.
            Dim bs As New BindingSource
            bs.DataSource = dtSQL
            ' Sorting ascending on SORT is what puts the total row at the bottom of the grid. The
            ' column-total loop above found that row by its position in dtSQL, not in this view.
            bs.Sort = "SORT"
            dgSQL.DataSource = bs

            ' The code and description columns size to their content; the other columns keep the
            ' grid's own sizing.
            dgSQL.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgSQL.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            ' DOY FORMATO A LAS COLUMNAS DE IMPORTE
            For i As Integer = 2 To dgSQL.Columns.Count - 1
                ' Applies to every column from index 2 on, including the hidden SORT column. The
                ' mask shows group separators and two decimals in the current culture, so
                ' 1234567.5 displays with separators every three digits and ends in .50 or ,50
                ' depending on the culture.
                dgSQL.Columns(i).DefaultCellStyle.Format = "#,###,###,##0.00"
                dgSQL.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            ' OFF EL SORT CLICK
            For i As Integer = 0 To dgSQL.Columns.Count - 1
                ' With sorting turned off, header clicks cannot reorder the rows and move the
                ' total row away from the bottom. The two lines after this loop rely on position:
                ' the last column is SORT because it was added last, and the last grid row is the
                ' total row because of its SORT key.
                dgSQL.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' ULTIMA COLUMNA NO
            dgSQL.Columns(dgSQL.Columns.Count - 1).Visible = False

            ' ULTIMA FILA DE TOTAL
            dgSQL.Rows(dgSQL.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Catch ex As Exception
            ' Failures in the connection, the query, a conversion or the binding are all reported
            ' here with the exception. The grid may be left detached, and dtSQL may already hold a
            ' new, partly filled table.
            oMessageBox.MostrarExepcion("Error controlado en la consulta.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", ex, "Verifique los parámetros en filtros y reintente.")
            ' Disabled so that the export is not run on the table left by a failed run.
            ExcelToolStripButton.Enabled = False

        End Try
    End Sub
#End Region

#Region " COMPOSICION CONSULTA "
    ''' <summary>
    ''' Builds the item-tab pivot, one row per item code and description, for whichever of the four
    ''' summary radio buttons is checked. The month IN list is built from FECHA_DESDE and
    ''' FECHA_HASTA, so both fields must be set first. The branches differ in the PIVOTE expression
    ''' summed per month, and the Cantidad branch also differs in its joins. When no button is
    ''' checked the function returns an empty string.
    ''' </summary>
    Private Function SQL_PIVOT_CODIGO() As String
        ' The list starts with the opening parenthesis, so a length of 1 after the loop means that
        ' no month was added.
        Dim MESES_ANIO As String = "("
        Dim SQL As String = ""

        ' items del pivot
        For i As Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            ' DateDiff counts calendar-month boundaries, so the loop runs once per month from the
            ' start month through the end month inclusive. For example, 11/2023 to 02/2024 gives
            ' DateDiff 3 and i from 0 to 3. DateSerial with Month + i rolls past December, so i =
            ' 2 yields 01/01/2024.
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + i, 1)

            ' Each column name is yyyy/MM in brackets, for example [2024/01]. It must match,
            ' character for character, the MES_ANIO text the query builds for each line; otherwise
            ' that month's sums never land in a column.
            MESES_ANIO += "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "]" + ", "
        Next

        If MESES_ANIO.Length > 1 Then
            ' Drops the trailing ", " (two characters) and closes the list, so "([2023/11],
            ' [2023/12], " becomes "([2023/11], [2023/12])".
            MESES_ANIO = MESES_ANIO.Substring(0, MESES_ANIO.Length - 2) + ")"
        Else
            ' Reached only when the loop did not run, which happens when the end month is earlier
            ' than the start month and DateDiff is negative. The date range then selects no lines,
            ' so the result has no data rows and a single month column that no MES_ANIO value
            ' matches.
            MESES_ANIO = "([00/0000])"
        End If

        ' consulta pivote 
        If Me.rbtnNeto.Checked Then
            ' Sums IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO per line. The inner
            ' SELECT yields one row per invoice line. PIVOT groups by every column of P other than
            ' MES_ANIO and PIVOTE, that is CODIGO, DESCRIPCION and the constant TOTAL, so each
            ' item gets one row with one SUM per month.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_ITEMS_VENTA.CODIGO, " +
                        "TABLA_ITEMS_VENTA.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnCantidad.Checked Then
            ' Sums VENTAS_FACTURAS_ITEMS.CANTIDAD per month. Unlike the other three branches of
            ' this function, it inner-joins TABLA_FAMILIAS_ITEMS on the item's CODIGO_FAMILIA.
            ' Lines whose item has no matching family row, or no item row at all, therefore drop
            ' out of the quantity report.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_ITEMS_VENTA.CODIGO, " +
                        "TABLA_ITEMS_VENTA.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD AS PIVOTE " +
                    "FROM " +
                         "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnUtilidad.Checked Then
            ' Utilidad per line is the summed amounts minus PRECIO_COMPRA times CANTIDAD. For
            ' example, amounts of 100 + 0 + 10 with a quantity of 2 at a PRECIO_COMPRA of 30 give
            ' 110 - 60 = 50. SUM skips NULLs, so a line where any operand is NULL adds nothing to
            ' its month.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_ITEMS_VENTA.CODIGO, " +
                        "TABLA_ITEMS_VENTA.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) - VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA * VENTAS_FACTURAS_ITEMS.CANTIDAD AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnCosto.Checked Then
            ' Costo per line is PRECIO_COMPRA times CANTIDAD, the same amount the Utilidad branch
            ' subtracts. With the same joins and filters, Neto minus Costo equals Utilidad for
            ' each month, apart from lines with NULL operands.
            SQL = "SELECT " +
                    "* " +
                   "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_ITEMS_VENTA.CODIGO, " +
                        "TABLA_ITEMS_VENTA.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA * VENTAS_FACTURAS_ITEMS.CANTIDAD AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        End If

        Return SQL
    End Function

    ''' <summary>
    ''' Builds the family-tab pivot with the same month list and filters as the item query. Here
    ''' CODIGO and DESCRIPCION come from TABLA_FAMILIAS_ITEMS, so PIVOT merges all items of a family
    ''' into one row. Every branch inner-joins the family table, so lines with no family row are
    ''' excluded. There is no Cantidad branch; the run handler rejects that option before calling
    ''' this function.
    ''' </summary>
    Private Function SQL_PIVOT_FAMILIA() As String
        Dim MESES_ANIO As String = "("
        Dim SQL As String = ""

        ' items del pivot
        For i As Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            ' Same month walk as in SQL_PIVOT_CODIGO; the column list must match MES_ANIO exactly.
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + i, 1)

            MESES_ANIO += "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "]" + ", "
        Next

        If MESES_ANIO.Length > 1 Then
            MESES_ANIO = MESES_ANIO.Substring(0, MESES_ANIO.Length - 2) + ")"
        Else
            MESES_ANIO = "([00/0000])"
        End If

        ' consulta pivote 
        If Me.rbtnNeto.Checked Then
            ' MES_ANIO is built in SQL. STR(YEAR) right-aligns the year in ten characters, LTRIM
            ' removes the padding, and RIGHT('00' + month, 2) pads the month. A March 2024 invoice
            ' therefore gives '2024/03', the same text as the [2024/03] column in the IN list.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_FAMILIAS_ITEMS.CODIGO, " +
                        "TABLA_FAMILIAS_ITEMS.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnUtilidad.Checked Then
            ' Same Utilidad formula as in the item query, with the factors written as CANTIDAD *
            ' PRECIO_COMPRA; the order of the factors does not change the result.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_FAMILIAS_ITEMS.CODIGO, " +
                        "TABLA_FAMILIAS_ITEMS.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) - VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnCosto.Checked Then
            ' Costo per family and month, with the same joins as the two branches above, so all
            ' three summaries cover the same lines.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_FAMILIAS_ITEMS.CODIGO, " +
                        "TABLA_FAMILIAS_ITEMS.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        End If

        Return SQL
    End Function

    ''' <summary>
    ''' Builds the point-of-sale pivot, grouping by VENTAS_FACTURAS.NUMERO1 and the point's
    ''' OBSERVACIONES. The Neto branch selects invoices by a different rule from the other two
    ''' branches, so Neto and Utilidad or Costo can cover different sets of invoices for the same
    ''' period.
    ''' </summary>
    Private Function SQL_PIVOT_PUNTO_VENTA() As String
        Dim MESES_ANIO As String = "("
        Dim SQL As String = ""

        ' items del pivot
        For i As Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + i, 1)

            MESES_ANIO += "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "]" + ", "
        Next

        If MESES_ANIO.Length > 1 Then
            MESES_ANIO = MESES_ANIO.Substring(0, MESES_ANIO.Length - 2) + ")"
        Else
            MESES_ANIO = "([00/0000])"
        End If

        ' consulta pivote 
        If Me.rbtnNeto.Checked Then
            ' Instead of requiring TIPO_INTERNO = FACTURA, this WHERE excludes two types, and each
            ' exclusion can be switched off by a flag. Each IIf turns its flag into 1 or 0 inside
            ' the SQL text, so "OR 1 = 1" lets every row through that condition and "OR 0 = 1"
            ' leaves the exclusion in force. For example, with PUBLIC_FLAG_COMPROBANTES_1001
            ' False, the first clause keeps only rows whose TIPO_COMPROBANTE differs from
            ' FACTURA_C.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO1, " +
                        "TABLA_PUNTOS_VENTA.OBSERVACIONES, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "(VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & eTipoComprobante.FACTURA_C & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND" + " " +
                        "(VENTAS_FACTURAS.TIPO_INTERNO <> " & eInternoComprobante.FACTURA_COMPRA & " OR " & IIf(PUBLIC_FLAG_TIPO_INTERNO_2, 1, 0).ToString & " = 1) AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnUtilidad.Checked Then
            ' Utilidad and Costo here keep the TIPO_INTERNO = FACTURA rule of the other builders.
            ' SQL Server reads the yyyyMMdd literals the same way under any language setting. With
            ' the period 11/2023 to 02/2024 the bounds are '20231101' and '20240229'. CAST(FECHA
            ' AS DATE) drops the time of day, so every line on the last day is counted.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO1, " +
                        "TABLA_PUNTOS_VENTA.OBSERVACIONES, " +
                        "0.00 AS TOTAL, " +
                        "(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) - VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnCosto.Checked Then
            ' Costo per point of sale and month, with the same invoice selection as the Utilidad
            ' branch above.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO1, " +
                        "TABLA_PUNTOS_VENTA.OBSERVACIONES, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        End If

        Return SQL
    End Function

    ''' <summary>
    ''' Builds the establishment pivot, grouping by the invoice's NUMERO_ESTABLECIMIENTO and the
    ''' DESCRIPCION reached through a left join. Invoices whose number has no establishment row
    ''' still appear, with a NULL description. SQL_WHERE's establishment filter compares
    ''' TABLA_ESTABLECIMIENTOS.NUMERO, so such invoices drop out whenever that filter is used.
    ''' </summary>
    Private Function SQL_PIVOT_NUMERO_ESTABLECIMIENTO() As String
        Dim MESES_ANIO As String = "("
        Dim SQL As String = ""

        ' items del pivot
        For i As Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + i, 1)

            MESES_ANIO += "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "]" + ", "
        Next

        If MESES_ANIO.Length > 1 Then
            MESES_ANIO = MESES_ANIO.Substring(0, MESES_ANIO.Length - 2) + ")"
        Else
            MESES_ANIO = "([00/0000])"
        End If

        ' consulta pivote 
        If Me.rbtnNeto.Checked Then
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO, " +
                        "TABLA_ESTABLECIMIENTOS.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnUtilidad.Checked Then
            ' This Utilidad expression has no parentheses, but multiplication binds before
            ' subtraction, so it equals the parenthesized form used by the item and family
            ' builders.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO, " +
                        "TABLA_ESTABLECIMIENTOS.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO - VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnCosto.Checked Then
            ' Costo per establishment and month, joined exactly like the two branches above.
            SQL = "SELECT " +
                    "* " +
                   "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO, " +
                        "TABLA_ESTABLECIMIENTOS.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        End If

        Return SQL
    End Function

    ''' <summary>
    ''' Builds the business-unit pivot. The Neto branch groups by TABLA_UNIDADES_NEGOCIO.NUMERO from
    ''' a left join, so invoices whose unit has no table row collapse into one row with a NULL
    ''' NUMERO. Utilidad and Costo instead group by VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO aliased as
    ''' NUMERO, which keeps such invoices under their own number. All three branches name the column
    ''' NUMERO, which the run handler orders and sorts by.
    ''' </summary>
    Private Function SQL_PIVOT_NUMERO_UNIDAD_NEGOCIO() As String
        Dim MESES_ANIO As String = "("
        Dim SQL As String = ""

        ' items del pivot
        For i As Int32 = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim FECHA As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + i, 1)

            MESES_ANIO += "[" + FECHA.Year.ToString.Trim + "/" + Format(FECHA.Month, "00") + "]" + ", "
        Next

        If MESES_ANIO.Length > 1 Then
            MESES_ANIO = MESES_ANIO.Substring(0, MESES_ANIO.Length - 2) + ")"
        Else
            MESES_ANIO = "([00/0000])"
        End If

        ' consulta pivote 
        If Me.rbtnNeto.Checked Then
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "TABLA_UNIDADES_NEGOCIO.NUMERO, " +
                        "TABLA_UNIDADES_NEGOCIO.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnUtilidad.Checked Then
            ' Aliasing the invoice column as NUMERO gives the column the name that the run
            ' handler's ORDER BY NUMERO and SORT copy expect.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO AS NUMERO, " +
                        "TABLA_UNIDADES_NEGOCIO.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO + VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO - VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        ElseIf Me.rbtnCosto.Checked Then
            ' Costo per business unit, grouped by the same aliased invoice column as the Utilidad
            ' branch.
            SQL = "SELECT " +
                    "* " +
                  "FROM " +
                    "(" +
                    "SELECT " +
                        "LTRIM(STR(YEAR(VENTAS_FACTURAS.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(VENTAS_FACTURAS.FECHA))), 2) AS MES_ANIO, " +
                        "VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO AS NUMERO, " +
                        "TABLA_UNIDADES_NEGOCIO.DESCRIPCION, " +
                        "0.00 AS TOTAL, " +
                        "VENTAS_FACTURAS_ITEMS.CANTIDAD * VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA AS PIVOTE " +
                    "FROM " +
                        "VENTAS_FACTURAS_ITEMS INNER JOIN VENTAS_FACTURAS ON " +
                            "VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND " +
                            "VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO LEFT JOIN TABLA_ITEMS_VENTA ON " +
                            "TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND " +
                            "TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO INNER JOIN TABLA_PUNTOS_VENTA ON " +
                            "TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND " +
                            "TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 INNER JOIN TABLA_FAMILIAS_ITEMS ON " +
                            "TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND " +
                            "TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA LEFT JOIN TABLA_ESTABLECIMIENTOS ON " +
                            "TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_FACTURAS.NUMERO_ESTABLECIMIENTO LEFT JOIN TABLA_UNIDADES_NEGOCIO ON " +
                            "TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO " +
                    "WHERE " +
                        "VENTAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " +
                        "VENTAS_FACTURAS.TIPO_INTERNO = " & eInternoComprobante.FACTURA & " AND " +
                        "VENTAS_FACTURAS.ANULADO = " & eAnulado.NO & " AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" + Format(FECHA_DESDE, "yyyyMMdd") + "' AND " +
                        "CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" + Format(FECHA_HASTA, "yyyyMMdd") + "' AND " +
                        SQL_WHERE() + " " +
                    ") AS P " +
                  "PIVOT " +
                    "(SUM(PIVOTE) FOR MES_ANIO IN " + MESES_ANIO + ") AS T"
        End If

        Return SQL
    End Function

    ''' <summary>
    ''' Returns the optional filter conditions that every builder appends after its fixed WHERE
    ''' clauses. It starts from the neutral "1 = 1" so that each filter can be added with a leading
    ''' AND, then strips that prefix when any filter was added. Each condition names a parameter
    ''' that SQL_PARAMETROS adds under the same non-empty test, and each refers to a table that
    ''' every builder joins.
    ''' </summary>
    Private Function SQL_WHERE() As String
        Dim SQL As String = "1 = 1"

        ' item de venta
        If txtCodigo_item_venta.Text <> "" Then
            ' The test is on the raw text, not on whether the code exists. Any non-empty entry
            ' therefore filters the report, and a code with no matching item matches no line.
            SQL += " AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO_ITEM_VENTA"
        End If

        ' familia
        If txtCodigo_familia.Text <> "" Then : SQL += " AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA" : End If

        ' establecimiento
        If txtNumero_establecimiento.Text <> "" Then : SQL += " AND TABLA_ESTABLECIMIENTOS.NUMERO = @NUMERO_ESTABLECIMIENTO" : End If

        ' unidad de negocio
        If txtNumero_unidad_negocio.Text <> "" Then : SQL += " AND VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO" : End If

        ' With no filter, the text is "1 = 1" (5 characters) and is returned as is, so each
        ' builder's trailing AND stays valid. With filters, Substring(10) removes "1 = 1 AND " (10
        ' characters): "1 = 1 AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO_ITEM_VENTA" becomes
        ' "TABLA_ITEMS_VENTA.CODIGO = @CODIGO_ITEM_VENTA".
        If SQL.Length > 5 Then
            SQL = SQL.Substring(10)
        End If

        Return SQL
    End Function

    ''' <summary>
    ''' Adds a value for each parameter that SQL_WHERE named, using the same four non-empty tests,
    ''' so the two methods must change together. A condition whose parameter is missing makes the
    ''' query fail, and the run handler's Catch reports it. AddWithValue infers the parameter type
    ''' from the .NET String, so each value is sent as text and any conversion happens on the
    ''' server.
    ''' </summary>
    Private Sub SQL_PARAMETROS(ByVal cmd As SqlClient.SqlCommand)
        If txtCodigo_item_venta.Text <> "" Then
            cmd.Parameters.AddWithValue("@CODIGO_ITEM_VENTA", txtCodigo_item_venta.Text)
        End If

        If txtCodigo_familia.Text <> "" Then
            cmd.Parameters.AddWithValue("@CODIGO_FAMILIA", txtCodigo_familia.Text)
        End If

        If txtNumero_establecimiento.Text <> "" Then
            cmd.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", txtNumero_establecimiento.Text)
        End If

        If txtNumero_unidad_negocio.Text <> "" Then
            cmd.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", txtNumero_unidad_negocio.Text)
        End If
    End Sub
#End Region

#Region " EVENTOS "
    ''' <summary>
    ''' Opens the family search. A return of 0 means nothing was chosen and leaves the code and
    ''' description boxes as they were. Focus returns to the code box, so its LostFocus handler
    ''' re-checks the code when the user moves on.
    ''' </summary>
    Private Sub cmdBuscarFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarFamilia.Click
        Dim Numero As Integer = oBuscar_familia_items.Buscar()

        If Numero <> 0 Then
            txtCodigo_familia.Text = Numero.ToString
            txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(Numero)
        End If

        txtCodigo_familia.Focus()
    End Sub

    Private Sub SalirToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Escape closes the form through the same path as the exit button.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton2_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Opens the establishment search, passing -32768 as its argument; a result of 0 leaves the
    ''' boxes unchanged. Unlike the family and unit lookups, this one moves focus to the description
    ''' box afterwards.
    ''' </summary>
    Private Sub cmdBuscarEstablecimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarEstablecimiento.Click
        Dim Numero As Short = oBuscar_numero_establecimiento.Buscar(-32768)

        If Numero <> 0 Then
            txtNumero_establecimiento.Text = Numero.ToString
            txtDescripcion_establecimiento.Text = oTABLA_ESTABLECIMIENTOS.SELECT_DESCRIPCION(Numero)
        End If

        txtDescripcion_establecimiento.Focus()
    End Sub

    ''' <summary>
    ''' Refreshes the family description whenever the code box loses focus. It clears the
    ''' description first, so non-numeric text or a code that EXISTE rejects leaves it blank. The
    ''' code text itself is kept and still acts as a filter in SQL_WHERE.
    ''' </summary>
    Private Sub txtCodigo_familia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.LostFocus
        txtDescripcion_familia.Text = ""

        Dim Numero As Integer

        If Int32.TryParse(txtCodigo_familia.Text, Numero) Then
            If oTABLA_FAMILIAS_ITEMS.EXISTE(Numero) Then
                txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(Numero)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Selects the whole number when the box gets focus, so typing replaces it.
    ''' </summary>
    Private Sub txtNumero_establecimiento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_establecimiento.GotFocus
        txtNumero_establecimiento.SelectAll()
    End Sub

    ''' <summary>
    ''' Same refresh as for the family box, but the number is parsed as Int16. Values outside -32768
    ''' to 32767 leave the description blank, even though the text still filters the report.
    ''' </summary>
    Private Sub txtNumero_establecimiento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_establecimiento.LostFocus
        txtDescripcion_establecimiento.Text = ""

        Dim Numero As Short

        If Int16.TryParse(txtNumero_establecimiento.Text, Numero) Then
            If oTABLA_ESTABLECIMIENTOS.EXISTE(Numero) Then
                txtDescripcion_establecimiento.Text = oTABLA_ESTABLECIMIENTOS.SELECT_DESCRIPCION(Numero)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wired to CloseUp despite its name, so the period text changes only when the calendar
    ''' drop-down closes. The run handler prefixes this MM/yyyy text with "01/".
    ''' </summary>
    Private Sub dtpDesde_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtPeriodo_desde.Text = Format(dtpDesde.Value, "MM/yyyy")
    End Sub
    ''' <summary>
    ''' Same as for the start period, for the end of the range.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtPeriodo_hasta.Text = Format(dtpHasta.Value, "MM/yyyy")
    End Sub

    ''' <summary>
    ''' SORT is removed from a copy, so dtSQL, still the grid's data source, keeps it. The Contains
    ''' test guards the removal. Exported rows follow dtSQL's own order, so on the
    ''' item tab they come in code order rather than the grid's description order.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        ' remuevo la columna de ordenamiento
        Dim dtExportar As DataTable = dtSQL.Copy()
        If dtExportar.Columns.Contains("SORT") Then
            dtExportar.Columns.Remove("SORT")
        End If

        ' The period line is built from the text boxes as they read at export time. It can
        ' therefore differ from the period of the last run if the user has edited the boxes since.
        oExportaDataTableExcel.Exportar(dtExportar, txtTitulo.Text, True, "INFORME DE VENTAS COMPARATIVO", "DESDE: " + txtPeriodo_desde.Text + " - HASTA: " + txtPeriodo_hasta.Text, False, "")
    End Sub

    ''' <summary>
    ''' Opens the business-unit search with argument 0. The result is a Byte, and 0 means nothing
    ''' was chosen. Otherwise the chosen number and its description are written back, and focus then
    ''' returns to the number box.
    ''' </summary>
    Private Sub cmdBuscarNumeroUnidadNegocio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarNumeroUnidadNegocio.Click
        Dim Numero As Byte = oBuscar_numero_unidad_negocio.Buscar(0)

        If Numero <> 0 Then
            Me.txtNumero_unidad_negocio.Text = Numero.ToString
            Me.txtDescripcion_unidad_negocio.Text = oTABLA_UNIDADES_NEGOCIO.SELECT_DESCRIPCION(Numero)
        End If

        Me.txtNumero_unidad_negocio.Focus()
    End Sub
    Private Sub txtNumero_unidad_negocio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_unidad_negocio.GotFocus
        Me.txtNumero_unidad_negocio.SelectAll()
    End Sub
    ''' <summary>
    ''' Each keystroke in the unit number box goes through the shared KeyPressed routine in its
    ''' ModuloCodigos mode.
    ''' </summary>
    Private Sub txtNumero_unidad_negocio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_unidad_negocio.KeyPress
        KeyPressed(e, KeyPressedENUM.ModuloCodigos)
    End Sub
#End Region

End Class
