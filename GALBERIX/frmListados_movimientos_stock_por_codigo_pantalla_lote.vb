' Builds a per-lot stock summary for a date range and shows each lot's movements when a row is
' selected. On load, each checked entry in the caller's list gets two aggregate queries over the
' caller-supplied movement SQL: stock before the start date, and inflows and outflows within the
' range. These become one STOCK_LOTES row each, and that table feeds the upper grid and the totals
' boxes. Entering a grid row re-queries the same SQL for that lot's detail lines. The public
' parameter fields must be set before the form loads, because Load reads them.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.MENSAJES_PANTALLA
Imports Fenix_Datos_GT.mTools


Public Class frmListados_movimientos_stock_por_codigo_pantalla_lote
    ''' <summary>
    ''' Holds the STOCK_LOTES rows that Load builds and that TOTALIZA sums, so it is shared state
    ''' between the two.
    ''' </summary>
    Public dsListados_movimientos_stock_por_codigo As New DataSetListados_movimientos_stock_por_codigo
    Public PARAMETRO_LISTA As ListView
    ''' <summary>
    ''' Raw SELECT text inlined as a derived table; it must expose FECHA, NUMERO_LOTE,
    ''' CANTIDAD_INGRESO and CANTIDAD_EGRESO, plus REGISTRO and F_ALTA for the detail grid.
    ''' </summary>
    Public PARAMETRO_VISTA_SQL As String
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '''''''''''''''''''''''''''''''
        '''''''''DATASET REPORT'''''''''
        Dim loopc1 As Integer
        Dim y1 As ListViewItem
        ' Only checked items are processed, and each one's SubItems(1) text is used as the lot
        ' number.
        For loopc1 = 0 To PARAMETRO_LISTA.CheckedItems.Count - 1
            ''''''''''''''''''''''''''''''''''''''''''
            ''' STOCK DEL CODIGO ANTES DEL DESDE'''''''
            Dim STOCK_DEL_CODIGO_ANTES_DEL_DESDE As New DataTable
            Dim STOCK_DEL_CODIGO_POSTERIOR_AL_DESDE As New DataTable

            y1 = PARAMETRO_LISTA.CheckedItems(loopc1)

            Dim sSQL As String
            ' Opening stock is the net of all movements strictly before the start date; ISNULL
            ' turns a lot with no earlier movements into 0 instead of NULL.
            sSQL = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) - ISNULL(SUM(CANTIDAD_EGRESO), 0) AS STOCK_INICIAL " & _
                   "FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS " & _
                   "WHERE FECHA < @FECHA_DESDE AND NUMERO_LOTE = @NUMERO_LOTE"
            Using oDA As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Because the view text sits inside this same command, binding @REGISTRO_CUIT
                ' makes it available to any reference in that text.
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                oDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOTE", y1.SubItems(1).Text)
                oDA.Fill(STOCK_DEL_CODIGO_ANTES_DEL_DESDE)
            End Using


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''' STOCK DEL CODIGO ENTRE FECHA DESDE Y FECHA HASTA'''
            sSQL = "SELECT ISNULL(SUM(CANTIDAD_INGRESO), 0) As CANTIDAD_INGRESO, " & _
                    "ISNULL(SUM(CANTIDAD_EGRESO), 0) As CANTIDAD_EGRESO " & _
                    "FROM (" & PARAMETRO_VISTA_SQL & ") AS ASIENTOS_STOCK_ITEMS " & _
                    "WHERE FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA " & _
                    "AND NUMERO_LOTE = @NUMERO_LOTE"
            Using oDA As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                oDA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                oDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOTE", y1.SubItems(1).Text)
                oDA.Fill(STOCK_DEL_CODIGO_POSTERIOR_AL_DESDE)
            End Using

            Dim STOCK_LOTESRow As DataSetListados_movimientos_stock_por_codigo.STOCK_LOTESRow
            STOCK_LOTESRow = dsListados_movimientos_stock_por_codigo.STOCK_LOTES.NewSTOCK_LOTESRow
            STOCK_LOTESRow.NUMERO_LOTE = y1.SubItems(1).Text
            STOCK_LOTESRow.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(y1.SubItems(1).Text, Nothing)
            ' Rows(0) is read without a check because an aggregate with no GROUP BY always returns
            ' exactly one row.
            STOCK_LOTESRow.STOCK_INICIAL = CDec(STOCK_DEL_CODIGO_ANTES_DEL_DESDE.Rows(0).Item("STOCK_INICIAL"))
            STOCK_LOTESRow.CANTIDAD_INGRESO = CDec(STOCK_DEL_CODIGO_POSTERIOR_AL_DESDE.Rows(0).Item("CANTIDAD_INGRESO"))
            STOCK_LOTESRow.CANTIDAD_EGRESO = CDec(STOCK_DEL_CODIGO_POSTERIOR_AL_DESDE.Rows(0).Item("CANTIDAD_EGRESO"))
            ' Final stock is opening plus inflows minus outflows, so opening 100, inflows 30 and
            ' outflows 10 give 120.
            STOCK_LOTESRow.STOCK_FINAL = CDec(STOCK_DEL_CODIGO_ANTES_DEL_DESDE.Rows(0).Item("STOCK_INICIAL")) + _
                                         CDec(STOCK_DEL_CODIGO_POSTERIOR_AL_DESDE.Rows(0).Item("CANTIDAD_INGRESO")) - _
                                         CDec(STOCK_DEL_CODIGO_POSTERIOR_AL_DESDE.Rows(0).Item("CANTIDAD_EGRESO"))
            dsListados_movimientos_stock_por_codigo.STOCK_LOTES.AddSTOCK_LOTESRow(STOCK_LOTESRow)
        Next loopc1

        Dim fBindingSource As New BindingSource()
        fBindingSource.DataSource = dsListados_movimientos_stock_por_codigo.STOCK_LOTES
        ' Columns are predefined in the designer, so only those bound by DataPropertyName are
        ' shown.
        Me.dg1.AutoGenerateColumns = False
        Me.dg1.DataSource = fBindingSource

        ' Runs after the loop so the totals cover every lot row just added.
        TOTALIZA()

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim dtDetalle As New DataTable
        dtDetalle.Rows.Clear()
        ' The index is checked against the row count before reading the cell.
        If e.RowIndex < dg1.Rows.Count Then
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim sSQL As String = "SELECT * FROM (" & _
                                     PARAMETRO_VISTA_SQL & ") AS VISTA WHERE " & _
                                     "FECHA >= @FECHA_DESDE AND " & _
                                     "FECHA <= @FECHA_HASTA AND " & _
                                     "NUMERO_LOTE = @NUMERO_LOTE " & _
                                     "ORDER BY FECHA, REGISTRO"
                Using oDA As New SqlClient.SqlDataAdapter(sSQL, cn)
                    ' The lot number is taken from the entered row's lot column, not from the
                    ' original list.
                    oDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOTE", dg1.Rows(e.RowIndex).Cells(dgc1Numero_lote.Index).Value)
                    oDA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", PARAMETRO_FECHA_DESDE)
                    oDA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", PARAMETRO_FECHA_HASTA)
                    oDA.Fill(dtDetalle)
                    Dim fBindingSource As New BindingSource()
                    fBindingSource.DataSource = dtDetalle
                    ' This view sort replaces the SQL ORDER BY in what the grid shows, and it
                    ' fails if the query returns no F_ALTA column.
                    fBindingSource.Sort = "FECHA, F_ALTA"
                    Me.dg2.AutoGenerateColumns = False
                    Me.dg2.DataSource = fBindingSource
                End Using
            End Using
        Else
            Me.dg2.AutoGenerateColumns = False
            ' Clears the detail grid when no valid row was entered.
            Me.dg2.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Sums opening stock, inflows and outflows across all STOCK_LOTES rows and writes them to the
    ''' four total boxes.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim ITEM_TOTAL_STOCK_INICIAL As Decimal = 0.0
        Dim ITEM_TOTAL_CANTIDAD_INGRESO As Decimal = 0.0
        Dim ITEM_TOTAL_CANTIDAD_EGRESO As Decimal = 0.0

        For Each mLineaDs1 As DataSetListados_movimientos_stock_por_codigo.STOCK_LOTESRow In dsListados_movimientos_stock_por_codigo.STOCK_LOTES

            ITEM_TOTAL_STOCK_INICIAL += mLineaDs1.STOCK_INICIAL
            ITEM_TOTAL_CANTIDAD_INGRESO += mLineaDs1.CANTIDAD_INGRESO
            ITEM_TOTAL_CANTIDAD_EGRESO += mLineaDs1.CANTIDAD_EGRESO

        Next

        Me.txtStock_inicial.Text = Format(ITEM_TOTAL_STOCK_INICIAL, "###,###,##0.00")
        Me.txtTotal_ingreso.Text = Format(ITEM_TOTAL_CANTIDAD_INGRESO, "#,###,##0.00")
        Me.txtTotal_egreso.Text = Format(ITEM_TOTAL_CANTIDAD_EGRESO, "#,###,##0.00")
        ' The total final stock is derived from the three sums rather than by adding each row's
        ' STOCK_FINAL, which gives the same figure. Each pattern shows thousands separators and
        ' two decimals.
        Me.txtStock_final.Text = Format(CDec(ITEM_TOTAL_STOCK_INICIAL + ITEM_TOTAL_CANTIDAD_INGRESO - ITEM_TOTAL_CANTIDAD_EGRESO), "#,###,##0.00")

    End Sub
End Class
