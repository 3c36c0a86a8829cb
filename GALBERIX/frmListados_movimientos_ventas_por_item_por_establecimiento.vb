' Shows sales amounts in three linked grids: totals per establishment, then the items sold in the
' selected establishment, then the individual lines for the selected item. The caller must set lv
' and PARAMETRO_SQL_SUBCONSULTA before the form loads. On Load, each checked entry of lv runs one
' grouped query over that subquery, and a TOTAL row is appended at the end. Entering a row in dg1
' reloads dg2 and stores the establishment number in numero_establecimiento_actual. dg2's row
' handler then uses that number with the item code to fill dg3.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales

Public Class frmListados_movimientos_ventas_por_item_por_establecimiento
    ''' <summary>
    ''' Each checked entry supplies an establishment number from its second column, SubItems(1).
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Each query concatenates this text into its SQL instead of passing it as a parameter, so it
    ''' must be a complete SELECT that works as a derived table.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    Dim ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Written in dg1_RowEnter and read in dg2_RowEnter; holds the establishment whose items dg2
    ''' currently lists.
    ''' </summary>
    Private numero_establecimiento_actual As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        ' These styles are set after InitializeComponent has created the dg2 columns, applying the
        ' module's quantity and price formats with right alignment.
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = DataGridViewCellStyle1

        Dim DataGridViewCellStyle2 As New DataGridViewCellStyle
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = FORMATO_PRECIO()
        dgc2Precio_neto.DefaultCellStyle = DataGridViewCellStyle2

    End Sub
    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim i As Integer
        ' Runs one query per checked entry; a number with no matching lines adds no row, because
        ' the grouped query then returns nothing.
        For i = 0 To lv.CheckedItems.Count - 1
            Dim lvi As ListViewItem = lv.CheckedItems(i)

            ' PARAMETRO_SQL_SUBCONSULTA is inserted as a derived table. It must expose
            ' NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO and the three IMPORTE columns,
            ' and the detail queries also need CODIGO, CANTIDAD and the ORDER BY columns. A line
            ' whose neto, IVA or impuestos is NULL still adds its other amounts to
            ' SUM_IMPORTE_TOTAL. For example, 100 + 21 + 5 gives 126, and 100 + 21 + NULL gives
            ' 121.
            Dim Select_SQL As String = "SELECT " &
                                       "NUMERO_ESTABLECIMIENTO" &
                                       " AS NUMERO, DESCRIPCION_ESTABLECIMIENTO" &
                                       " AS DESCRIPCION, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL" &
                                       " FROM" &
                                       " (" & PARAMETRO_SQL_SUBCONSULTA & ")" &
                                       " AS SQL" &
                                       " WHERE" &
                                       " NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" &
                                       " GROUP BY NUMERO_ESTABLECIMIENTO, DESCRIPCION_ESTABLECIMIENTO"

            Using SQL_Select_adapter As New SqlClient.SqlDataAdapter(Select_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SQL_Select_adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", lvi.SubItems(1).Text)
                ' Fill appends to TABLA_ESTABLECIMIENTOS, so the table gathers one row per
                ' establishment across the loop iterations.
                SQL_Select_adapter.Fill(ds.TABLA_ESTABLECIMIENTOS)
            End Using
        Next

        'añadimos los totales
        Dim Total_neto As Decimal = 0
        Dim Total_iva As Decimal = 0
        Dim Total_impuestos As Decimal = 0
        Dim Total_general As Decimal = 0

        Dim rowx As DataSetListados_movimientos_ventas_por_item_registros.TABLA_ESTABLECIMIENTOSRow

        ' The grand totals are the sums of the establishment rows; for example, totals of 126 and
        ' 121 give 247 in the TOTAL row.
        For Each rowx In ds.TABLA_ESTABLECIMIENTOS
            Total_neto += rowx.SUM_IMPORTE_NETO
            Total_iva += rowx.SUM_IMPORTE_IVA
            Total_impuestos += rowx.SUM_IMPORTE_IMPUESTOS
            Total_general += rowx.SUM_IMPORTE_TOTAL
        Next

        Dim NuevaRow_Total As DataSetListados_movimientos_ventas_por_item_registros.TABLA_ESTABLECIMIENTOSRow
        NuevaRow_Total = ds.TABLA_ESTABLECIMIENTOS.NewTABLA_ESTABLECIMIENTOSRow()

        ' NUMERO 0 marks the synthetic row. It is added after every fill, so it is the last row in
        ' the table.
        NuevaRow_Total.NUMERO = 0
        NuevaRow_Total.DESCRIPCION = "TOTAL"
        NuevaRow_Total.SUM_IMPORTE_NETO = Total_neto
        NuevaRow_Total.SUM_IMPORTE_IVA = Total_iva
        NuevaRow_Total.SUM_IMPORTE_IMPUESTOS = Total_impuestos
        NuevaRow_Total.SUM_IMPORTE_TOTAL = Total_general
        ds.TABLA_ESTABLECIMIENTOS.AddTABLA_ESTABLECIMIENTOSRow(NuevaRow_Total)

        Dim bs1 As New BindingSource()
        bs1.DataSource = ds.TABLA_ESTABLECIMIENTOS

        dg1.DataSource = bs1

        Dim column As DataGridViewColumn

        ' Turning off sorting keeps the TOTAL row at the bottom. Both the coloring below and the
        ' row-index checks in dg1_RowEnter rely on that position.
        For Each column In dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next column

        ' The last grid row is the TOTAL row added above, so only that row gets the total colors.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Selects the first row. If no checked establishment returned data, that row is the TOTAL
        ' row, and dg1_RowEnter clears the detail grids.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' This table is emptied, but dg2 is bound below to a new DataTable for each entered row.
        ds.TABLA_ITEMS_VENTA.Clear()

        ' A single row can only be the TOTAL row, so this branch is for establishment data;
        ' otherwise both detail grids are emptied.
        If dg1.Rows.Count > 1 Then

            ' Every row before the last is an establishment; the last row is the TOTAL row, which
            ' has no items to list.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim Select_SQL As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL" &
                                           " FROM" &
                                           " (" & PARAMETRO_SQL_SUBCONSULTA & ")" &
                                           " AS SQL" &
                                           " WHERE" &
                                           " NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" &
                                           " GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS" &
                                           " ORDER BY DESCRIPCION_ITEM_VENTA"

                Using adapter As New SqlClient.SqlDataAdapter(Select_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The number is read from the entered row's dgc1Numero cell and stored, so
                    ' dg2_RowEnter filters by the same establishment.
                    numero_establecimiento_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                    adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", numero_establecimiento_actual)
                    Dim dt_new As New DataTable
                    adapter.Fill(dt_new)
                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared before dg2 is rebound, so it does not keep lines from the
                    ' previous establishment until dg2 raises its own RowEnter.
                    dg3.DataSource = Nothing
                    dg2.DataSource = dt_new
                End Using
            Else
                'estamos en la última fila, que pertenece a la fila de totales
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
    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' With no item rows there is nothing to detail, so dg3 is emptied instead of reading a
        ' cell.
        If dg2.Rows.Count > 0 Then

            Dim dt_new1 As New DataTable

            ' SELECT * returns every subquery column. Because AutoGenerateColumns is False, dg3
            ' shows only the columns it already defines.
            Dim Select_SQL As String = "SELECT *" &
                                       " FROM" &
                                       " (" & PARAMETRO_SQL_SUBCONSULTA & ")" &
                                       " AS SQL" &
                                       " WHERE" &
                                       " NUMERO_ESTABLECIMIENTO = @NUMERO_ESTABLECIMIENTO" &
                                       " AND CODIGO = @CODIGO" &
                                       " ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

            Using adapter As New SqlClient.SqlDataAdapter(Select_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The establishment is the one kept when dg1 entered its row, whose items dg2 shows.
                adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ESTABLECIMIENTO", numero_establecimiento_actual)
                ' The item code comes from the entered dg2 row. Together with the stored
                ' establishment, it selects that item's individual lines, ordered by date and
                ' document numbers.
                adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                adapter.Fill(dt_new1)
            End Using

            dg3.AutoGenerateColumns = False
            dg3.DataSource = dt_new1
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Closing the form ends the listing; the data it shows is held only in this form.
        Me.Close()
    End Sub
End Class
