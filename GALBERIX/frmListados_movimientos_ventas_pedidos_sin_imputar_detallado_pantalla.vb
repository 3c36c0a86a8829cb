' Shows orders that still have quantity pending in three linked grids, and each grid drills into
' the next. dg1 lists the clients passed in by the caller. Entering a client row loads that
' client's pending totals per item into dg2. Entering an item row in dg2 loads the individual
' order lines behind that total into dg3. The caller must set the public fields before the form
' loads, because both queries read them on every row change.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_ventas_pedidos_sin_imputar_detallado_pantalla

    Public PARAMETRO_TABLA_CLIENTES As DataSetListados_movimientos_ventas_pedidos_sin_imputar.REGISTROS_TABLA_CLIENTESDataTable
    ''' <summary>
    ''' Both dates are inclusive bounds. They are sent as yyyyMMdd text and compared with
    ''' VENTAS_PEDIDOS.FECHA.
    ''' </summary>
    Public parametro_fecha_desde As Date
    Public parametro_fecha_hasta As Date
    ''' <summary>
    ''' Appended after "AND" in both queries, so it has to be a complete SQL condition on the joined
    ''' tables.
    ''' </summary>
    Public PARAMETRO_SQL_WHERE As String
    ''' <summary>
    ''' Despite its name, this holds one row per item for the selected client, with summed
    ''' quantities.
    ''' </summary>
    Private dtCLIENTES As New DataTable
    Private dtPEDIDOS As New DataTable

    ''' <summary>
    ''' Binds each grid to its table once; the RowEnter handlers later refill those same table
    ''' objects.
    ''' </summary>
    Private Sub frmListados_movimientos_ventas_pedidos_sin_facturar_detallado_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bs1 As New BindingSource
        bs1.DataSource = PARAMETRO_TABLA_CLIENTES
        ' Clients are shown ordered by NOMBRE, regardless of their order in the table passed in.
        bs1.Sort = "NOMBRE"

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs1

        Dim bsCLIENTES As New BindingSource
        bsCLIENTES.DataSource = dtCLIENTES

        dg2.AutoGenerateColumns = False
        dg2.DataSource = bsCLIENTES

        Dim bsPEDIDOS As New BindingSource
        bsPEDIDOS.DataSource = dtPEDIDOS

        dg3.AutoGenerateColumns = False
        dg3.DataSource = bsPEDIDOS

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' Both detail tables are emptied first. Fill appends rows, so old details would pile up,
        ' and leaving the method early still leaves the lower grids blank.
        dtCLIENTES.Rows.Clear()
        dtPEDIDOS.Rows.Clear()
        ' Guards against an index past the grid and against a row whose first cell is empty; in
        ' both cases nothing is queried.
        If e.RowIndex >= dg1.Rows.Count Then Exit Sub
        If dg1.Rows(e.RowIndex).Cells.Item(0).Value Is Nothing Then Exit Sub

        Using cnn1 As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn1.Open()

            ' An item line counts as pending when CANTIDAD - CANTIDAD_ANULADO - CANTIDAD_IMPUTADO
            ' > 0. For example, 10 ordered, 2 cancelled and 5 imputed leaves 3 pending, so the
            ' line is included. The SUMs then total these lines per client and item, and only
            ' items whose TIPO_ITEM is 1 are counted.
            Dim sql = "SELECT VENTAS_PEDIDOS.NUMERO_CLIENTE, TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA, SUM(VENTAS_PEDIDOS_ITEMS.CANTIDAD) AS SUM_CANTIDAD, SUM(VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO) AS SUM_CANTIDAD_ANULADO, SUM(VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO) AS SUM_CANTIDAD_IMPUTADO, SUM(VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO) AS SUM_CANTIDAD_PENDIENTE FROM VENTAS_PEDIDOS_ITEMS INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_PEDIDOS_ITEMS.CODIGO INNER JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = TABLA_ITEMS_VENTA.TIPO_UNIDAD_MEDIDA WHERE VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND VENTAS_PEDIDOS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO > 0 AND TABLA_ITEMS_VENTA.TIPO_ITEM = " & 1 & " AND VENTAS_PEDIDOS.FECHA >= '" & Format(parametro_fecha_desde, "yyyyMMdd") & "' AND VENTAS_PEDIDOS.FECHA <= '" & Format(parametro_fecha_hasta, "yyyyMMdd") & "' AND " & PARAMETRO_SQL_WHERE & " GROUP BY VENTAS_PEDIDOS.NUMERO_CLIENTE, TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TIPOS_UNIDAD_MEDIDA.DESCRIPCION"

            Using cmd1 As New SqlClient.SqlDataAdapter(sql, cnn1)

                ' The first cell of dg1 supplies the client number.
                cmd1.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", dg1.Rows(e.RowIndex).Cells.Item(0).Value)

                cmd1.Fill(dtCLIENTES)

            End Using

        End Using

    End Sub

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' Clears only the order lines; the item totals in dg2 stay for the current client.
        dtPEDIDOS.Rows.Clear()
        If e.RowIndex >= dg2.Rows.Count Then Exit Sub
        If dg2.Rows(e.RowIndex).Cells.Item(0).Value Is Nothing Then Exit Sub

        Using cnn1 As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn1.Open()

            ' Applies the same pending rule, date range and extra condition as the totals query,
            ' so the lines listed here make up the pending total shown for the chosen item.
            Dim sql = "SELECT VENTAS_PEDIDOS.FECHA, VENTAS_PEDIDOS.NUMERO1, VENTAS_PEDIDOS.NUMERO2, VENTAS_PEDIDOS_ITEMS.CANTIDAD, VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO, VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO, VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO AS CANTIDAD_PENDIENTE FROM VENTAS_PEDIDOS_ITEMS INNER JOIN VENTAS_PEDIDOS ON VENTAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND VENTAS_PEDIDOS.REGISTRO = VENTAS_PEDIDOS_ITEMS.REGISTRO INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_PEDIDOS_ITEMS.CODIGO WHERE VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND VENTAS_PEDIDOS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND VENTAS_PEDIDOS_ITEMS.CODIGO = @CODIGO AND VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO > 0 AND VENTAS_PEDIDOS.FECHA >= '" & Format(parametro_fecha_desde, "yyyyMMdd") & "' AND VENTAS_PEDIDOS.FECHA <= '" & Format(parametro_fecha_hasta, "yyyyMMdd") & "' AND " & PARAMETRO_SQL_WHERE

            Using cmd1 As New SqlClient.SqlDataAdapter(sql, cnn1)

                cmd1.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", dg2.Rows(e.RowIndex).Cells.Item("dgcNumero_cliente").Value)
                ' Both the client and the item code come from the selected dg2 row. The code is
                ' sent as text.
                cmd1.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells.Item(dgcCodigo.Name).Value.ToString)

                cmd1.Fill(dtPEDIDOS)

            End Using

        End Using


    End Sub
End Class
