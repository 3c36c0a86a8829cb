' Shows, for each item, its stock movement over the period from PARAMETRO_FECHA_DESDE to
' PARAMETRO_FECHA_HASTA. Load runs one query for opening stock, period inflow and outflow, and
' minimum stock per item, then computes final stock and shortfall in memory before binding the
' results to dg1. Entering a dg1 row loads that item's movements for the same period into dg2.
' TOTALIZA then fills the total boxes from those rows and the row's opening stock. The caller must
' set the public PARAMETRO_ fields before the form loads, because both Load and RowEnter read
' them.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_stock_pantalla

    ''' <summary>
    ''' The period bounds are written into the SQL as 'yyyyMMdd' literals. Opening stock uses dates
    ''' strictly before DESDE; movements use DESDE to HASTA inclusive.
    ''' </summary>
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date
    ''' <summary>
    ''' When True, the view shows only items whose computed STOCK_FINAL is below STOCK_MINIMO.
    ''' </summary>
    Public PARAMETRO_FLAG_STOCK_MINIMO As Boolean
    ''' <summary>
    ''' An empty value lists all items. In VB, Nothing compares equal to "", so Nothing also lists
    ''' all items.
    ''' </summary>
    Public PARAMETRO_CODIGO As String

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim DataSetListados_movimientos_stock_faltantes As New DataSetListados_movimientos_stock_faltantes

        ' The inner item set keeps only items that have at least one TABLA_ITEMS_VENTA_ALMACENES
        ' row under the same REGISTRO_CUIT.
        Dim sql_items As String = "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND EXISTS (SELECT * FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CODIGO = TABLA_ITEMS_VENTA.CODIGO)"

        Dim parametro_where As String

        ' When no code is given, "1 = 1" keeps the trailing "AND" in the outer WHERE valid.
        If PARAMETRO_CODIGO <> "" Then
            parametro_where = " SQL_TABLA_ITEMS.CODIGO = @CODIGO"
        Else
            parametro_where = "1 = 1"
        End If

        ' Four correlated subqueries run per item, each over non-annulled entries only;
        ' STOCK_MINIMO adds up every almacenes row of the item. ISNULL turns "no rows" into 0, so
        ' the row arithmetic below never meets DBNull.
        Dim Sql_string As String = "SELECT SQL_TABLA_ITEMS.*, " & _
            "ISNULL((SELECT SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO) " & _
                "FROM ASIENTOS_STOCK_ITEMS " & _
                "INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND ASIENTOS_STOCK_ITEMS.REGISTRO = ASIENTOS_STOCK.REGISTRO " & _
                "WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK.FECHA < '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS STOCK_INICIAL, " & _
            "ISNULL((SELECT SUM(CANTIDAD_INGRESO) " & _
                "FROM ASIENTOS_STOCK_ITEMS " & _
                "INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND ASIENTOS_STOCK_ITEMS.REGISTRO = ASIENTOS_STOCK.REGISTRO " & _
                "WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "' AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS CANTIDAD_INGRESO, " & _
            "ISNULL((SELECT SUM(CANTIDAD_EGRESO) " & _
                "FROM ASIENTOS_STOCK_ITEMS " & _
                "INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = ASIENTOS_STOCK.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL = ASIENTOS_STOCK.NUMERO_LOCAL AND ASIENTOS_STOCK_ITEMS.REGISTRO = ASIENTOS_STOCK.REGISTRO " & _
                "WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "' AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS CANTIDAD_EGRESO, " & _
            "ISNULL((SELECT SUM(STOCK_MINIMO) " & _
                "FROM TABLA_ITEMS_VENTA_ALMACENES " & _
                "WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS STOCK_MINIMO " & _
            "FROM (" & sql_items & ") AS SQL_TABLA_ITEMS " & _
            "WHERE SQL_TABLA_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & parametro_where


        Using AdaptadorMayor As SqlDataAdapter = New SqlDataAdapter(Sql_string, CADENA_CONEXION_SQLSERVER)

            ' @CODIGO is added only when the WHERE text references it. This test must stay in step
            ' with the one that builds parametro_where.
            If PARAMETRO_CODIGO <> "" Then
                AdaptadorMayor.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
            End If

            AdaptadorMayor.Fill(DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA)

            For Each row As DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTARow In DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA

                ' Example: opening stock 10, inflow 5 and outflow 8 give a final stock of 7. A
                ' minimum of 12 then gives a shortfall of 5, while a minimum of 6 gives 0, since
                ' the shortfall is never negative.
                row.STOCK_FINAL = (row.STOCK_INICIAL + row.CANTIDAD_INGRESO) - row.CANTIDAD_EGRESO

                If (row.STOCK_MINIMO - row.STOCK_FINAL) > 0 Then
                    row.STOCK_FALTANTE = row.STOCK_MINIMO - row.STOCK_FINAL
                Else
                    row.STOCK_FALTANTE = 0
                End If

            Next

        End Using


        Dim oBINDINGSOURCE_tabla_items_ventas As New BindingSource

        With oBINDINGSOURCE_tabla_items_ventas
            .DataSource = DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA
            ' The sort and filter act on the in-memory table, so STOCK_FINAL must be computed
            ' before binding.
            .Sort = "DESCRIPCION"
            If PARAMETRO_FLAG_STOCK_MINIMO Then
                .Filter = "STOCK_FINAL < STOCK_MINIMO"
            End If
        End With


        ' Only the grid's predefined columns are shown.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = oBINDINGSOURCE_tabla_items_ventas

        ' Header-click sorting is turned off so the DESCRIPCION order set above is kept.
        For Each columna As DataGridViewColumn In dg1.Columns

            columna.SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        ' Setting the current cell raises RowEnter, which loads the first item's movements.
        If dg1.Rows.Count > 0 Then
            dg1.CurrentCell = dg1.Rows.Item(0).Cells.Item(1)
        End If

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        Dim dt As New DataTable

        dt.Rows.Clear()

        ' When the index is outside the rows, dg2 is cleared and TOTALIZA(-1) resets every box to
        ' zero.
        If e.RowIndex < dg1.Rows.Count Then
            Dim Codigo_Item As String = dg1.Rows.Item(e.RowIndex).Cells("dgc1Codigo").Value.ToString
            Using Sqlconexion As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER)
                Sqlconexion.Open()
                ' The period and ANULADO rules match the CANTIDAD_INGRESO and CANTIDAD_EGRESO
                ' subqueries in Load, so the detail totals agree with the summary row. Rows are
                ' ordered by FECHA, then F_ALTA.
                Dim sql As String = oASIENTOS_STOCK_ITEMS.SQL & " WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_STOCK_ITEMS.CODIGO = @CODIGO AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "' AND ASIENTOS_STOCK.ANULADO = 0 ORDER BY ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.F_ALTA"
                Using adaptador As SqlDataAdapter = New SqlDataAdapter(sql, Sqlconexion)
                    adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", Codigo_Item)
                    adaptador.Fill(dt)
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dt
                End Using
                ' Called after the fill, so TOTALIZA sums the rows just loaded.
                TOTALIZA(e.RowIndex, dt)
            End Using
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            TOTALIZA(-1, dt)
        End If

    End Sub

    ''' <summary>
    ''' Inflow and outflow are summed from dt, while opening stock comes from the dg1 row. Example:
    ''' opening 10, detail inflows 3 and 2, outflow 8 give a final stock of 7.00. With RowIndex -1,
    ''' all four boxes show 0.00.
    ''' </summary>
    Private Sub TOTALIZA(ByVal RowIndex As Integer, ByVal dt As DataTable)

        Dim stock_inicial As Decimal = 0
        Dim total_ingreso As Decimal = 0
        Dim total_egreso As Decimal = 0

        If RowIndex >= 0 Then

            ' This cell comes from STOCK_INICIAL, which ISNULL keeps non-null.
            stock_inicial = CDec(dg1.Rows.Item(RowIndex).Cells("dgc1Stock_inicial").Value)

            For Each row As DataRow In dt.Rows

                total_ingreso = total_ingreso + CDec(row.Item("cantidad_ingreso"))
                total_egreso = total_egreso + CDec(row.Item("cantidad_egreso"))

            Next

        End If

        ' The values are shown with two decimals and group separators of the current culture.
        txtStock_inicial.Text = Format(stock_inicial, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(total_ingreso, "#,###,##0.00")
        txtTotal_egreso.Text = Format(total_egreso, "#,###,##0.00")
        txtStock_final.Text = Format(stock_inicial + total_ingreso - total_egreso, "#,###,##0.00")

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
