' Drives a three-level drill-down over movement rows that the caller supplies as SQL text. dg1
' shows the caller's family table. Entering a family row fills dg2 with that family's items and
' their summed quantities. Entering an item row fills dg3 with that item's individual rows. Both
' public fields are read here: the family table only at Load, and the SQL text on every row
' change.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_stock_por_item_familia

    ''' <summary>
    ''' Spliced verbatim as derived table T into both queries, so it must expose REGISTRO_CUIT,
    ''' CODIGO, CANTIDAD, CODIGO_FAMILIA, FECHA and F_ALTA.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    Public DATATABLE_TABLA_FAMILIAS_ITEMS As DataSetListados_movimientos_stock_por_item.TABLA_FAMILIAS_ITEMSDataTable

    ''' <summary>
    ''' These tables are bound once at Load and then cleared and refilled in place, so the grids
    ''' keep their bindings.
    ''' </summary>
    Dim dtTabla_items_venta As Data.DataTable = New Data.DataTable
    Dim dtVentas_remitos_items As Data.DataTable = New Data.DataTable

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Gives the item quantity column right alignment and the shared quantity format.
        Dim dgvCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle

        dgvCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvCellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = dgvCellStyle

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load

        dg1.AutoGenerateColumns = False
        dg1.DataSource = DATATABLE_TABLA_FAMILIAS_ITEMS

        dg2.AutoGenerateColumns = False
        dg2.DataSource = dtTabla_items_venta

        dg3.AutoGenerateColumns = False
        dg3.DataSource = dtVentas_remitos_items

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' Clears both lower levels first, so a new family never shows the previous family's items
        ' or movements.
        dtTabla_items_venta.Rows.Clear()
        dtVentas_remitos_items.Rows.Clear()
        RegistrosToolStripStatusLabel2.Text = dtVentas_remitos_items.Rows.Count & " REGISTROS"

        If dg1.Rows.Count = 0 Then Exit Sub

        If e.RowIndex >= dg1.Rows.Count Then Exit Sub

        Dim stSQL As String
        ' Sums CANTIDAD per item of the chosen family, joining T to the item master on
        ' registration and code.
        stSQL = "SELECT TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, " & _
                "TABLA_ITEMS_VENTA.CODIGO_FAMILIA, SUM(T.CANTIDAD) AS SUM_CANTIDAD " & _
                "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T " & _
                "LEFT JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = T.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = T.CODIGO " & _
                "WHERE TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA" & _
                " GROUP BY TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, TABLA_ITEMS_VENTA.CODIGO_FAMILIA " & _
                "ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"

        ' Fill appends to the table cleared above, so it holds only this family's items.
        Using Adaptador As New SqlClient.SqlDataAdapter(stSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value)
            Adaptador.Fill(dtTabla_items_venta)
        End Using

    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        dtVentas_remitos_items.Rows.Clear()

        If dg2.Rows.Count = 0 Then Exit Sub

        If e.RowIndex >= dg2.Rows.Count Then Exit Sub

        Dim stSQL As String
        ' Filters T on both family and item code, ordering by FECHA and then F_ALTA for rows with
        ' equal dates.
        stSQL = "SELECT * " & _
                "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T " & _
                "WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA" & _
                " AND CODIGO = @CODIGO" & _
                " ORDER BY FECHA, F_ALTA"

        Using Adaptador As New SqlClient.SqlDataAdapter(stSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", dg2.Rows(e.RowIndex).Cells("dgc2Codigo_familia").Value)
            Adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
            Adaptador.Fill(dtVentas_remitos_items)

            ' The count is shown only after a successful fill.
            RegistrosToolStripStatusLabel2.Text = dtVentas_remitos_items.Rows.Count & " REGISTROS"
        End Using

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
