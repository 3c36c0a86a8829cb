' Shows a three-level sales report: totals per point of sale, then items sold at the selected
' point, then the documents for the selected item. Every query wraps the caller's SQL text in
' PARAMETRO_SQL_SUBCONSULTA as a derived table and filters it by NUMERO1. Both lv and
' PARAMETRO_SQL_SUBCONSULTA must be assigned before the form is shown, because Load reads them at
' once. Load fills dg1 and appends a total row. Entering a dg1 row fills dg2 and stores the point
' number, which dg2_RowEnter then combines with the item code to fill dg3.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_por_item_por_punto_venta

    'DECLARACIÓN DE OBJETOS
    Public lv As ListView
    ''' <summary>
    ''' The subquery must expose every column named below, such as NUMERO1, CODIGO, CANTIDAD, the
    ''' three IMPORTE columns, FECHA, TIPO_COMPROBANTE and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    ''' <summary>
    ''' TABLA_PUNTOS_VENTA collects the rows of all checked points and then receives the total row.
    ''' </summary>
    Dim ds As DataSetListados_movimientos_ventas_por_item_registros = New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Set by dg1_RowEnter and read by dg2_RowEnter, so dg3 is filtered by the point whose items
    ''' dg2 shows.
    ''' </summary>
    Private numero_punto_venta_actual As String

    Public Sub New()
        InitializeComponent()
        'ESTILOS
        'NUMERO
        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgc2Cantidad.DefaultCellStyle = dgvCellStyle
        'PRECIO
        dgvCellStyle = New DataGridViewCellStyle
        dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        dgc2Precio_neto.DefaultCellStyle = dgvCellStyle
    End Sub

    Private Sub frmListados_movimientos_ventas_por_item_por_punto_venta_Load _
        (sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        'LISTADO DE PUNTOS DE VENTA
        For Each itmX As ListViewItem In lv.CheckedItems
            ' One query runs per checked point. A point with no matching rows adds nothing. A
            ' point with two different OBSERVACIONES_PUNTO_VENTA values adds two rows. The inner
            ' ISNULL makes a record with neto 100, IVA 21 and impuestos NULL add 121 to
            ' SUM_IMPORTE_TOTAL instead of being skipped.
            Dim sqlCommand As String = "" _
                & "SELECT " _
                    & "NUMERO1 AS NUMERO, " _
                    & "OBSERVACIONES_PUNTO_VENTA AS OBSERVACIONES, " _
                    & "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " _
                    & "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " _
                    & "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " _
                    & "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " _
                & "FROM " _
                    & "(" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " _
                & "WHERE " _
                    & "NUMERO1 = @NUMERO_PUNTO_VENTA " _
                & "GROUP BY " _
                    & "NUMERO1, " _
                    & "OBSERVACIONES_PUNTO_VENTA"
            Using sqlDataAdapter As New SqlDataAdapter(sqlCommand, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The subitem text is sent as a string parameter, and SQL Server converts it when
                ' comparing with NUMERO1.
                sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PUNTO_VENTA", itmX.SubItems(1).Text)
                sqlDataAdapter.Fill(ds.TABLA_PUNTOS_VENTA)
            End Using
        Next
        'CALCULO TOTAL
        Dim TOTAL_IMPORTE_NETO As Decimal = 0
        Dim TOTAL_IMPORTE_IVA As Decimal = 0
        Dim TOTAL_IMPORTE_IMPUESTOS As Decimal = 0
        Dim TOTAL_IMPORTE_TOTAL As Decimal = 0
        ' The totals are sums of the fetched rows. For example, points with SUM_IMPORTE_TOTAL 100
        ' and 250 give a total row of 350.
        For Each dr As DataSetListados_movimientos_ventas_por_item_registros.TABLA_PUNTOS_VENTARow In ds.TABLA_PUNTOS_VENTA
            TOTAL_IMPORTE_NETO += dr.SUM_IMPORTE_NETO
            TOTAL_IMPORTE_IVA += dr.SUM_IMPORTE_IVA
            TOTAL_IMPORTE_IMPUESTOS += dr.SUM_IMPORTE_IMPUESTOS
            TOTAL_IMPORTE_TOTAL += dr.SUM_IMPORTE_TOTAL
        Next
        'AGREGAMOS TOTAL
        Dim dr2 As DataSetListados_movimientos_ventas_por_item_registros.TABLA_PUNTOS_VENTARow
        dr2 = ds.TABLA_PUNTOS_VENTA.NewTABLA_PUNTOS_VENTARow
        ' NUMERO 0 and the text TOTAL mark this row, which is added last. The coloring below and
        ' dg1_RowEnter both treat the last grid row as the total.
        dr2.NUMERO = 0
        dr2.OBSERVACIONES = "TOTAL"
        dr2.SUM_IMPORTE_NETO = TOTAL_IMPORTE_NETO
        dr2.SUM_IMPORTE_IVA = TOTAL_IMPORTE_IVA
        dr2.SUM_IMPORTE_IMPUESTOS = TOTAL_IMPORTE_IMPUESTOS
        dr2.SUM_IMPORTE_TOTAL = TOTAL_IMPORTE_TOTAL
        ds.TABLA_PUNTOS_VENTA.AddTABLA_PUNTOS_VENTARow(dr2)
        'DATAGRID DE PUNTOS DE VENTA
        Dim bindingSource As New BindingSource
        bindingSource.DataSource = ds.TABLA_PUNTOS_VENTA
        dg1.DataSource = bindingSource
        ' With sorting disabled, the total row stays at the bottom, where the last-row checks
        ' expect it.
        For Each itm As DataGridViewColumn In dg1.Columns
            itm.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        ' Moving to the first row makes dg1_RowEnter load that point's items. If no point returned
        ' data, row 0 is the total row and the detail grids are cleared.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        dg2.DataSource = Nothing
        dg3.DataSource = Nothing
        ' A count of 1 means only the total row exists, so there is no point to drill into.
        If dg1.Rows.Count > 1 Then
            ' The last row is the total row. Entering it clears the details, since it spans
            ' several points.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim sqlCommand As String = "" _
                    & "SELECT " _
                        & "CODIGO, " _
                        & "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " _
                        & "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " _
                        & "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " _
                        & "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " _
                        & "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " _
                        & "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " _
                        & "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " _
                    & "FROM " _
                        & "(" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " _
                    & "WHERE " _
                        & "NUMERO1 = @NUMERO_PUNTO_VENTA " _
                    & "GROUP BY " _
                        & "CODIGO, " _
                        & "DESCRIPCION_ITEM_VENTA, " _
                        & "UNIDAD_MEDIDA_ITEMS " _
                    & "ORDER BY " _
                        & "DESCRIPCION_ITEM_VENTA"
                Using sqlDataAdapter As New SqlDataAdapter(sqlCommand, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The number is stored before querying so that dg2_RowEnter filters documents
                    ' by this same point.
                    numero_punto_venta_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                    sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PUNTO_VENTA", numero_punto_venta_actual)
                    Dim dt As New DataTable
                    sqlDataAdapter.Fill(dt)
                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared before dg2 is rebound, so documents of the previous item are
                    ' not left showing.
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

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        dg3.DataSource = Nothing
        ' If the selected point has no items, dg3 stays empty.
        If dg2.Rows.Count > 0 Then
            Dim dt As New DataTable
            'C O M P R O B A N T E S
            Dim sqlCommand As String = "" _
                & "SELECT " _
                    & "* " _
                & "FROM " _
                    & "(" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " _
                & "WHERE " _
                    & "NUMERO1 = @NUMERO_PUNTO_VENTA AND " _
                    & "CODIGO = @CODIGO_ITEM " _
                & "ORDER BY " _
                    & "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
            Using sqlDataAdapter As New SqlDataAdapter(sqlCommand, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The point is the one kept when dg1 entered its row, so the documents match the
                ' point whose items dg2 shows.
                sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PUNTO_VENTA", numero_punto_venta_actual)
                ' The item code comes from the entered dg2 row, and the point comes from the
                ' stored dg1 selection.
                sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO_ITEM", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                sqlDataAdapter.Fill(dt)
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
