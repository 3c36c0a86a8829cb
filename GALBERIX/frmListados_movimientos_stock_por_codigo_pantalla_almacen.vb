' For each warehouse checked in the list it is given, the form reads a caller-supplied SQL view of
' stock movements and sums them into one row: net quantity before the start date as opening stock,
' and entry and exit totals within the date range. The rows fill STOCK_ALMACENES, which is bound
' to the upper grid, and TOTALIZA then adds them into the total boxes. Entering a row in the upper
' grid reloads the lower grid with that warehouse's individual movements for the same range. Load
' reads the four PARAMETRO fields directly, so the caller must set them before the form is shown.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_stock_por_codigo_pantalla_almacen

    Public dsListados_movimientos_stock_por_codigo As New DataSetListados_movimientos_stock_por_codigo

    ''' <summary>
    ''' Embedded as a subquery in every query here. It must be a complete SELECT exposing FECHA,
    ''' NUMERO_ALMACEN, CANTIDAD_INGRESO and CANTIDAD_EGRESO, plus REGISTRO and F_ALTA for the
    ''' detail grid.
    ''' </summary>
    Public PARAMETRO_VISTA_SQL As String
    ''' <summary>
    ''' Each checked item must hold an integer warehouse number in SubItems(1) and a description in
    ''' SubItems(2); Integer.Parse throws otherwise.
    ''' </summary>
    Public PARAMETRO_LISTA As ListView
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'CARGO LOS DATOS QUE VOY A UTILIZAR PARA LISTAR 

        For i = 0 To PARAMETRO_LISTA.CheckedItems.Count - 1

            Dim datos_adata As New DataTable
            Dim datos_dsdetalle As New DataTable

            Dim item As ListViewItem = PARAMETRO_LISTA.CheckedItems.Item(i)

            'TRAIGO EL STOCK INICIAL

            Dim stock_inicial_sql As String = "SELECT " &
                "ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " &
                "FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS " &
                "WHERE " &
                "FECHA < @FECHA_DESDE AND NUMERO_ALMACEN = @NUMERO_ALMACEN"

            ' FECHA < @FECHA_DESDE is strict, so a movement dated on the start date counts in the
            ' period, not in the opening stock. The aggregate has no GROUP BY, so it returns one
            ' row even when nothing matches, and ISNULL turns that case into 0. Rows(0) below
            ' relies on this.
            Using dad As New SqlClient.SqlDataAdapter(stock_inicial_sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                dad.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Integer.Parse(item.SubItems(1).Text))
                dad.Fill(datos_adata)
            End Using

            'TRAIGO LOS MOVIMIENTOS DE STOCK
            Dim sql As String = "SELECT " &
                "ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, " &
                "ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO " &
                "FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS " &
                "WHERE " &
                "FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_ALMACEN = @NUMERO_ALMACEN"

            ' Both bounds are inclusive here, which complements the strict bound of the opening
            ' query so no movement is counted twice.
            Using dad As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                dad.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Integer.Parse(item.SubItems(1).Text))
                dad.Fill(datos_dsdetalle)
            End Using

            'AGREGO LOS DATOS AL DATASET DE LISTADOS 
            Dim rowc As DataSetListados_movimientos_stock_por_codigo.STOCK_ALMACENESRow = Me.dsListados_movimientos_stock_por_codigo.STOCK_ALMACENES.NewSTOCK_ALMACENESRow()
            rowc.NUMERO = Integer.Parse(item.SubItems(1).Text)
            rowc.DESCRIPCION = item.SubItems(2).Text
            rowc.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(item.SubItems(1).Text, Nothing)

            rowc.STOCK_INICIAL = CDec(datos_adata.Rows(0).Item("STOCK_INICIAL"))
            rowc.CANTIDAD_INGRESO = CDec(datos_dsdetalle.Rows(0).Item("CANTIDAD_INGRESO"))
            rowc.CANTIDAD_EGRESO = CDec(datos_dsdetalle.Rows(0).Item("CANTIDAD_EGRESO"))
            ' Same arithmetic as the totals, per warehouse: opening 10, entries 5, exits 3 gives
            ' final 12.
            rowc.STOCK_FINAL = CDec(datos_adata.Rows(0).Item("STOCK_INICIAL")) + CDec(datos_dsdetalle.Rows(0).Item("CANTIDAD_INGRESO")) - CDec(datos_dsdetalle.Rows(0).Item("CANTIDAD_EGRESO"))

            Me.dsListados_movimientos_stock_por_codigo.STOCK_ALMACENES.AddSTOCK_ALMACENESRow(rowc)

        Next


        Dim ds_proveedores = New BindingSource
        ds_proveedores.DataSource = dsListados_movimientos_stock_por_codigo.STOCK_ALMACENES
        ' With column generation off, only the columns defined on dg1 are shown, bound by their
        ' own property names.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds_proveedores

        ' Runs only after every row has been added, so the totals cover all checked warehouses.
        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Fires on every row change and queries the database each time. A fresh DataTable means the
    ''' previous warehouse's detail is never mixed in.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim data_grid_sql As New DataTable
        data_grid_sql.Rows.Clear()

        ' An index past the grid's rows clears the detail grid instead of querying.
        If e.RowIndex < dg1.Rows.Count Then
            Dim sql As String = "SELECT * FROM (" & PARAMETRO_VISTA_SQL & ") AS VISTA " &
                "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_ALMACEN = @NUMERO_ALMACEN ORDER BY FECHA, REGISTRO"

            Using dad As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The warehouse number comes from the grid cell, not from the original ListView.
                dad.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", dg1.Rows(e.RowIndex).Cells(Me.dgc1Numero_almacen.Index).Value)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                dad.Fill(data_grid_sql)
                Dim ds_det2 = New BindingSource
                ds_det2.DataSource = data_grid_sql
                ' This sort overrides the SQL ORDER BY in the display, so ties on FECHA are
                ' ordered by F_ALTA rather than REGISTRO.
                ds_det2.Sort = "FECHA, F_ALTA"

                dg2.AutoGenerateColumns = False
                dg2.DataSource = ds_det2
            End Using
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the totals from the table rather than the grid. The final total uses the same
    ''' formula as each row, so it equals the sum of the STOCK_FINAL values.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim total_stock_inicial As Decimal = Decimal.Zero
        Dim total_ingreso As Decimal = Decimal.Zero
        Dim total_egreso As Decimal = Decimal.Zero
        For Each row As DataSetListados_movimientos_stock_por_codigo.STOCK_ALMACENESRow In dsListados_movimientos_stock_por_codigo.STOCK_ALMACENES
            total_stock_inicial += row.STOCK_INICIAL
            total_ingreso += row.CANTIDAD_INGRESO
            total_egreso += row.CANTIDAD_EGRESO
        Next
        txtStock_inicial.Text = Format(total_stock_inicial, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(total_ingreso, "#,###,##0.00")
        txtTotal_egreso.Text = Format(total_egreso, "#,###,##0.00")
        txtStock_final.Text = Format(total_stock_inicial + total_ingreso - total_egreso, "#,###,##0.00")
    End Sub

End Class
