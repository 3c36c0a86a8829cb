''' <summary>
''' Shows a three-level drill-down of sales taken from a SQL subquery supplied by the caller:
''' monthly totals in dg1, per-item totals for the chosen month in dg2, and the individual records
''' of the chosen item and month in dg3. The caller must set lv and PARAMETRO_SQL_SUBCONSULTA before
''' the form loads, because Load reads both. Load fills dg1 once. Entering a dg1 row queries dg2,
''' and entering a dg2 row queries dg3. The month chosen in dg1 is kept in mes_seleccionado and
''' reused by the dg3 query, and every level filters on the same year/month key that SQL computes
''' from FECHA.
''' </summary>
Public Class frmListados_movimientos_ventas_por_item_por_mes
    Public lv As ListView
    ''' <summary>
    ''' Spliced verbatim as a derived table into all three queries. It must expose FECHA, CODIGO,
    ''' DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS, CANTIDAD, the three IMPORTE columns, NUMERO1,
    ''' TIPO_COMPROBANTE and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    Private ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Year/month key of the last non-total dg1 row entered. It stays empty until such a row is
    ''' entered.
    ''' </summary>
    Private mes_seleccionado As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The formats are set in code after InitializeComponent, so they replace whatever the
        ' designer assigned to these two columns.
        Dim DataGridViewCellStyle6 As New DataGridViewCellStyle

        DataGridViewCellStyle6.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = FORMATO_CANTIDAD()

        dgc2Cantidad.DefaultCellStyle = DataGridViewCellStyle6

        Dim DataGridViewCellStyle7 As New DataGridViewCellStyle

        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = FORMATO_PRECIO()

        dgc2Precio_neto.DefaultCellStyle = DataGridViewCellStyle7

    End Sub

    Private Sub frmListados_movimientos_ventas_por_item_por_punto_venta_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor ' SE INICIALIZA EL CURSOR DE ESPERA

        ' Runs one query per checked entry, so dg1 lists months in the order they are checked in
        ' lv.
        For n As Integer = 0 To Me.lv.CheckedItems.Count - 1
            Dim lvi As ListViewItem = Me.lv.CheckedItems(n)

            ' The key is the year, a slash and a two-digit month. STR right-justifies, hence
            ' LTRIM, and month 3 becomes '003', whose right two characters are '03'. Filtering and
            ' grouping on the same key gives at most one row per query, so a month with no records
            ' adds nothing. The inner ISNULLs keep a null amount from voiding a record's total.
            Dim SQL As String = "SELECT " + vbNewLine + _
                                "           LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) AS MES, " + vbNewLine + _
                                "           ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " + vbNewLine + _
                                "           ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " + vbNewLine + _
                                "           ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " + vbNewLine + _
                                "           ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " + vbNewLine + _
                                "           FROM (" + Me.PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " + vbNewLine + _
                                "           WHERE " + vbNewLine + _
                                "           LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @MES " + vbNewLine + _
                                "           GROUP BY LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2)"

            Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The second column's text must match the SQL key exactly, including the
                ' zero-padded month.
                DA.SelectCommand.Parameters.AddWithValue("@MES", lvi.SubItems.Item(1).Text)
                DA.Fill(Me.ds.TABLA_MES)
            End Using
        Next

        ' Grand totals are summed in code over the fetched month rows before the TOTAL row exists,
        ' so it is not counted in itself.
        Dim SUM_IMPORTE_NETO As Decimal = 0
        Dim SUM_IMPORTE_IVA As Decimal = 0
        Dim SUM_IMPORTE_IMPUESTOS As Decimal = 0
        Dim SUM_IMPORTE_TOTAL As Decimal = 0

        For Each iRow As DataSetListados_movimientos_ventas_por_item_registros.TABLA_MESRow In ds.TABLA_MES
            SUM_IMPORTE_NETO = SUM_IMPORTE_NETO + iRow.SUM_IMPORTE_NETO
            SUM_IMPORTE_IVA = SUM_IMPORTE_IVA + iRow.SUM_IMPORTE_IVA
            SUM_IMPORTE_IMPUESTOS = SUM_IMPORTE_IMPUESTOS + iRow.SUM_IMPORTE_IMPUESTOS
            SUM_IMPORTE_TOTAL = SUM_IMPORTE_TOTAL + iRow.SUM_IMPORTE_TOTAL
        Next

        Dim row As DataSetListados_movimientos_ventas_por_item_registros.TABLA_MESRow
        row = ds.TABLA_MES.NewTABLA_MESRow

        ' Marks the synthetic last row. The RowEnter handler recognises it by its position, not by
        ' this text.
        row.MES = "TOTAL"
        row.SUM_IMPORTE_NETO = SUM_IMPORTE_NETO
        row.SUM_IMPORTE_IVA = SUM_IMPORTE_IVA
        row.SUM_IMPORTE_IMPUESTOS = SUM_IMPORTE_IMPUESTOS
        row.SUM_IMPORTE_TOTAL = SUM_IMPORTE_TOTAL

        ds.TABLA_MES.AddTABLA_MESRow(row)

        Dim bs As New BindingSource

        bs.DataSource = Me.ds.TABLA_MES

        Me.dg1.DataSource = bs

        ' Disabling sorting keeps the TOTAL row last, which the colouring below and dg1_RowEnter
        ' depend on.
        For Each Col As DataGridViewColumn In Me.dg1.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Setting the current cell fires dg1_RowEnter for the first row, so dg2 is populated when
        ' the form opens. With no checked entries, that first row is TOTAL and the detail grids
        ' stay empty.
        Me.dg1.CurrentCell = Me.dg1.Rows.Item(0).Cells(0)


        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Rebinds dg2 to the per-item totals of the entered month and clears dg3 until an item row is
    ''' entered.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' Se inicializan las dos grillas secundarias

        Me.dg2.DataSource = Nothing
        Me.dg3.DataSource = Nothing

        ' A count above one means there is at least one month besides TOTAL. An index below the
        ' last excludes the TOTAL row, which has no items of its own.
        If Me.dg1.Rows.Count > 1 Then
            If e.RowIndex < Me.dg1.Rows.Count - 1 Then

                ' Se actualiza la dg2

                Dim SQL As String = "SELECT " + vbNewLine + _
                                    "               CODIGO, " + vbNewLine + _
                                    "               DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " + vbNewLine + _
                                    "               UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " + vbNewLine + _
                                    "               ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " + vbNewLine + _
                                    "               ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " + vbNewLine + _
                                    "               ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " + vbNewLine + _
                                    "               ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " + vbNewLine + _
                                    "               ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " + vbNewLine + _
                                    "               FROM (" + Me.PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " + vbNewLine + _
                                    "               WHERE " + vbNewLine + _
                                    "               LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @MES " + vbNewLine + _
                                    "               GROUP BY " + vbNewLine + _
                                    "               CODIGO, " + vbNewLine + _
                                    "               DESCRIPCION_ITEM_VENTA, " + vbNewLine + _
                                    "               UNIDAD_MEDIDA_ITEMS " + vbNewLine + _
                                    "               ORDER BY " + vbNewLine + _
                                    "               DESCRIPCION_ITEM_VENTA"

                Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    ' Stored before dg2 is rebound, because binding dg2 can fire dg2_RowEnter,
                    ' which reads this field for its month filter.
                    mes_seleccionado = Me.dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString
                    DA.SelectCommand.Parameters.AddWithValue("@MES", mes_seleccionado)

                    Dim dt As New DataTable

                    DA.Fill(dt)

                    ' Only the designer's dg2 columns are shown, matched to the result by their
                    ' DataPropertyName.
                    Me.dg2.AutoGenerateColumns = False
                    Me.dg3.DataSource = Nothing

                    Me.dg2.DataSource = dt

                End Using
            Else
                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing

                Me.dg3.AutoGenerateColumns = False
                Me.dg3.DataSource = Nothing

                Exit Sub
            End If
        Else
            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing

            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = Nothing

            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Loads every record of the entered item for the current month, ordered by date and then by
    ''' document numbers and type.
    ''' </summary>
    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg2.RowEnter

        Me.dg3.DataSource = Nothing

        ' An empty dg2 has no item to drill into, so dg3 stays unbound.
        If Me.dg2.Rows.Count > 0 Then

            Dim dt As New DataTable

            Dim SQL As String = "SELECT * " + vbNewLine + _
                                "               FROM (" + Me.PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " + vbNewLine + _
                                "               WHERE " + vbNewLine + _
                                "               LTRIM(STR(YEAR(FECHA))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA))), 2) = @MES AND " + vbNewLine + _
                                "               CODIGO = @CODIGO " + vbNewLine + _
                                "               ORDER BY " + vbNewLine + _
                                "               FECHA, " + vbNewLine + _
                                "               NUMERO1, " + vbNewLine + _
                                "               TIPO_COMPROBANTE, " + vbNewLine + _
                                "               NUMERO2"

            Using DA = New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' The month is the one last entered in dg1, since dg1.CurrentRow may not have moved yet.
                DA.SelectCommand.Parameters.AddWithValue("@MES", mes_seleccionado)
                ' The item code comes from the dgc2Codigo cell of the row just entered, not from
                ' dg2.CurrentRow.
                DA.SelectCommand.Parameters.AddWithValue("@CODIGO", Me.dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)

                DA.Fill(dt)
            End Using

            ' As with dg2, the unbound columns of the result are dropped and only the designer's
            ' dg3 columns appear.
            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = dt
        Else

            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = Nothing

        End If


    End Sub


    ''' <summary>
    ''' Closes the form. The DataSet and the grids' bindings go with it.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
