' A form for browsing the rows returned by a caller-supplied SQL subquery, drilled down by seller
' and then by item. The caller must set PARAMETRO_SUBCONSULTA_SQL and DATATABLE_TABLA_VENDEDORES
' before the form loads. Entering a seller row in dg1 fills dg2 with quantity totals per item for
' that seller. Entering an item row in dg2 fills dg3 with that seller's individual rows for that
' code. The two handlers share the subquery text and the status label, which shows the dg3 row
' count.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales

Public Class frmListados_movimientos_stock_por_item_vendedor

    ''' <summary>
    ''' The second query also needs FECHA and F_ALTA columns in the subquery, because it sorts by
    ''' them.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    Public DATATABLE_TABLA_VENDEDORES As DataSetListados_movimientos_stock_por_item.TABLA_VENDEDORESDataTable
    Private dtTabla_items_venta As New DataTable
    Private dtVentas_remitos_items As New DataTable

    Public Sub New()
        InitializeComponent()

        ' The cell style right-aligns the quantity column and formats it with FORMATO_CANTIDAD().
        Dim dgcsCantidad As New DataGridViewCellStyle
        dgcsCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        dgcsCantidad.Format = FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = dgcsCantidad
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dg1.AutoGenerateColumns = False
        dg1.DataSource = DATATABLE_TABLA_VENDEDORES

        dg2.AutoGenerateColumns = False
        ' Each grid is bound once to its table, so the handlers clear and refill rows in the same
        ' tables to keep the binding.
        dg2.DataSource = dtTabla_items_venta
        dg3.AutoGenerateColumns = False
        dg3.DataSource = dtVentas_remitos_items

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        dtTabla_items_venta.Rows.Clear()
        dtVentas_remitos_items.Rows.Clear()
        ' dg3 has just been emptied, so the label shows 0 until dg2_RowEnter fills dg3 again.
        RegistrosToolStripStatusLabel2.Text = dtVentas_remitos_items.Rows.Count & " REGISTROS"
        If e.RowIndex < dg1.Rows.Count Then

            ' PARAMETRO_SUBCONSULTA_SQL is pasted in as text, so it must return REGISTRO_CUIT,
            ' CODIGO, NUMERO_VENDEDOR and CANTIDAD. With the LEFT JOIN, codes missing from
            ' TABLA_ITEMS_VENTA still add to a total, under their own code with an empty description.
            Dim sSQL As String = "SELECT T.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, " _
                                 & "T.NUMERO_VENDEDOR, SUM(T.CANTIDAD) AS SUM_CANTIDAD " _
                                 & "FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS T " _
                                 & "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = T.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = T.CODIGO " _
                                 & "WHERE NUMERO_VENDEDOR = @NUMERO_VENDEDOR " _
                                 & "GROUP BY T.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, T.NUMERO_VENDEDOR " _
                                 & "ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"
            Using dataAdapter As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The seller number is passed as text.
                dataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)
                dataAdapter.Fill(dtTabla_items_venta)
            End Using

        End If

    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        dtVentas_remitos_items.Rows.Clear()
        Dim sSQL As String
        ' Sorting by FECHA and then F_ALTA orders rows that share a date.
        sSQL = "SELECT * FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS T WHERE NUMERO_VENDEDOR = @NUMERO_VENDEDOR" _
            + " AND CODIGO = @CODIGO ORDER BY FECHA, F_ALTA"
        Using dataAdapter As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' This passes the cell's own value, not its text as the dg1 handler does.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_VENDEDOR", dg2.Rows(e.RowIndex).Cells("dgc2Numero_vendedor").Value)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
            dataAdapter.Fill(dtVentas_remitos_items)
        End Using

        RegistrosToolStripStatusLabel2.Text = dtVentas_remitos_items.Rows.Count & " REGISTROS"
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub
End Class
