' A three-level drill-down form over a caller-supplied sales subquery: on load it lists the
' families checked in lv, entering a family row lists its items with summed quantities, and
' entering an item row lists that item's individual rows. All three queries wrap
' PARAMETRO_SUBCONSULTA_SQL as a derived table. The family grid and the item grid share ds, and
' the item grid's detail query relies on codigo_familia_actual, which the family grid's row
' handler sets.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_remitos_por_item_familia
    ''' <summary>
    ''' Must be set before the form loads, together with lv, because Load reads both.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    ''' <summary>
    ''' For each checked item, the family code is read from its second subitem (index 1).
    ''' </summary>
    Public lv As ListView
    Public ds As DataSetListados_movimientos_ventas_remitos_por_item = New DataSetListados_movimientos_ventas_remitos_por_item
    ''' <summary>
    ''' Stays Nothing until a family row is first entered; until then dg2_RowEnter does nothing.
    ''' </summary>
    Private codigo_familia_actual As String


    Public Sub New()


        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim dgcs As New DataGridViewCellStyle()
        ' The quantity column in dg2 is right-aligned and uses the format from FORMATO_CANTIDAD.
        dgcs.Alignment = DataGridViewContentAlignment.MiddleRight
        dgcs.Format = FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = dgcs


    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Cargar las familias de ítem seleccionadas
        Dim lvi As ListViewItem
        ' One query runs per checked family, and each Fill appends to TABLA_FAMILIAS_ITEMS. Three
        ' checked families give at most three rows; a family absent from the subquery adds none.
        For Each lvi In lv.CheckedItems

            Dim SQL As String = "SELECT CODIGO_FAMILIA AS CODIGO, DESCRIPCION_FAMILIA AS DESCRIPCION FROM (" + PARAMETRO_SUBCONSULTA_SQL + ") AS VENTAS_REMITOS WHERE  CODIGO_FAMILIA = @CODIGO_FAMILIA GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA"
            Using dad As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", lvi.SubItems.Item(1).Text)
                dad.Fill(ds.TABLA_FAMILIAS_ITEMS)


            End Using
        Next

        Dim bs As BindingSource = New BindingSource
        bs.DataSource = ds.TABLA_FAMILIAS_ITEMS
        ' Sorting happens on the BindingSource because the rows come from separate queries with no
        ' common ORDER BY.
        bs.Sort = "DESCRIPCION"
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs

    End Sub


    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim SQL As String
        ' Fill appends, so the table is cleared first to show only the newly entered family's
        ' items.
        ds.TABLA_ITEMS_VENTA.Clear()

        If dg1.Rows.Count > 0 Then
            If e.RowIndex < dg1.Rows.Count Then
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    SQL = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEM_VENTA AS UNIDAD_MEDIDA, SUM(CANTIDAD) AS SUM_CANTIDAD FROM (" + PARAMETRO_SUBCONSULTA_SQL + _
                                ") AS SQL WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA ORDER BY DESCRIPCION_ITEM_VENTA"
                    Using dad As New SqlClient.SqlDataAdapter(SQL, cn)
                        ' The code is kept in a field so the detail query in dg2_RowEnter can
                        ' filter by the same family.
                        codigo_familia_actual = dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString
                        dad.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", codigo_familia_actual)
                        ' Quantities are summed per item, so an item with rows of 2 and 3 shows
                        ' SUM_CANTIDAD 5.
                        dad.Fill(ds.TABLA_ITEMS_VENTA)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = ds.TABLA_ITEMS_VENTA
                    End Using
                End Using
            End If
        End If
    End Sub


    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter

        Dim SQL As String
        If codigo_familia_actual IsNot Nothing Then
            If dg2.Rows.Count > 0 Then
                If e.RowIndex < dg2.Rows.Count Then
                    Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        SQL = "SELECT * FROM (" + PARAMETRO_SUBCONSULTA_SQL + _
                                ") AS T WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA AND CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"
                        Using dad As New SqlClient.SqlDataAdapter(SQL, cn)
                            ' The family is the one last entered in dg1, since dg1.CurrentRow may not have moved yet.
                            dad.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", codigo_familia_actual)
                            dad.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                            ' A fresh table on each entry replaces dg3's rows instead of adding to
                            ' them.
                            Dim dt As New DataTable
                            dad.Fill(dt)
                            dg3.AutoGenerateColumns = False
                            dg3.DataSource = dt
                            ' The label counts detail rows for the entered item only.
                            Me.RegistrosToolStripStatusLabel2.Text = dt.Rows.Count & " REGISTROS"
                        End Using
                    End Using
                Else
                    ' With an out-of-range row index or an empty item grid, dg3 is unbound so it
                    ' shows no rows from a previous item.
                    dg3.AutoGenerateColumns = False
                    dg3.DataSource = Nothing
                End If
            Else
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If

        End If
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
