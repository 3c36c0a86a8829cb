' Shows, for one warehouse at a time, each sale item's opening stock, incoming and outgoing
' quantities and closing stock over a date range, plus the movements behind the selected item. The
' caller fills the public fields before showing the form, and Load binds the warehouse combo.
' Changing the warehouse reruns one aggregate query into the dg1 grid. Entering a dg1 row loads
' that item's movements into dg2. TOTALIZA then writes the four total boxes from the dg1 row and
' those movements.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix
Imports MsgBox = Fenix_Mensajes_Pantalla.clsMensajesPantalla
Imports System.Data.SqlClient

Public Class frmListados_movimientos_stock_pantalla_por_almacen

    ''' <summary>
    ''' Warehouse list bound to the combo; Load reads it unguarded, so it must be assigned before
    ''' the form loads.
    ''' </summary>
    Public TABLA_ALMACENES As DataSetListados_movimientos_stock_faltantes_por_almacen.TABLA_ALMACENESDataTable
    ''' <summary>
    ''' Both dates are sent to SQL as yyyyMMdd text; FECHA_DESDE is exclusive for opening stock and
    ''' inclusive for the movement range, and FECHA_HASTA is inclusive.
    ''' </summary>
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date
    ''' <summary>
    ''' When True, dg1 shows only items whose closing stock is below their minimum in the selected
    ''' warehouse.
    ''' </summary>
    Public PARAMETRO_FLAG_STOCK_MINIMO As Boolean
    ''' <summary>
    ''' An empty value lists every item; otherwise only this code is queried.
    ''' </summary>
    Public PARAMETRO_CODIGO As String

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '                     CONFIGURACION DATA SOURCE COMBO
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        Dim BS_ALMACENES As New BindingSource

        BS_ALMACENES.DataSource = TABLA_ALMACENES
        ' Sorting by NUMERO makes index 0, selected below, the lowest-numbered warehouse.
        BS_ALMACENES.Sort = "NUMERO"

        txtNumero_almacen.DisplayMember = "DESCRIPCION"
        txtNumero_almacen.ValueMember = "NUMERO"

        txtNumero_almacen.DataSource = BS_ALMACENES

        ' An empty table leaves the combo unselected; otherwise selecting index 0 raises
        ' SelectedIndexChanged and fills dg1.
        If TABLA_ALMACENES.Rows.Count > 0 Then
            txtNumero_almacen.SelectedIndex = 0
        End If

    End Sub

    Private Sub txtNumero_almacen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_almacen.SelectedIndexChanged

        ' Totals and the detail grid are reset first, because they belong to the previous
        ' warehouse's row.
        txtStock_inicial.Text = Format(0, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(0, "#,###,##0.00")
        txtTotal_egreso.Text = Format(0, "#,###,##0.00")
        txtStock_final.Text = Format(0, "#,###,##0.00")

        dg2.DataSource = Nothing

        ' Keeps only items that have a row in TABLA_ITEMS_VENTA_ALMACENES for any warehouse, not
        ' just the selected one.
        Dim SQL_TABLA_ITEMS As String = "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND EXISTS (SELECT * FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CODIGO = TABLA_ITEMS_VENTA.CODIGO) "

        Dim codigo_where As String = ""

        If PARAMETRO_CODIGO <> "" Then

            ' The condition uses the alias of the derived table built below; @CODIGO is bound only
            ' in this case.
            codigo_where = " SQL_TABLA_ITEMS.CODIGO = @CODIGO"

        Else

            ' An always-true condition keeps the trailing "AND" in the final query valid when no
            ' code is given.
            codigo_where = "1 = 1"

        End If

        ' SelectedValue is Nothing when the combo has no warehouses; the Else branch then empties
        ' dg1.
        If txtNumero_almacen.SelectedValue IsNot Nothing Then

            Dim numero_almacen As Short = CShort(txtNumero_almacen.SelectedValue)

            Dim DataSetListados_movimientos_stock_faltantes As New DataSetListados_movimientos_stock_faltantes

            Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                CN.Open()

            ' Per item: minimum and maximum come from the selected warehouse row, or 0 if there is
            ' none. Opening stock is net ingreso minus egreso strictly before FECHA_DESDE. Ingreso
            ' and egreso are summed from FECHA_DESDE to FECHA_HASTA inclusive. Voided entries
            ' (ANULADO <> 0) are skipped, and ISNULL turns items with no movements into 0.
            Dim SQL As String = "SELECT SQL_TABLA_ITEMS.*, " _
                                    & "ISNULL((SELECT STOCK_MINIMO FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = " & txtNumero_almacen.SelectedValue.ToString & "), 0) AS STOCK_MINIMO, " _
                                    & "ISNULL((SELECT STOCK_MAXIMO FROM TABLA_ITEMS_VENTA_ALMACENES WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = SQL_TABLA_ITEMS.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = " & txtNumero_almacen.SelectedValue.ToString & "), 0) AS STOCK_MAXIMO, " _
                                    & "ISNULL((SELECT SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = SQL_TABLA_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & txtNumero_almacen.SelectedValue.ToString & " AND ASIENTOS_STOCK.FECHA < '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' ), 0) AS STOCK_INICIAL, " _
                                    & "ISNULL((SELECT SUM(CANTIDAD_INGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & txtNumero_almacen.SelectedValue.ToString & " AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "' AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS CANTIDAD_INGRESO, " _
                                    & "ISNULL((SELECT SUM(CANTIDAD_EGRESO) FROM ASIENTOS_STOCK_ITEMS INNER JOIN ASIENTOS_STOCK ON ASIENTOS_STOCK.REGISTRO_CUIT = ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT AND ASIENTOS_STOCK.NUMERO_LOCAL = ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL AND ASIENTOS_STOCK.REGISTRO = ASIENTOS_STOCK_ITEMS.REGISTRO WHERE ASIENTOS_STOCK.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & txtNumero_almacen.SelectedValue.ToString & " AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "' AND ASIENTOS_STOCK_ITEMS.CODIGO = SQL_TABLA_ITEMS.CODIGO), 0) AS CANTIDAD_EGRESO " _
                                    & "FROM (" & SQL_TABLA_ITEMS & ") AS SQL_TABLA_ITEMS WHERE SQL_TABLA_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & codigo_where

                Using DA As New SqlDataAdapter(SQL, CN)

                    If PARAMETRO_CODIGO <> "" Then
                        DA.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    End If

                    DA.Fill(DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA)

                    For Each x In DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA
                        ' Closing stock, for example 100 opening + 30 in - 20 out = 110.
                        x.STOCK_FINAL = x.STOCK_INICIAL + x.CANTIDAD_INGRESO - x.CANTIDAD_EGRESO
                        ' Shortage refills to the maximum only when closing stock is strictly
                        ' below the minimum: min 10, max 50, final 4 gives 46; final 10 gives 0.
                        If x.STOCK_MINIMO - x.STOCK_FINAL > 0 Then
                            x.STOCK_FALTANTE = x.STOCK_MAXIMO - x.STOCK_FINAL
                        Else
                            x.STOCK_FALTANTE = 0
                        End If
                    Next

                End Using

                For Each oROW In DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA

                    oROW.STOCK_FINAL = oROW.STOCK_INICIAL + oROW.CANTIDAD_INGRESO - oROW.CANTIDAD_EGRESO

                Next

            End Using

            dg1.AutoGenerateColumns = False

            Dim BS As New BindingSource

            BS.DataSource = DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTA
            ' Rows are shown ordered by description.
            BS.Sort = "DESCRIPCION"

            If PARAMETRO_FLAG_STOCK_MINIMO = True Then

                ' The filter compares per-row columns, so items at exactly their minimum are
                ' hidden.
                BS.Filter = "STOCK_FINAL < STOCK_MINIMO"

            End If

            dg1.DataSource = BS

            ' Header-click sorting is disabled on every column, so the DESCRIPCION order from the
            ' BindingSource stays in place.
            For Each hColumna As DataGridViewColumn In dg1.Columns

                hColumna.SortMode = DataGridViewColumnSortMode.NotSortable

            Next

        Else

            dg1.AutoGenerateColumns = False

            dg1.DataSource = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Loads the movements of the item in the entered row, for the same warehouse, date range and
    ''' non-voided rule used in dg1's aggregates.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        Dim dt As New DataTable

        dt.Rows.Clear()

        ' For an index past the grid's rows, dg2 is cleared and the totals are zeroed.
        If e.RowIndex < dg1.Rows.Count Then

            ' The code is read from the grid cell and passed as a parameter, not concatenated.
            Dim t As String = dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString

            Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                CN.Open()

                ' Ordered by date, then F_ALTA as a tiebreak, so movements on the same day appear
                ' in entry order.
                Dim SQL As String = oASIENTOS_STOCK_ITEMS.SQL & " WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND ASIENTOS_STOCK_ITEMS.CODIGO = @CODIGO AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "' AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "' AND ASIENTOS_STOCK.ANULADO = 0 AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & txtNumero_almacen.SelectedValue.ToString & " ORDER BY ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.F_ALTA"

                Using DA As New SqlDataAdapter(SQL, CN)

                    DA.SelectCommand.Parameters.AddWithValue("@CODIGO", t)

                    DA.Fill(dt)

                    dg2.AutoGenerateColumns = False

                    dg2.DataSource = dt

                    ' Totals are recomputed from the rows just loaded, so they match what dg2
                    ' shows.
                    TOTALIZA(e.RowIndex, dt)

                End Using

            End Using

        Else

            dg2.AutoGenerateColumns = False

            dg2.DataSource = Nothing

            ' An index of -1 makes TOTALIZA write zeros to all four boxes.
            TOTALIZA(-1, dt)

        End If

    End Sub

    ''' <summary>
    ''' Writes the totals from the opening stock in dg1 row i plus the sums over dt; any i below 0
    ''' leaves every value at 0.
    ''' </summary>
    Private Sub TOTALIZA(ByVal i As Integer, ByVal dt As DataTable)

        Dim total_ingreso As Decimal = 0
        Dim total_egreso As Decimal = 0
        Dim total_stock_inicial As Decimal = 0

        If i >= 0 Then

            ' Opening stock is taken from the query's STOCK_INICIAL column through the grid cell,
            ' not recomputed from dt.
            total_stock_inicial = CDec(dg1.Rows(i).Cells("dgc1Stock_inicial").Value)

            total_ingreso = 0 : total_egreso = 0

            For Each oRow As DataRow In dt.Rows

                ' Both columns are read by name from every detail row, so dt must contain
                ' cantidad_ingreso and cantidad_egreso.
                total_ingreso = total_ingreso + CDec(oRow("cantidad_ingreso"))
                total_egreso = total_egreso + CDec(oRow("cantidad_egreso"))

            Next

        End If

        ' Same formula as STOCK_FINAL in dg1: opening 100, in 30, out 20 gives 110.
        Dim total_stock As Decimal = total_stock_inicial + total_ingreso - total_egreso

        ' The patterns end in "0.00", so zero shows as 0.00 instead of an empty box.
        txtStock_inicial.Text = Format(total_stock_inicial, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(total_ingreso, "#,###,##0.00")
        txtTotal_egreso.Text = Format(total_egreso, "#,###,##0.00")
        txtStock_final.Text = Format(total_stock, "#,###,##0.00")

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        ' Closes the form; nothing on it is saved.
        Me.Close()
    End Sub

End Class
