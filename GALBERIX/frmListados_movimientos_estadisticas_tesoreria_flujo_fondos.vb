' Builds a monthly treasury cash-flow report: for a chosen month range it runs a SQL Server PIVOT
' that sums debit minus credit per treasury account and month, then adds a per-account TOTAL
' column and a grand TOTAL row in memory. The run button's handler sets the shared fields
' FECHA_DESDE and FECHA_HASTA before calling SQL_PIVOT_CODIGO_CUENTA_TESORERIA, which reads those
' fields and gets its account filter from SQL_WHERE. The filled table stays in dtSQL, so the Excel
' export reuses it without querying again. The account code text box drives both the WHERE clause
' and the matching SQL parameter, so those two must stay in step.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports FendeZa

Public Class frmListados_movimientos_estadisticas_tesoreria_flujo_fondos

    Private Sub frmListados_movimientos_estadisticas_ventas_ingresos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the form is pinned to the parent's corner; otherwise it gets a fixed size
        ' and is placed 110 pixels below the main menu window.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            'FORMS NO MDI
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Me.WindowState = FormWindowState.Maximized
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    ''' <summary>
    ''' Report range; the run handler sets both before the SQL is built and moves FECHA_HASTA to the
    ''' last day of its month.
    ''' </summary>
    Private FECHA_DESDE As Date
    Private FECHA_HASTA As Date
    ''' <summary>
    ''' The Excel export also reads it; after a run it holds the data rows, then the TOTAL row last,
    ''' plus the helper SORT column.
    ''' </summary>
    Private dtSQL As DataTable 'Este contiene todos los datos resultantes de la consulta SQL
    Private Sub EjecutarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EjecutarToolStripButton1.Click

        Dim dg As DataGridView = Nothing 'Este es el DataGridView que se va a mostrar
        ' The text box holds MM/yyyy, as the date picker handlers write it, so prefixing "01/"
        ' makes the first day of that month; parsing follows the current culture.
        If Not Date.TryParse("01/" & txtPeriodo_desde.Text, FECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_desde.Focus()
            Exit Sub
        End If
        If Not Date.TryParse("01/" & txtPeriodo_hasta.Text, FECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo_hasta.Focus()
            Exit Sub
        End If

        If VerificarConexionHARDKey() = True Then

            ' Day 0 of the next month is the last day of this one, so the range covers the whole
            ' final month, including a 29th in a leap February.
            FECHA_HASTA = DateSerial(FECHA_HASTA.Year, FECHA_HASTA.Month + 1, 0)
            Try

                ' Only one tab is handled; any other tab shows a message and stops.
                Select Case tb.SelectedTab.Name
                    Case "TabPageCodigoCuentaTesoreria"

                        dgCodigoCuentaTesoreria.DataSource = Nothing

                        dtSQL = New DataTable
                        Dim sqlPivot As String = SQL_PIVOT_CODIGO_CUENTA_TESORERIA() & "  ORDER BY CODIGO"
                        Using da As New SqlClient.SqlDataAdapter(sqlPivot, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            ' This condition must match the one in SQL_WHERE, which writes
                            ' @CODIGO_CUENTA into the query; if the WHERE names the parameter and
                            ' it is not added, the query fails.
                            If Me.txtCodigo_cuenta_tesoreria.Text <> "" Then
                                da.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", Me.txtCodigo_cuenta_tesoreria.Text)
                            End If
                            da.Fill(dtSQL)

                            ' Appends the grand-total row. Column 0 is CODIGO, 1 is DESCRIPCION
                            ' (labelled "TOTAL" here), 2 is the TOTAL placeholder and 3 onward are
                            ' months; its numeric cells start at 0, so an empty result still shows
                            ' zeros.
                            dtSQL.Rows.Add(dtSQL.NewRow)
                            dtSQL.Rows(dtSQL.Rows.Count - 1).Item(1) = "TOTAL"

                            For J As Integer = 2 To dtSQL.Columns.Count - 1
                                dtSQL.Rows(dtSQL.Rows.Count - 1).Item(J) = 0
                            Next

                        End Using

                        ' Row totals: each data row adds its month columns from index 3, skipping
                        ' NULL months, so months 10, NULL and 5 give a TOTAL of 15. The Count - 2
                        ' bound leaves out the total row.
                        For I As Integer = 0 To dtSQL.Rows.Count - 2
                            Dim acumulado As Decimal = 0
                            For J As Integer = 3 To dtSQL.Columns.Count - 1
                                If dtSQL.Rows(I).Item(J) IsNot DBNull.Value Then
                                    acumulado = acumulado + CDec(dtSQL.Rows(I).Item(J))
                                End If
                                dtSQL.Rows(I).Item("TOTAL") = acumulado
                            Next
                        Next

                        ' Column totals start at index 2, so the TOTAL column is summed too, which
                        ' puts the grand total in the last row's TOTAL cell. With no data rows the
                        ' inner loop never runs and the zeros stay.
                        For J As Integer = 2 To dtSQL.Columns.Count - 1

                            Dim acumulado As Decimal = 0

                            For I As Integer = 0 To dtSQL.Rows.Count - 2

                                If dtSQL.Rows(I).Item(J) IsNot DBNull.Value Then
                                    acumulado = acumulado + CDec(dtSQL.Rows(I).Item(J))
                                End If

                                dtSQL.Rows(dtSQL.Rows.Count - 1).Item(J) = acumulado

                            Next

                        Next

                        ' SORT is a numeric column, so codes are compared by value.
                        dtSQL.Columns.Add("SORT", GetType(Decimal))
                        ' SORT is added only after both total loops, so it is never summed.
                        For I As Integer = 0 To dtSQL.Rows.Count - 2
                            dtSQL.Rows(I).Item("SORT") = dtSQL.Rows(I).Item("CODIGO")
                        Next
                        ' The largest Decimal keeps the total row last when the binding source
                        ' sorts ascending.
                        dtSQL.Rows(dtSQL.Rows.Count - 1).Item("SORT") = Decimal.MaxValue
                        dg = dgCodigoCuentaTesoreria

                    Case Else
                        oMessageBox.MostrarError("Cambie la solapa según el tipo de informe que desea ver.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", "", Nothing)
                        Exit Sub
                End Select

                ExcelToolStripButton.Enabled = True
                Dim bs As New BindingSource
                bs.DataSource = dtSQL
                ' Only the grid's view is sorted; dtSQL keeps the SQL ORDER BY order, which the
                ' Excel export uses.
                bs.Sort = "SORT"
                dg.DataSource = bs
                dg.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                dg.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                For J As Integer = 2 To dg.Columns.Count - 1
                    dg.Columns(J).DefaultCellStyle.Format = "#,###,###,##0.00"
                    dg.Columns(J).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
                For J As Integer = 0 To dg.Columns.Count - 1
                    dg.Columns(J).SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                ' SORT is the last column and only serves ordering.
                dg.Columns(dg.Columns.Count - 1).Visible = False
                ' Because SORT puts the total row last, the last grid row gets the total colour.
                dg.Rows(dg.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error controlado en la consulta.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", ex, "Verifique los parámetros en filtros y reintente.")
                ' After a failed run, export stays disabled.
                ExcelToolStripButton.Enabled = False
            End Try

        End If


    End Sub

    Private Function SQL_PIVOT_CODIGO_CUENTA_TESORERIA() As String

        Dim header As String = "("
        ' Adds one bracketed yyyy/MM column for each month from FECHA_DESDE through FECHA_HASTA.
        ' DateDiff counts month boundaries, so month 11 through month 2 of the next year gives 3,
        ' and the loop makes four columns. This format must match MES_ANIO in the SQL, or every
        ' month column comes back NULL.
        For I As Integer = 0 To DateDiff(DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
            Dim dt As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            header = header & "[" & dt.Year.ToString.Trim & "/" & Format(dt.Month, "00") & "], "
        Next
        ' When FECHA_HASTA is before FECHA_DESDE, the loop adds nothing and header is just "(";
        ' the placeholder column keeps the PIVOT IN list from being empty. Otherwise the trailing
        ' ", " is cut and the list closed.
        If header.Length > 1 Then
            header = header.Substring(0, header.Length - 2) & ")"
        Else
            header = "([00/0000])"
        End If

        ' The inner query gives one row per entry line, with debit minus credit as PIVOTE. CODIGO,
        ' DESCRIPCION and the constant TOTAL become the grouping columns, and each month column
        ' sums PIVOTE, NULL where the account had no movement. Annulled entries are left out, and
        ' the dates are written in as yyyyMMdd.
        Dim SQL_PIVOT As String = "SELECT *" & _
                                  " FROM (SELECT LTRIM(STR(YEAR(ASIENTOS_TESORERIA.FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(ASIENTOS_TESORERIA.FECHA))), 2) AS MES_ANIO," & _
                                  " TABLA_CUENTAS_TESORERIA.CODIGO, TABLA_CUENTAS_TESORERIA.DESCRIPCION, 0.00 AS TOTAL, ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE - ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER AS PIVOTE" & _
                                  " FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN" & _
                                  " ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND" & _
                                  " ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO" & _
                                  " LEFT JOIN" & _
                                  " TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA" & _
                                  " WHERE ASIENTOS_TESORERIA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND" & _
                                  " ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA.FECHA >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_TESORERIA.FECHA <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "' AND " & SQL_WHERE() & " ) AS P" & _
                                  " PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " & header & ") AS T"

        Return SQL_PIVOT

    End Function

    Private Function SQL_WHERE() As String

        ' "1 = 1" lets the result follow the fixed "AND" in the query even when no filter is set.
        Dim where As String = "1 = 1"
        If Me.txtCodigo_cuenta_tesoreria.Text <> "" Then
            where = where & " AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA"
        End If
        ' When a filter was added, this drops the first 10 characters, "1 = 1 AND "; with no
        ' filter the length is exactly 5 and "1 = 1" is kept.
        If where.Length > 5 Then where = where.Substring(10)

        Return where

    End Function

    Private Sub SalirToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub frmListados_movimientos_estadisticas_ventas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the same path as the exit button.
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton2_Click(sender, e)
        End If
    End Sub

    Private Sub dtpDesde_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        ' Writes MM/yyyy, the form the run handler prefixes with "01/".
        txtPeriodo_desde.Text = Format(dtpDesde.Value, "MM/yyyy")
    End Sub
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtPeriodo_hasta.Text = Format(dtpHasta.Value, "MM/yyyy")
    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        'ELIMINO LA ULTIMA COLUMNA PORQUE ES UN DATA HELPER PARA EL SORT
        Dim dtExportar As DataTable = dtSQL.Copy
        If dtExportar.Columns(dtExportar.Columns.Count - 1).ColumnName = "SORT" Then
            dtExportar.Columns.Remove(dtExportar.Columns(dtExportar.Columns.Count - 1))
        End If

        oExportaDataTableExcel.Exportar(dtExportar, txtTitulo.Text, True, "INFORME DE INGRESOS POR VENTAS COMPARATIVO", "DESDE: " & txtPeriodo_desde.Text & " - HASTA: " & txtPeriodo_hasta.Text, False, "")

    End Sub
    Private Sub cmdBuscarCuentaTesoreria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaTesoreria.Click
        ' Comparing a Short with Nothing compares it with 0, so a code of 0 counts as no
        ' selection.
        Dim Codigo As Short = oBuscar_tabla_cuentas_tesoreria.Buscar()
        If Codigo <> Nothing Then
            txtCodigo_cuenta_tesoreria.Text = Codigo.ToString
            txtDescripcion_cuenta_tesoreria.Text = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Codigo)
        End If
    End Sub

    Private Sub txtCodigo_cuenta_tesoreria_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta_tesoreria.LostFocus
        ' Clearing first leaves the description blank for an unparsable or unknown code.
        txtDescripcion_cuenta_tesoreria.Text = ""
        Dim Codigo As Short
        If Short.TryParse(txtCodigo_cuenta_tesoreria.Text, Codigo) Then
            If oTABLA_CUENTAS_TESORERIA.EXISTE(Codigo) Then
                txtDescripcion_cuenta_tesoreria.Text = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Codigo)
            End If
        End If
    End Sub

    Private Sub txtCodigo_cuenta_tesoreria_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_tesoreria.KeyPress
        ' Filters keystrokes through the shared Module1 helper.
        Module1.KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLO_NUMEROS_Y_DECIMAL)
    End Sub

End Class
