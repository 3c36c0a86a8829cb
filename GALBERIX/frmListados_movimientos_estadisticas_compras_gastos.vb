' Builds a month-by-month pivot of purchase-invoice expense amounts, grouped either by expense
' concept code or by supplier depending on the selected tab. The execute handler parses the two
' MM/yyyy period boxes into FECHA_DESDE and FECHA_HASTA, and the SQL builder functions read those
' fields to make both the PIVOT month columns and the date range. SQL_WHERE adds optional code and
' supplier filters as parameters, which the handler binds. The result is kept in dtSQL with
' per-row totals, an appended totals row and a hidden SORT column. The Excel button exports a copy
' of that table, so it depends on the execute handler having filled dtSQL first.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Driver_HARDKey_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports FendeZa

Public Class frmListados_movimientos_estadisticas_compras_gastos
    ''' <summary>
    ''' Holds the first day of the start month once parsed; FECHA_HASTA is later moved to the last
    ''' day of its month, and both are read by the SQL builders during the same click.
    ''' </summary>
    Private FECHA_DESDE As Date
    Private FECHA_HASTA As Date
    ''' <summary>
    ''' Last query result, shared by the execute handler (which fills and totals it) and the Excel
    ''' export (which copies it).
    ''' </summary>
    Dim dtSQL As DataTable
    ''' <summary>
    ''' Either pins the form to the top-left corner, maximizing it if configured, or sizes it to the
    ''' standard window constants and places it 110 pixels below the menu form.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_gastos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub
    ''' <summary>
    ''' The form is set to Maximized here, before Load runs its own positioning.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub EjecutarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EjecutarToolStripButton1.Click
        Dim DG As DataGridView = Nothing
        ' The boxes hold MM/yyyy text, as the date pickers write it, so "01/" is prepended to
        ' parse the first day of that month; text that does not parse stops the run before any
        ' query.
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
        ' No query runs unless the hardware key check passes.
        If VerificarConexionHARDKey() = False Then Exit Sub

        ' Day 0 of the following month is the last day of the chosen month: 02/2024 gives
        ' DateSerial(2024, 3, 0) = 29 Feb 2024, and December rolls over as DateSerial(2024, 13, 0)
        ' = 31 Dec 2024, so the range includes the whole end month.
        FECHA_HASTA = DateSerial(FECHA_HASTA.Year, FECHA_HASTA.Month + 1, 0)
        Try
            ' The tab's name, not its caption, chooses the grouping, so renaming a tab in the
            ' designer sends it to the Case Else branch.
            Select Case tb.SelectedTab.Name
                Case "TabPageCodigo"
                    dgCodigo.DataSource = Nothing
                    Dim SQL_STRING As String = SQL_PIVOT_CODIGO() & " ORDER BY CODIGO"
                    dtSQL = New DataTable
                    Dim i As Integer
                    Dim j As Integer
                    ' Both parameters are added whether or not SQL_WHERE referenced them; the
                    ' pivot returns CODIGO, DESCRIPCION and TOTAL as columns 0 to 2, followed by
                    ' one column per month.
                    Using DA As New SqlClient.SqlDataAdapter(SQL_STRING, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        DA.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo_item_venta.Text)
                        DA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", txtNumero_proveedor.Text)
                        DA.Fill(dtSQL)
                        ' The totals row is appended after the fill, with "TOTAL" in the
                        ' description column and zeros from column 2 on, so every loop below stops
                        ' at Count - 2 to leave it out.
                        dtSQL.Rows.Add(dtSQL.NewRow)
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                        For j = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(j) = 0
                        Next
                    End Using
                    Dim TOTAL As Decimal
                    ' Row totals add the month columns from index 3 and skip DBNull, which the
                    ' pivot gives for months with no items: 100, null, 50 gives TOTAL 150.
                    For i = 0 To dtSQL.Rows.Count - 2
                        TOTAL = 0
                        For j = 3 To dtSQL.Columns.Count - 1
                            If Not dtSQL.Rows(i)(j) Is DBNull.Value Then TOTAL += dtSQL.Rows(i)(j)
                            dtSQL.Rows(i)("TOTAL") = TOTAL
                        Next
                    Next
                    Dim TOTAL_MES As Decimal
                    ' Column sums start at index 2, and because row totals were filled first, the
                    ' TOTAL column's sum is the grand total; swapping these two loops would leave
                    ' it at zero.
                    For j = 2 To dtSQL.Columns.Count - 1
                        TOTAL_MES = 0
                        For i = 0 To dtSQL.Rows.Count - 2

                            If Not dtSQL.Rows(i)(j) Is DBNull.Value Then TOTAL_MES += dtSQL.Rows(i)(j)
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(j) = TOTAL_MES
                        Next
                    Next
                    ' SORT copies the description so the BindingSource can order rows by it while
                    ' the table itself keeps the query order.
                    dtSQL.Columns.Add("SORT", GetType(String))
                    For i = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(i)("SORT") = dtSQL.Rows(i)("DESCRIPCION")
                    Next
                    ' A long run of Z keeps the totals row after the descriptions in an ascending
                    ' sort.
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
                    DG = dgCodigo
                ' Same layout and totaling as the code tab, but keyed on supplier number and name.
                Case "TabPageProveedor"
                    dgProveedor.DataSource = Nothing
                    dtSQL = New DataTable

                    Dim SQL_STRING As String = SQL_PIVOT_PROVEEDOR() & "  ORDER BY NOMBRE"
                    Using DA As New SqlClient.SqlDataAdapter(SQL_STRING, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        DA.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo_item_venta.Text)
                        DA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", txtNumero_proveedor.Text)
                        DA.Fill(dtSQL)
                        dtSQL.Rows.Add(dtSQL.NewRow)
                        dtSQL.Rows(dtSQL.Rows.Count - 1)(1) = "TOTAL"
                        For j As Integer = 2 To dtSQL.Columns.Count - 1
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(j) = 0
                        Next
                    End Using
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        Dim TOTAL As Decimal = 0
                        For j As Integer = 3 To dtSQL.Columns.Count - 1
                            If Not dtSQL.Rows(i)(j) Is DBNull.Value Then TOTAL += dtSQL.Rows(i)(j)
                            dtSQL.Rows(i)("TOTAL") = TOTAL
                        Next
                    Next
                    Dim TOTAL_MES As Decimal
                    For j As Integer = 2 To dtSQL.Columns.Count - 1
                        TOTAL_MES = 0
                        For i As Integer = 0 To dtSQL.Rows.Count - 2
                            If Not dtSQL.Rows(i)(j) Is DBNull.Value Then TOTAL_MES += dtSQL.Rows(i)(j)
                            dtSQL.Rows(dtSQL.Rows.Count - 1)(j) = TOTAL_MES
                        Next
                    Next
                    dtSQL.Columns.Add("SORT", GetType(String))
                    For i As Integer = 0 To dtSQL.Rows.Count - 2
                        dtSQL.Rows(i)("SORT") = dtSQL.Rows(i)("NOMBRE")
                    Next
                    ' Gives the supplier totals row a sort key that places it after the supplier
                    ' names.
                    dtSQL.Rows(dtSQL.Rows.Count - 1)("SORT") = "ZZZ"
                    DG = dgProveedor
                Case Else
                    oMessageBox.MostrarError("Cambie la solapa según el tipo de informe que desea ver.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", "", Nothing)
                    Exit Sub

            End Select
            ' Export is enabled before the grid is formatted; if anything below throws, the catch
            ' disables it again.
            ExcelToolStripButton.Enabled = True
            Dim bindingSource As New BindingSource
            bindingSource.DataSource = dtSQL
            ' Sorting goes through the BindingSource, so the grid shows SORT order while dtSQL
            ' keeps the totals row physically last for export.
            bindingSource.Sort = "SORT"
            DG.DataSource = bindingSource
            ' The key and name columns size to their content; every column from 2 on is an amount
            ' and gets the numeric format.
            DG.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            DG.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            For j As Integer = 2 To DG.Columns.Count - 1
                DG.Columns(j).DefaultCellStyle.Format = "#,###,###,##0.00"
                DG.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            ' Header-click sorting is turned off so the totals row cannot be moved from the
            ' bottom.
            For j As Integer = 0 To DG.Columns.Count - 1
                DG.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' The last grid column is SORT, because it was the last column added to dtSQL.
            DG.Columns(DG.Columns.Count - 1).Visible = False
            ' After the SORT ordering, the last grid row is the totals row, which gets the totals
            ' color.
            DG.Rows(DG.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error controlado en la consulta.", "LISTADOS > MOVIMIENTOS > ESTADISTICAS > VENTAS", ex, "Verifique los parámetros en filtros y reintente.")
            ExcelToolStripButton.Enabled = False
        End Try
    End Sub

    Private Function SQL_PIVOT_CODIGO() As String
        Dim ELEMENTOS_MES_ANIO As String = "("
        Dim ITERACION_HASTA As Integer = DateDiff(Microsoft.VisualBasic.DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
        For I As Integer = 0 To ITERACION_HASTA
            Dim RECORRIDO_MES As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            ELEMENTOS_MES_ANIO &= "[" & RECORRIDO_MES.Year.ToString.Trim & "/" & Format(RECORRIDO_MES.Month, "00") & "], "
        Next
        ' When the end month is before the start month, DateDiff is negative, the loop adds
        ' nothing and the list stays "(", so a single placeholder column keeps the PIVOT syntax
        ' valid; otherwise the trailing ", " is cut off and the list is closed.
        If ELEMENTOS_MES_ANIO.Length > 1 Then
            ELEMENTOS_MES_ANIO = ELEMENTOS_MES_ANIO.Substring(0, ELEMENTOS_MES_ANIO.Length - 2) & ")"
        Else
            ELEMENTOS_MES_ANIO = "([00/0000])"
        End If
        ' Sums gravado, exento and no-gravado amounts for each month, limited to this
        ' REGISTRO_CUIT, FC-type invoices that are not annulled, expense items, and accounting
        ' dates inside the inclusive range; TOTAL comes back as a 0.00 placeholder and is filled
        ' in on the client.
        Return "SELECT * FROM (SELECT LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, TABLA_CONCEPTOS_GASTOS.CODIGO, TABLA_CONCEPTOS_GASTOS.DESCRIPCION, 0.00 AS TOTAL, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE FROM COMPRAS_FACTURAS_ITEMS " &
               "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
               "LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
               "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
               "WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
               " AND COMPRAS_FACTURAS.TIPO_INTERNO = " & eTipoInterno.FC &
               " AND COMPRAS_FACTURAS.ANULADO = 0" &
               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" &
               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" &
               " AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & eTipoItemComprobante.GASTO &
               " AND " & SQL_WHERE() &
               " ) AS P PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " &
               ELEMENTOS_MES_ANIO & ") AS T"
    End Function
    ''' <summary>
    ''' Same month list and filters as the code pivot, but groups by the invoice's supplier number
    ''' and the joined supplier name.
    ''' </summary>
    Private Function SQL_PIVOT_PROVEEDOR() As String
        Dim ELEMENTOS_MES_ANIO As String = "("
        Dim ITERACION_HASTA As Integer = DateDiff(Microsoft.VisualBasic.DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
        For I As Integer = 0 To ITERACION_HASTA
            Dim RECORRIDO_MES As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            ELEMENTOS_MES_ANIO &= "[" & RECORRIDO_MES.Year.ToString.Trim & "/" & Format(RECORRIDO_MES.Month, "00") & "], "
        Next
        If ELEMENTOS_MES_ANIO.Length > 1 Then
            ELEMENTOS_MES_ANIO = ELEMENTOS_MES_ANIO.Substring(0, ELEMENTOS_MES_ANIO.Length - 2) & ")"
        Else
            ELEMENTOS_MES_ANIO = "([00/0000])"
        End If
        Return "SELECT * FROM (SELECT LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, COMPRAS_FACTURAS.NUMERO_PROVEEDOR, TABLA_PROVEEDORES.NOMBRE, 0.00 AS TOTAL, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE FROM COMPRAS_FACTURAS_ITEMS " &
                "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
                "LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
                "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
                "WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
                " AND COMPRAS_FACTURAS.TIPO_INTERNO = " & eTipoInterno.FC &
               " AND COMPRAS_FACTURAS.ANULADO = 0" &
               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" &
               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" &
               " AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & eTipoItemComprobante.GASTO &
               " AND " & SQL_WHERE() &
               " ) AS P PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " &
               ELEMENTOS_MES_ANIO & ") AS T"
    End Function
    ''' <summary>
    ''' Same month list and filters again, keyed on the invoice's establishment number.
    ''' </summary>
    Private Function SQL_PIVOT_NUMERO_ESTABLECIMIENTO() As String
        Dim ELEMENTOS_MES_ANIO As String = "("
        Dim ITERACION_HASTA As Integer = DateDiff(Microsoft.VisualBasic.DateInterval.Month, FECHA_DESDE, FECHA_HASTA)
        For I As Integer = 0 To ITERACION_HASTA
            Dim RECORRIDO_MES As Date = DateSerial(FECHA_DESDE.Year, FECHA_DESDE.Month + I, 1)
            ELEMENTOS_MES_ANIO &= "[" & RECORRIDO_MES.Year.ToString.Trim & "/" & Format(RECORRIDO_MES.Month, "00") & "], "
        Next
        If ELEMENTOS_MES_ANIO.Length > 1 Then
            ELEMENTOS_MES_ANIO = ELEMENTOS_MES_ANIO.Substring(0, ELEMENTOS_MES_ANIO.Length - 2) & ")"
        Else
            ELEMENTOS_MES_ANIO = "([00/0000])"
        End If

        Return "SELECT * FROM (SELECT LTRIM(STR(YEAR(COMPRAS_FACTURAS.FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(COMPRAS_FACTURAS.FECHA_CONTABLE))), 2) AS MES_ANIO, COMPRAS_FACTURAS.NUMERO_ESTABLECIMIENTO, TABLA_ESTABLECIMIENTOS.DESCRIPCION, 0.00 AS TOTAL, COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO + COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO + COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO AS PIVOTE FROM COMPRAS_FACTURAS_ITEMS " &
               "INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO " &
               "LEFT JOIN TABLA_CONCEPTOS_GASTOS ON TABLA_CONCEPTOS_GASTOS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND TABLA_CONCEPTOS_GASTOS.CODIGO = COMPRAS_FACTURAS_ITEMS.CODIGO " &
               "LEFT JOIN TABLA_PROVEEDORES ON TABLA_PROVEEDORES.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND TABLA_PROVEEDORES.NUMERO = COMPRAS_FACTURAS.NUMERO_PROVEEDOR " &
               "WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & REGISTRO_CUIT &
               " AND COMPRAS_FACTURAS.TIPO_INTERNO = " & eTipoInterno.FC &
               " AND COMPRAS_FACTURAS.ANULADO = 0" &
               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'" &
               " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'" &
               " AND COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = " & eTipoItemComprobante.GASTO &
               " AND " & SQL_WHERE() &
               " ) AS P PIVOT (SUM(PIVOTE) FOR MES_ANIO IN " &
               ELEMENTOS_MES_ANIO & ") AS T"
    End Function
    Private Function SQL_WHERE() As String
        Dim WHERE As String = "1 = 1"
        ' Only placeholders go into the text; the values are bound as parameters by the execute
        ' handler.
        If txtCodigo_item_venta.Text <> "" Then WHERE &= " AND TABLA_CONCEPTOS_GASTOS.CODIGO = @CODIGO"
        If txtNumero_proveedor.Text <> "" Then WHERE &= " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
        If WHERE.Length > 5 Then
            WHERE = WHERE.Substring(10)
        End If
        Return WHERE
    End Function

    ''' <summary>
    ''' Opens the supplier search; Nothing for an Integer is 0, so a returned 0 is taken as no
    ''' selection.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click
        Dim NUMERO_PROVEEDOR As Integer
        NUMERO_PROVEEDOR = oBuscar_proveedor.Buscar()
        If Not NUMERO_PROVEEDOR = Nothing Then
            txtNumero_proveedor.Text = NUMERO_PROVEEDOR.ToString
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
            txtNumero_proveedor.Focus()
            ' The TAB keystroke moves focus off the number box, which fires its LostFocus handler
            ' and looks up the name again.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub SalirToolStripButton2_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape goes through the same path as the exit button.
    ''' </summary>
    Private Sub frmListados_movimientos_estadisticas_ventas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then SalirToolStripButton2_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The name is cleared first, so text that is not a number, or a supplier number that does not
    ''' exist, leaves it blank; the number text itself is still used as the filter.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        txtNombre_proveedor.Text = ""
        Dim NUMERO_PROVEEDOR As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            If oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
        End If
    End Sub
    ''' <summary>
    ''' Runs on CloseUp despite its name, writing MM/yyyy that the execute handler parses with a
    ''' "01/" prefix.
    ''' </summary>
    Private Sub dtpDesde_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtPeriodo_desde.Text = Format(dtpDesde.Value, "MM/yyyy")
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        txtPeriodo_hasta.Text = Format(dtpHasta.Value, "MM/yyyy")
    End Sub

    ''' <summary>
    ''' Copies dtSQL and drops its last column, SORT; rows go out in table order, with the totals
    ''' row last, not in the grid's sorted order.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        Dim dtExportar As DataTable = dtSQL.Copy
        dtExportar.Columns.Remove(dtExportar.Columns(dtExportar.Columns.Count - 1))
        oExportaDataTableExcel.Exportar(dtExportar, txtTitulo.Text, True, "INFORME DE VENTAS COMPARATIVO", "DESDE: " & txtPeriodo_desde.Text & " - HASTA: " & txtPeriodo_hasta.Text, False, "")
    End Sub

    ''' <summary>
    ''' Selects the whole number so typing replaces it.
    ''' </summary>
    Private Sub txtNumero_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        txtNumero_proveedor.SelectAll()
    End Sub
End Class
