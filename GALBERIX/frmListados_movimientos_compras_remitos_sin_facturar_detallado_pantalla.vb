' Shows unbilled purchase receptions in three linked grids. The caller must fill the public
' parameter fields before the form loads, because Load binds dg1 to the supplier table and binds
' dg2 and dg3 to two empty tables. Entering a supplier row runs a grouped query that fills
' dtDATAGRID2 with per-item totals and stores the supplier number. Entering an item row reuses
' that number to fill dtDATAGRID3 with the reception lines behind the total. Both queries use the
' same date range and extra filter, and keep only lines whose accepted quantity minus invoiced
' quantity is not zero.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_compras_remitos_sin_facturar_detallado_pantalla
    '//////////////////////////////////////////////////////////////////////
    '                       CARGA DE PARAMETROS
    '//////////////////////////////////////////////////////////////////////

    Public parametro_dtREGISTROS_TABLA_PROVEEDORES As DataSetListados_movimientos_compras_recepcion_sin_factura.REGISTROS_TABLA_PROVEEDORESDataTable
    ''' <summary>
    ''' Both dates are inclusive bounds. They are sent as yyyyMMdd text and compared against
    ''' COMPRAS_RECEPCION.FECHA.
    ''' </summary>
    Public parametro_fecha_desde As Date
    Public parametro_fecha_hasta As Date
    ''' <summary>
    ''' Appended after "AND" in both queries, so it must be a complete SQL condition. An empty
    ''' string leaves a dangling AND and the query cannot run.
    ''' </summary>
    Public parametro_filtroSQL As String
    '//////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////

    Dim dtDATAGRID2 As New DataTable
    ''' <summary>
    ''' These tables start with no columns; the first Fill creates them from the query result. Later
    ''' Rows.Clear calls keep that schema, so the grid bindings stay valid.
    ''' </summary>
    Dim dtDATAGRID3 As New DataTable
    ''' <summary>
    ''' Set when a supplier row is entered and read by dg2_RowEnter, whose own row holds only the
    ''' item code.
    ''' </summary>
    Dim numero_proveedor_seleccionado As Object

    '-------------------------------------
    '-------------------------------------
    Private Sub frmListados_movimientos_ventas_remitos_sin_facturar_detallado_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '------------------------------
        '------------------------------
        Dim BindingSource1 As New BindingSource
        BindingSource1.DataSource = parametro_dtREGISTROS_TABLA_PROVEEDORES
        '------------------------------
        '------------------------------
        BindingSource1.Sort = "NOMBRE"
        ' With column generation off, only columns designed on the grid appear, matched to the
        ' data by their DataPropertyName.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = BindingSource1

        Dim BindingSource2 As New BindingSource
        BindingSource2.DataSource = dtDATAGRID2
        dg2.AutoGenerateColumns = False
        dg2.DataSource = BindingSource2

        Dim BindingSource3 As New BindingSource
        BindingSource3.DataSource = dtDATAGRID3
        dg3.AutoGenerateColumns = False
        dg3.DataSource = BindingSource3
    End Sub

    '-------------------------------------
    '-------------------------------------
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' Both child tables are emptied first, so no details from the previous supplier remain,
        ' even when the new row has no supplier number.
        dtDATAGRID2.Rows.Clear()
        dtDATAGRID3.Rows.Clear()

        ' Skips rows beyond the grid and rows whose first cell is empty, which leaves both child
        ' grids blank.
        If e.RowIndex < dg1.Rows.Count AndAlso dg1.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then
            numero_proveedor_seleccionado = dg1.Rows(e.RowIndex).Cells(0).Value
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim strSQL As String
                ' Groups by item code, description and purchase unit, so the same item received in
                ' two units gives two rows. For example, take lines (10 accepted, 4 invoiced) and
                ' (5 accepted, 5 invoiced). The second line is dropped by the <> 0 condition, so
                ' the row shows 10 accepted, 4 invoiced and 6 pending.
                strSQL = "SELECT TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, COMPRAS_RECEPCION_ITEMS.UNIDAD_MEDIDA_COMPRA, " &
                         "SUM(COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO) AS SUM_CANTIDAD_ACEPTADO, " &
                         "SUM(COMPRAS_RECEPCION_ITEMS.CANTIDAD_RECHAZADO) AS SUM_CANTIDAD_RECHAZADO, " &
                         "SUM(COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO) AS SUM_CANTIDAD_FACTURADO, " &
                         "SUM(COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO) AS SUM_CANTIDAD_PENDIENTE " &
                         "FROM ((COMPRAS_RECEPCION_ITEMS INNER JOIN COMPRAS_RECEPCION ON COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO) " &
                         "INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_RECEPCION_ITEMS.CODIGO) " &
                         "WHERE COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_RECEPCION.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION = " & 1 & " AND COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO <> 0 AND COMPRAS_RECEPCION.FECHA >= '" & Format(parametro_fecha_desde, "yyyyMMdd") & "' AND COMPRAS_RECEPCION.FECHA <= '" & Format(parametro_fecha_hasta, "yyyyMMdd") & "' AND " & parametro_filtroSQL & " GROUP BY  TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, COMPRAS_RECEPCION_ITEMS.UNIDAD_MEDIDA_COMPRA"
                Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                    ' The first cell's value is passed as a parameter with its own type rather
                    ' than being concatenated into the text.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells(0).Value)
                    da.Fill(dtDATAGRID2)
                End Using
            End Using
        End If
    End Sub

    '-------------------------------------
    '-------------------------------------
    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' Only the detail table is cleared, so the current supplier's item list stays in place.
        dtDATAGRID3.Rows.Clear()

        If e.RowIndex < dg2.Rows.Count AndAlso dg2.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim strSQL As String
                ' Uses the same joins and filters as the supplier query, plus the item code and
                ' without grouping, so each row is one reception line. The purchase unit is not
                ' filtered, so lines in every unit of that code appear.
                strSQL = "SELECT COMPRAS_RECEPCION.FECHA, COMPRAS_RECEPCION.LETRA, COMPRAS_RECEPCION.NUMERO1, COMPRAS_RECEPCION.NUMERO2, COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO, COMPRAS_RECEPCION_ITEMS.CANTIDAD_RECHAZADO, COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO, COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO AS CANTIDAD_PENDIENTE " &
                         "FROM ((COMPRAS_RECEPCION_ITEMS INNER JOIN COMPRAS_RECEPCION ON COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO) " &
                         "INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = COMPRAS_RECEPCION_ITEMS.CODIGO) WHERE COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND COMPRAS_RECEPCION.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION = " & 1 & " AND COMPRAS_RECEPCION_ITEMS.CODIGO = @CODIGO AND COMPRAS_RECEPCION_ITEMS.CANTIDAD_ACEPTADO - COMPRAS_RECEPCION_ITEMS.CANTIDAD_FACTURADO <> 0 AND COMPRAS_RECEPCION.FECHA >= '" & Format(parametro_fecha_desde, "yyyyMMdd") & "' AND COMPRAS_RECEPCION.FECHA <= '" & Format(parametro_fecha_hasta, "yyyyMMdd") & "' AND " & parametro_filtroSQL
                Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor_seleccionado)
                    ' The item code comes from the first cell of the entered row and is sent as
                    ' text.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells(0).Value.ToString)
                    da.Fill(dtDATAGRID3)
                End Using
            End Using
        End If
    End Sub

    Private Sub frmListados_movimientos_compras_remitos_sin_facturar_detallado_pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Pressing Escape closes the form.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
