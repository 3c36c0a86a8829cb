' Builds a stock summary, one row per checked entry of a caller-supplied list, and shows the
' movements behind whichever summary row is entered. On load, each checked entry gets two
' aggregate queries over a caller-supplied SQL view: the balance of all movements before the start
' date, and the inflow and outflow totals inside the date range. These results become rows of a
' typed dataset table bound to dg1, and TOTALIZA sums that table into the total text boxes.
' Entering a dg1 row re-queries the view for that row's number and date range and binds the result
' to dg2. The public fields must be set before the form is shown.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_stock_por_codigo_pantalla_proveedor
    ''' <summary>
    ''' Holds the STOCK_PROVEEDORES rows built in Load; dg1 displays them and TOTALIZA sums them.
    ''' </summary>
    Public dsListados_movimientos_stock_por_codigo As New DataSetListados_movimientos_stock_por_codigo
    ''' <summary>
    ''' SQL wrapped as a derived table in every query here, so it must expose FECHA,
    ''' NUMERO_PROVEEDOR, CANTIDAD_INGRESO, CANTIDAD_EGRESO and REGISTRO, plus F_ALTA for the dg2
    ''' sort.
    ''' </summary>
    Public PARAMETRO_VISTA_SQL As String

    ''' <summary>
    ''' Only checked items are read; subitem 1 must parse as an integer and subitem 2 supplies the
    ''' name.
    ''' </summary>
    Public PARAMETRO_LISTA As ListView

    ''' <summary>
    ''' Both range bounds are inclusive in the totals and detail queries, while the opening-stock
    ''' query takes only dates strictly before PARAMETRO_FECHA_DESDE.
    ''' </summary>
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date


    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load


        Dim oData_Table_Movimientos_Stock_Inicial As DataTable
        Dim oData_Table_Movimientos_Totales As DataTable

        ' With no items checked the table stays empty, and TOTALIZA shows zero in every box.
        For i = 0 To PARAMETRO_LISTA.CheckedItems.Count - 1 Step 1
            ' Fresh tables on each pass make Rows(0) hold this item's result rather than an
            ' earlier item's row.
            oData_Table_Movimientos_Stock_Inicial = New DataTable
            oData_Table_Movimientos_Totales = New DataTable

            Dim oLvw As ListViewItem = PARAMETRO_LISTA.CheckedItems.Item(i)

            ' The ungrouped SUM returns exactly one row even when nothing matches, and ISNULL
            ' turns that case into 0, so Rows(0) below always exists.
            Dim cSqlStringStockInicial As String = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS WHERE FECHA < @FECHA_DESDE AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using oAdapterStockInicial As New SqlDataAdapter(cSqlStringStockInicial, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oAdapterStockInicial.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oAdapterStockInicial.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                oAdapterStockInicial.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(oLvw.SubItems.Item(1).Text))
                oAdapterStockInicial.Fill(oData_Table_Movimientos_Stock_Inicial)
            End Using

            ' Movements inside the range, split into inflow and outflow totals, again one row with
            ' zeros when nothing matches.
            Dim cSqlStringTotales As String = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using oAdapterTotales As New SqlDataAdapter(cSqlStringTotales, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oAdapterTotales.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oAdapterTotales.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                oAdapterTotales.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                oAdapterTotales.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Integer.Parse(oLvw.SubItems.Item(1).Text))
                oAdapterTotales.Fill(oData_Table_Movimientos_Totales)
            End Using

            Dim oRecord As DataSetListados_movimientos_stock_por_codigo.STOCK_PROVEEDORESRow = dsListados_movimientos_stock_por_codigo.STOCK_PROVEEDORES.NewSTOCK_PROVEEDORESRow

            oRecord.NUMERO = Integer.Parse(oLvw.SubItems.Item(1).Text)
            oRecord.NOMBRE = oLvw.SubItems.Item(2).Text
            oRecord.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(oLvw.SubItems.Item(1).Text, Nothing)

            oRecord.STOCK_INICIAL = oData_Table_Movimientos_Stock_Inicial.Rows(0).Item("STOCK_INICIAL")
            oRecord.CANTIDAD_INGRESO = oData_Table_Movimientos_Totales.Rows(0).Item("CANTIDAD_INGRESO")
            oRecord.CANTIDAD_EGRESO = oData_Table_Movimientos_Totales.Rows(0).Item("CANTIDAD_EGRESO")
            ' Example: opening 10, inflow 5, outflow 3 gives a final stock of 12. CDec is needed
            ' because Item returns Object.
            oRecord.STOCK_FINAL = CDec(oData_Table_Movimientos_Stock_Inicial.Rows(0).Item("STOCK_INICIAL")) + CDec(oData_Table_Movimientos_Totales.Rows(0).Item("CANTIDAD_INGRESO")) - CDec(oData_Table_Movimientos_Totales.Rows(0).Item("CANTIDAD_EGRESO"))

            dsListados_movimientos_stock_por_codigo.STOCK_PROVEEDORES.AddSTOCK_PROVEEDORESRow(oRecord)
        Next

        ' The grid is bound only after the loop, so every summary row is already present.
        Dim oBindingSource As New BindingSource

        oBindingSource.DataSource = dsListados_movimientos_stock_por_codigo.STOCK_PROVEEDORES

        dg1.AutoGenerateColumns = False
        dg1.DataSource = oBindingSource

        ' Runs after binding because it reads the finished table.
        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Reloads dg2 from the database on every entered row, so changing rows costs one query each
    ''' time.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim oData_Table As New DataTable

        oData_Table.Rows.Clear()

        If dg1.Rows.Count > 0 Then

            If e.RowIndex < dg1.Rows.Count Then

                Dim cSqlString As String

                cSqlString = "SELECT * FROM (" & PARAMETRO_VISTA_SQL & ") AS VISTA WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR ORDER BY FECHA, REGISTRO"

                Using oAdapter As New SqlDataAdapter(cSqlString, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    ' The number comes from the entered row's dgc1Numero_proveedor cell, which
                    ' ties the detail query to the summary row.
                    oAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells(dgc1Numero_proveedor.Index).Value)
                    oAdapter.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                    oAdapter.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)

                    oAdapter.Fill(oData_Table)

                    Dim oBindingSource As New BindingSource

                    oBindingSource.DataSource = oData_Table
                    ' This client-side sort decides the display order, replacing the SQL ORDER BY
                    ' FECHA, REGISTRO with FECHA then F_ALTA.
                    oBindingSource.Sort = "FECHA, F_ALTA"

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = oBindingSource

                End Using

            Else

                ' Clears dg2 so no stale movements remain when the index falls outside the grid.
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sums the summary rows instead of querying again, so the final box equals the sum of the
    ''' rows' STOCK_FINAL values.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim mStockInicial As Decimal = 0
        Dim mTotalIngreso As Decimal = 0
        Dim mTotalEgreso As Decimal = 0

        For Each oRecord As DataSetListados_movimientos_stock_por_codigo.STOCK_PROVEEDORESRow In dsListados_movimientos_stock_por_codigo.STOCK_PROVEEDORES
            mStockInicial = mStockInicial + oRecord.STOCK_INICIAL
            mTotalIngreso = mTotalIngreso + oRecord.CANTIDAD_INGRESO
            mTotalEgreso = mTotalEgreso + oRecord.CANTIDAD_EGRESO
        Next

        ' Two decimals with digit grouping; under a culture that groups with commas, 1234.5 shows
        ' as "1,234.50".
        txtStock_inicial.Text = Format(mStockInicial, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(mTotalIngreso, "#,###,##0.00")
        txtTotal_egreso.Text = Format(mTotalEgreso, "#,###,##0.00")
        txtStock_final.Text = Format(mStockInicial + mTotalIngreso - mTotalEgreso, "#,###,##0.00")

    End Sub

End Class
