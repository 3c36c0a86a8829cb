Imports Fenix_Datos_GT

''' <summary>
''' Stock movements by item, not grouped: the items of the movements with their total quantity (dg2) and,
''' for the item selected, its movements in date order (dg3). As frmListados_movimientos_stock_por_item_familia
''' without the family level.
''' </summary>
Public Class frmListados_movimientos_stock_por_item_no_agrupado

    ''' <summary>
    ''' Set before the form loads: pasted in as a subquery that returns REGISTRO_CUIT, CODIGO, CANTIDAD,
    ''' FECHA and F_ALTA per movement line.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    Dim dtItems As New DataTable
    Dim dtMovimientos As New DataTable

    Private Sub frmListados_movimientos_stock_por_item_no_agrupado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim stSQL As String = "SELECT T.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, SUM(T.CANTIDAD) AS SUM_CANTIDAD " &
                              "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T " &
                              "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = T.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = T.CODIGO " &
                              "GROUP BY T.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA " &
                              "ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"
        Using Adaptador As New SqlClient.SqlDataAdapter(stSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Adaptador.Fill(dtItems)
        End Using
        dg3.DataSource = dtMovimientos
        dg2.DataSource = dtItems
        TituloToolStripStatusLabel.Text = dtItems.Rows.Count & " ITEMS"
    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        dtMovimientos.Rows.Clear()
        If e.RowIndex < 0 OrElse e.RowIndex >= dtItems.Rows.Count Then Exit Sub

        Dim stSQL As String = "SELECT * FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T WHERE CODIGO = @CODIGO ORDER BY FECHA, F_ALTA"
        Using Adaptador As New SqlClient.SqlDataAdapter(stSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("CODIGO").Value.ToString)
            Adaptador.Fill(dtMovimientos)
        End Using
        RegistrosToolStripStatusLabel2.Text = dtMovimientos.Rows.Count & " REGISTROS"
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
