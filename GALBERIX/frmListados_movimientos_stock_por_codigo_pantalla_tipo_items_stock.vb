' Builds a stock summary per item type for a date range, then shows the individual movements of
' whichever type is selected. On load, each checked entry of the caller's ListView gets two
' aggregate queries over the caller-supplied view SQL: one for the balance before the range and
' one for the inflows and outflows within it. Each result becomes a row in the typed dataset
' table, which is bound to dg1 and then totalled into the text boxes. Entering a dg1 row
' re-queries the same view for that type's detail rows and binds them to dg2. The caller must set
' the public PARAMETRO fields before the form loads, because Load reads them immediately.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_stock_por_codigo_pantalla_tipo_items_stock

    'DATA SET DE ENVIO
    Public dsListados_movimientos_stock_por_codigo As New DataSetListados_movimientos_stock_por_codigo
    ''' <summary>
    ''' SQL text spliced in as a derived table. It must expose FECHA, TIPO_ITEM_STOCK,
    ''' CANTIDAD_INGRESO and CANTIDAD_EGRESO, plus REGISTRO and F_ALTA for the detail grid's
    ''' ordering.
    ''' </summary>
    Public PARAMETRO_VISTA_SQL As String
    ''' <summary>
    ''' Only checked items are read, and the item type code is taken from SubItems(1), so each item
    ''' needs at least two columns.
    ''' </summary>
    Public PARAMETRO_LISTA As ListView
    ''' <summary>
    ''' Movements strictly before this date form the opening stock; movements on or after it count
    ''' in the period.
    ''' </summary>
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load

        For i = 0 To PARAMETRO_LISTA.CheckedItems.Count - 1

            Dim VISTA_SQL_dt_STOCK_INICIAL As New DataTable
            Dim VISTA_SQL_dt_STOCK As New DataTable

            Dim LISTVIEW_ITEM As ListViewItem = PARAMETRO_LISTA.CheckedItems.Item(i)

            ' ISNULL around each SUM keeps a single row holding 0 even when nothing matches, so
            ' the Rows(0) reads below never find an empty table.
            Dim CONSULTA_STOCK_INICIAL As String = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS WHERE FECHA < @FECHA_DESDE AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK"
            Using ADAPTER_STOCK_INICIAL As New SqlDataAdapter(CONSULTA_STOCK_INICIAL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ADAPTER_STOCK_INICIAL.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ADAPTER_STOCK_INICIAL.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                ADAPTER_STOCK_INICIAL.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", LISTVIEW_ITEM.SubItems(1).Text)
                ADAPTER_STOCK_INICIAL.Fill(VISTA_SQL_dt_STOCK_INICIAL)
            End Using

            Dim CONSULTA_STOCK As String = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK"
            Using ADAPTER_STOCK As New SqlDataAdapter(CONSULTA_STOCK, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ADAPTER_STOCK.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ADAPTER_STOCK.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                ADAPTER_STOCK.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                ADAPTER_STOCK.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", LISTVIEW_ITEM.SubItems(1).Text)
                ADAPTER_STOCK.Fill(VISTA_SQL_dt_STOCK)
            End Using

            Dim ROW_STOCK As DataSetListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCKRow = dsListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCK.NewSTOCK_TIPOS_ITEM_STOCKRow
            ROW_STOCK.TIPO = LISTVIEW_ITEM.SubItems(1).Text
            ' Nothing is passed as the second argument here.
            ROW_STOCK.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(LISTVIEW_ITEM.SubItems(1).Text, Nothing)
            ROW_STOCK.STOCK_INICIAL = CDec(VISTA_SQL_dt_STOCK_INICIAL.Rows(0).Item("STOCK_INICIAL"))
            ROW_STOCK.CANTIDAD_INGRESO = CDec(VISTA_SQL_dt_STOCK.Rows(0).Item("CANTIDAD_INGRESO"))
            ROW_STOCK.CANTIDAD_EGRESO = CDec(VISTA_SQL_dt_STOCK.Rows(0).Item("CANTIDAD_EGRESO"))
            ' Opening plus period inflows minus period outflows, e.g. 10 + 5 - 3 = 12.
            ROW_STOCK.STOCK_FINAL = (CDec(VISTA_SQL_dt_STOCK_INICIAL.Rows(0).Item("STOCK_INICIAL")) + CDec(VISTA_SQL_dt_STOCK.Rows(0).Item("CANTIDAD_INGRESO"))) - CDec(VISTA_SQL_dt_STOCK.Rows(0).Item("CANTIDAD_EGRESO"))
            dsListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCK.AddSTOCK_TIPOS_ITEM_STOCKRow(ROW_STOCK)
        Next

        Dim bs_tipo_item_stock As New BindingSource
        bs_tipo_item_stock.DataSource = dsListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCK

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs_tipo_item_stock

        ' Runs after the loop so the totals cover every added row.
        Call TOTALIZA()

    End Sub

    ''' <summary>
    ''' Fires whenever the current row changes, including when binding first selects a row, so dg2
    ''' always reflects the entered type.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter


        Dim VISTA_SQL_dt As New DataTable
        VISTA_SQL_dt.Rows.Clear()

        ' Any other index clears dg2 instead of querying.
        If e.RowIndex < dg1.Rows.Count Then

            Dim CONSULTA As String = "SELECT * FROM (" & PARAMETRO_VISTA_SQL & ") AS VISTA WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK ORDER BY FECHA, REGISTRO"

            Using CONSULTA_ADAPTER As New SqlDataAdapter(CONSULTA, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The type code comes from the bound dg1 cell, which holds the TIPO value stored
                ' during Load.
                CONSULTA_ADAPTER.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", dg1.Rows(e.RowIndex).Cells(dgc1Tipo_item_stock.Index).Value)
                CONSULTA_ADAPTER.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                CONSULTA_ADAPTER.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                CONSULTA_ADAPTER.Fill(VISTA_SQL_dt)
                Dim bs As New BindingSource
                bs.DataSource = VISTA_SQL_dt
                ' This view sort decides the grid's order, FECHA then F_ALTA, not the SQL ORDER BY
                ' on FECHA then REGISTRO.
                bs.Sort = "FECHA, F_ALTA"
                dg2.AutoGenerateColumns = False
                dg2.DataSource = bs
            End Using

        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Sums the opening stock, inflows and outflows over all rows of the summary table; the grand
    ''' final is derived from these sums, so it equals the sum of each row's STOCK_FINAL.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim TOTAL_STOCK_INICIAL As Decimal = 0
        Dim TOTAL_TOTAL_INGRESO As Decimal = 0
        Dim TOTAL_TOTAL_EGRESO As Decimal = 0

        For Each ROW_STOCK_ITEMS As DataSetListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCKRow In dsListados_movimientos_stock_por_codigo.STOCK_TIPOS_ITEM_STOCK
            TOTAL_STOCK_INICIAL += ROW_STOCK_ITEMS.STOCK_INICIAL
            TOTAL_TOTAL_INGRESO += ROW_STOCK_ITEMS.CANTIDAD_INGRESO
            TOTAL_TOTAL_EGRESO += ROW_STOCK_ITEMS.CANTIDAD_EGRESO
        Next

        ' The pattern groups thousands and keeps two decimals, using the current culture's
        ' separators, e.g. 1234.5 shows as 1,234.50 under a culture that groups with commas.
        txtStock_inicial.Text = Format(TOTAL_STOCK_INICIAL, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(TOTAL_TOTAL_INGRESO, "#,###,##0.00")
        txtTotal_egreso.Text = Format(TOTAL_TOTAL_EGRESO, "#,###,##0.00")
        txtStock_final.Text = Format(TOTAL_STOCK_INICIAL + TOTAL_TOTAL_INGRESO - TOTAL_TOTAL_EGRESO, "#,###,##0.00")

    End Sub


End Class
