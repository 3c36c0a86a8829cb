' Shows purchase amounts as a three-level drill-down over the rows returned by the caller's query:
' months, then items within a month, then the individual rows for one item in that month. The
' caller must set lv and PARAMETRO_CONSULTA_SQL before the form loads. Load runs one query per
' checked month, appends a TOTAL row and binds the month grid dg1. Entering a month row fills dg2
' with that month's item sums and stores the month in mes_seleccionado, which dg2's row handler
' reuses to fill dg3 with matching rows. Each level clears the grids below it so no stale detail
' remains.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmListados_movimientos_compras_por_item_por_mes

    ''' <summary>
    ''' Its checked items choose the months; SubItems(1) of each must hold the month as yyyy/MM, the
    ''' same text the SQL builds from FECHA_CONTABLE.
    ''' </summary>
    Public lv As System.Windows.Forms.ListView
    ''' <summary>
    ''' Embedded as a derived table in every query here; it must expose FECHA_CONTABLE, IMPORTE_NETO
    ''' and IMPORTE_IVA, and for the item levels also CODIGO, DESCRIPCION_ITEM, UNIDAD_MEDIDA_ITEMS,
    ''' CANTIDAD, TIPO_CONCEPTO and the ordering columns.
    ''' </summary>
    Public PARAMETRO_CONSULTA_SQL As String

    Private ds As DataSetListados_movimientos_compras_facturas_por_item = New DataSetListados_movimientos_compras_facturas_por_item
    ''' <summary>
    ''' Month key of the last non-total dg1 row entered; dg2_RowEnter reads it to filter the detail
    ''' rows.
    ''' </summary>
    Private mes_seleccionado As String = ""

    Public Sub New()
        InitializeComponent()
        ' The quantity and price columns of the item grid get right-aligned styles with the global
        ' display formats.
        Dim e_dgc As New DataGridViewCellStyle()
        e_dgc.Alignment = DataGridViewContentAlignment.MiddleRight
        e_dgc.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgc2Cantidad.DefaultCellStyle = e_dgc
        Dim s_dgc As New DataGridViewCellStyle()
        s_dgc.Alignment = DataGridViewContentAlignment.MiddleRight
        s_dgc.Format = mVariablesGlobales.FORMATO_PRECIO
        dgc2Precio_neto.DefaultCellStyle = s_dgc
    End Sub

    Private Sub frmListados_movimientos_ventas_por_item_por_punto_venta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim SQL As String
        '----------------
        ' MESES:        -->
        '----------------
        Dim mes_SUM_NETO_TOTAL As Decimal = 0
        Dim mes_SUM_IVA_TOTAL As Decimal = 0
        Dim mes_SUM_TOTAL_TOTAL As Decimal = 0

        ' One query per checked month; each returns at most one row, since it filters and groups
        ' on the same month key, so a month with no rows is simply absent from the grid.
        For i As Integer = 0 To lv.CheckedItems.Count - 1 Step 1
            Dim item As ListViewItem = lv.CheckedItems(i)
            ' The month key is year, slash, two-digit month: for April 2023, STR gives padded
            ' text, LTRIM strips the padding, and RIGHT('00' + '4', 2) gives '04', so the key is
            ' '2023/04'.
            SQL = "SELECT " & vbCrLf & _
                  "           LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) AS MES, " & vbCrLf & _
                  "           ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & vbCrLf & _
                  "           ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & vbCrLf & _
                  "           ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL " & vbCrLf & _
                  "           FROM (" & Me.PARAMETRO_CONSULTA_SQL & ") AS SQL " & vbCrLf & _
                  "           WHERE " & vbCrLf & _
                  "           LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) = @MES " & vbCrLf & _
                  "           GROUP BY LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2)"
            Using da As SqlDataAdapter = New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
                da.SelectCommand.Parameters.AddWithValue("@MES", item.SubItems(1).Text)
                da.Fill(Me.ds.TABLA_MES)
            End Using
        Next
        ' Grand totals are summed before the TOTAL row is added, so that row is not counted in
        ' itself.
        For Each r As DataSetListados_movimientos_compras_facturas_por_item.TABLA_MESRow In ds.TABLA_MES
            mes_SUM_NETO_TOTAL = mes_SUM_NETO_TOTAL + r.SUM_IMPORTE_NETO
            mes_SUM_IVA_TOTAL = mes_SUM_IVA_TOTAL + r.SUM_IMPORTE_IVA
            mes_SUM_TOTAL_TOTAL = mes_SUM_TOTAL_TOTAL + r.SUM_IMPORTE_TOTAL
        Next
        Dim f3 As DataSetListados_movimientos_compras_facturas_por_item.TABLA_MESRow = ds.TABLA_MES.NewTABLA_MESRow
        f3.MES = "TOTAL"
        f3.SUM_IMPORTE_NETO = mes_SUM_NETO_TOTAL
        f3.SUM_IMPORTE_IVA = mes_SUM_IVA_TOTAL
        f3.SUM_IMPORTE_TOTAL = mes_SUM_TOTAL_TOTAL
        ' Added last, the TOTAL row is the last grid row; the coloring below and the index check
        ' in dg1_RowEnter both rely on that.
        ds.TABLA_MES.AddTABLA_MESRow(f3)
        Dim bs1 As BindingSource = New BindingSource()
        bs1.DataSource = ds.TABLA_MES
        dg1.DataSource = bs1
        ' Sorting is disabled so the TOTAL row cannot move from the bottom.
        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' COLOR DE FILA DEL TOTAL: ->
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        ' Starts the selection on the first row, which with no months checked is the TOTAL row
        ' itself.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Drills from a month to its items. Both lower grids are cleared first; the item query runs
    ''' only when dg1 holds more than the TOTAL row and the entered row is not that last row.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        dg2.DataSource = Nothing
        dg3.DataSource = Nothing
        If dg1.Rows.Count > 1 Then
            ' Index Count - 1 is the TOTAL row, whose MES text matches no real month, so it takes
            ' the clearing branch.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                ' Ejecutar la consulta para el mes seleccionado
                Dim SQL As String = "SELECT " & vbCrLf & _
                                    "               CODIGO, " & vbCrLf & _
                                    "               DESCRIPCION_ITEM AS DESCRIPCION, " & vbCrLf & _
                                    "               UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & vbCrLf & _
                                    "               ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & vbCrLf & _
                                    "               ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & vbCrLf & _
                                    "               ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & vbCrLf & _
                                    "               ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL " & vbCrLf & _
                                    "               FROM (" & Me.PARAMETRO_CONSULTA_SQL & ") AS SQL " & vbCrLf & _
                                    "               WHERE " & vbCrLf & _
                                    "               TIPO_CONCEPTO = 1 AND " & vbCrLf & _
                                    "               LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) = @MES " & vbCrLf & _
                                    "               GROUP BY " & vbCrLf & _
                                    "               CODIGO, " & vbCrLf & _
                                    "               DESCRIPCION_ITEM, " & vbCrLf & _
                                    "               UNIDAD_MEDIDA_ITEMS " & vbCrLf & _
                                    "               ORDER BY " & vbCrLf & _
                                    "               DESCRIPCION_ITEM"
                Using da As SqlDataAdapter = New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
                    mes_seleccionado = dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString
                    da.SelectCommand.Parameters.AddWithValue("@MES", mes_seleccionado)
                    Dim dt As DataTable = New DataTable
                    da.Fill(dt)
                    ' With auto-generation off, only the designer's columns appear, so the query's
                    ' aliases must match the names those columns are bound to.
                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared before binding dg2, because binding can raise dg2's RowEnter,
                    ' which fills dg3 for the first item; clearing afterwards would wipe that
                    ' detail.
                    dg3.DataSource = Nothing
                    dg2.DataSource = dt
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
                Exit Sub
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Drills from an item to its rows: reruns the inner query filtered to the stored month, the
    ''' item's CODIGO and TIPO_CONCEPTO 1, ordered by date, then document numbers and type, and
    ''' binds the result to dg3.
    ''' </summary>
    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        dg3.DataSource = Nothing
        If dg2.Rows.Count > 0 Then
            Dim dt As DataTable = New DataTable
            Dim SQL As String = "SELECT * " & vbCrLf & _
                                "               FROM (" & Me.PARAMETRO_CONSULTA_SQL & ") AS SQL " & vbCrLf & _
                                "               WHERE " & vbCrLf & _
                                "               TIPO_CONCEPTO = 1 AND " & vbCrLf & _
                                "               LTRIM(STR(YEAR(FECHA_CONTABLE))) + '/' + RIGHT('00' + LTRIM(STR(MONTH(FECHA_CONTABLE))), 2) = @MES AND " & vbCrLf & _
                                "               CODIGO = @CODIGO " & vbCrLf & _
                                "               ORDER BY " & vbCrLf & _
                                "               FECHA_CONTABLE, " & vbCrLf & _
                                "               NUMERO1, " & vbCrLf & _
                                "               TIPO_COMPROBANTE, " & vbCrLf & _
                                "               NUMERO2"

            Using da As SqlDataAdapter = New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
                ' The month is the one last entered in dg1, since dg1.CurrentRow may not have moved
                ' yet, while dg2's new row is only known through e.RowIndex.
                da.SelectCommand.Parameters.AddWithValue("@MES", mes_seleccionado)
                ' The code comes from the dgc2Codigo cell of the row being entered.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                da.Fill(dt)
            End Using
            dg3.AutoGenerateColumns = False
            dg3.DataSource = dt
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
