' Shows, for one warehouse and date range, each item's stock summary, plus the individual stock
' entries of the item under the cursor. On load, the query from
' oListados_movimientos_control_diario_stock.SQL fills the typed table. Each row then gets its
' final stock and its shortfall below the minimum, and the table is bound to dg1 sorted by
' description. Entering a row of dg1 reloads dg2 with that item's non-cancelled entries, then
' TOTALIZA recomputes the four total boxes. The three public PARAMETRO fields must be set before
' the form loads, since both handlers read them.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_control_diario_stock_pantalla
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date
    Public PARAMETRO_NUMERO_ALMACEN As Integer

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dsData As New DataSetListados_movimientos_stock_faltantes
        ' The adapter is given a connection string, so Fill opens and closes its own connection.
        Using da_item_venta As New SqlClient.SqlDataAdapter(oListados_movimientos_control_diario_stock.SQL(PARAMETRO_NUMERO_ALMACEN, PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA), CADENA_CONEXION_SQLSERVER)
            da_item_venta.Fill(dsData.TABLA_ITEMS_VENTA)
            For Each Drw As DataSetListados_movimientos_stock_faltantes.TABLA_ITEMS_VENTARow In dsData.TABLA_ITEMS_VENTA
                '---------------------------------------
                '1) CALCULO EL STOCK_FINAL
                '   ----------------------
                Drw.STOCK_FINAL = (Drw.STOCK_INICIAL + Drw.CANTIDAD_INGRESO) - Drw.CANTIDAD_EGRESO
                '---------------------------------------
                ' 2) CALCULO EL STOCK_FALTANTE
                '   ----------------------
                ' SI (stock_minimo - stock_final) > 0 ALGORITMO(faltante = stock_minimo - stock_final) si no faltante=0
                '-------------------
                If (Drw.STOCK_MINIMO - Drw.STOCK_FINAL) > 0 Then
                    ' For example, minimum 10 with initial 5, ingress 3 and egress 4 gives final 4
                    ' and shortfall 6; a final of 12 gives -2, so the shortfall stays 0.
                    Drw.STOCK_FALTANTE = (Drw.STOCK_MINIMO - Drw.STOCK_FINAL)
                Else
                    Drw.STOCK_FALTANTE = 0
                End If
            Next
        End Using
        '--------------------------------------------
        Dim bd1 As New BindingSource : bd1.DataSource = dsData.TABLA_ITEMS_VENTA : bd1.Sort = "DESCRIPCION"
        '---------------------------------------
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bd1
        '---------------------------------------
        For Each column As DataGridViewColumn In dg1.Columns
            ' With header sorting off, the grid keeps the DESCRIPCION order set on the binding
            ' source.
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        '---------------------------------
        If dg1.Rows.Count > 0 Then
            ' Placing the current cell on the first row makes it the current row, so dg1_RowEnter
            ' loads its entries into dg2.
            dg1.CurrentCell = dg1.Rows(0).Cells(1)
        End If
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' SELECCIONO LOS MOVIMIENTOS DEL CODIGO SELECCIONADO EN EL DG1
        '------------------------------------------------------
        Dim dt As New DataTable : dt.Rows.Clear()
        ' Any other index clears dg2 and passes -1, so TOTALIZA shows zeros.
        If e.RowIndex < dg1.Rows.Count Then
            Dim CODIGO As String = dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                cn.Open()
                '-----------------------------------------------------
                Dim SQL_SELECT As String
                ' Both dates go in as yyyyMMdd text, so the range includes both end days. Entries
                ' come ordered by date, then by F_ALTA within a day.
                SQL_SELECT = _
                    oASIENTOS_STOCK_ITEMS.SQL & _
                    " WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & _
                    " AND ASIENTOS_STOCK_ITEMS.CODIGO = @CODIGO" & _
                    " AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = '" & PARAMETRO_NUMERO_ALMACEN & "'" & _
                    " AND ASIENTOS_STOCK.FECHA >= '" & Format(PARAMETRO_FECHA_DESDE, "yyyyMMdd") & "'" & _
                    " AND ASIENTOS_STOCK.FECHA <= '" & Format(PARAMETRO_FECHA_HASTA, "yyyyMMdd") & "'" & _
                    " AND ASIENTOS_STOCK.ANULADO = 0" & _
                    " ORDER BY ASIENTOS_STOCK.FECHA, ASIENTOS_STOCK.F_ALTA"
                '-----------------------------------------------------
                Using da As New SqlClient.SqlDataAdapter(SQL_SELECT, cn)
                    ' Only the item code is sent as a parameter; the other filters are already
                    ' written into the text.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
                    da.Fill(dt)
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dt
                End Using
                '-----------------------------------------------------
                TOTALIZA(e.RowIndex, dt)
            End Using
            '---------------------------------------------------
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            TOTALIZA(-1, dt)
        End If
        '-----------------------------------------------------------
    End Sub

    Private Sub TOTALIZA(RowIndex As Integer, dt As DataTable)
        Dim MOVIMIENTOS_STOCK_INICIAL As Decimal : MOVIMIENTOS_STOCK_INICIAL = 0
        Dim MOVIMIENTOS_STOCK_INGRESO As Decimal : MOVIMIENTOS_STOCK_INGRESO = 0
        Dim MOVIMIENTOS_STOCK_EGRESO As Decimal : MOVIMIENTOS_STOCK_EGRESO = 0
        ' With -1 all three sums stay zero and every box shows 0.00.
        If RowIndex >= 0 Then
            '---------------------------------------------------
            ' OBTIENE EL STOCK INICIAL
            '---------------------------------------------------
            MOVIMIENTOS_STOCK_INICIAL = CDec(dg1.Rows(RowIndex).Cells("dgc1Stock_inicial").Value)
            '---------------------------------------------------
            ' OBTIENE LOS MOVIMIENTOS STOCKS
            '---------------------------------------------------
            For Each drw As DataRow In dt.Rows
                '---------------------------------------------------
                MOVIMIENTOS_STOCK_INGRESO = MOVIMIENTOS_STOCK_INGRESO + CDec(drw("cantidad_ingreso"))
                ' Sums run over every row loaded into dg2. For example, initial 5, entries with
                ' ingress 3 and 2 and egress 4 give totals 5 and 4 and a final stock of 6.
                MOVIMIENTOS_STOCK_EGRESO = MOVIMIENTOS_STOCK_EGRESO + CDec(drw("cantidad_egreso"))
                '---------------------------------------------------
            Next
        End If
        '---------------------------------------------------
        txtStock_inicial.Text = Format(MOVIMIENTOS_STOCK_INICIAL, "###,###,##0.00")
        txtTotal_ingreso.Text = Format(MOVIMIENTOS_STOCK_INGRESO, "#,###,##0.00")
        txtTotal_egreso.Text = Format(MOVIMIENTOS_STOCK_EGRESO, "#,###,##0.00")
        ' Same formula as STOCK_FINAL on load, but ingress and egress come from the summed entries
        ' rather than from the grid row.
        txtStock_final.Text = Format(MOVIMIENTOS_STOCK_INICIAL + MOVIMIENTOS_STOCK_INGRESO - MOVIMIENTOS_STOCK_EGRESO, "#,###,##0.00")
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
