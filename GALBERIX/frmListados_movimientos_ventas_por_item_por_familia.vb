' Builds a drill-down sales report from the SQL text in PARAMETRO_SQL_SUBCONSULTA, which each
' query here wraps as a derived table named SQL. On load, dg1 gets one summary row per checked
' family in lv, followed by a computed TOTAL row. Entering a family row in dg1 fills dg2 with that
' family's per-item sums and keeps the family code in codigo_familia_actual. Entering an item row
' in dg2 fills dg3 with that item's source rows within that family. lv and
' PARAMETRO_SQL_SUBCONSULTA must be assigned before the form loads.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_por_item_por_familia

    ''' <summary>
    ''' Read only in Load: each checked item's SubItems(1) text is used as a family code.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Pasted verbatim into every query, so it must expose CODIGO_FAMILIA, DESCRIPCION_FAMILIA,
    ''' CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS, CANTIDAD, the three IMPORTE_ columns,
    ''' FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String

    Private ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Written by dg1_RowEnter and read by dg2_RowEnter, which links the detail grid to the
    ''' selected family.
    ''' </summary>
    Private codigo_familia_actual As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim ESTILO_COLUMNA_DGC_CANTIDAD As New DataGridViewCellStyle
        ' These styles apply to dg2's quantity and net price columns, using the formats from the
        ' global settings.
        ESTILO_COLUMNA_DGC_CANTIDAD.Alignment = DataGridViewContentAlignment.MiddleRight
        ESTILO_COLUMNA_DGC_CANTIDAD.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = ESTILO_COLUMNA_DGC_CANTIDAD

        Dim ESTILO_COLUMNA_DGC_PRECIO_NETO As New DataGridViewCellStyle
        ESTILO_COLUMNA_DGC_PRECIO_NETO.Alignment = DataGridViewContentAlignment.MiddleRight
        ESTILO_COLUMNA_DGC_PRECIO_NETO.Format = mVariablesGlobales.FORMATO_PRECIO()
        Me.dgc2Precio_neto.DefaultCellStyle = ESTILO_COLUMNA_DGC_PRECIO_NETO

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' One query runs per checked family. The WHERE and GROUP BY produce at most one row per
        ' family, and a family with no source rows adds nothing to the table.
        For ind As Integer = 0 To lv.CheckedItems.Count - 1
            Dim itm As ListViewItem = lv.CheckedItems(ind)

            ' A source row with any of the three amounts NULL still adds its other amounts to
            ' SUM_IMPORTE_TOTAL, as in the separate sums: net 100, IVA 21, taxes NULL gives 100
            ' and 21 and a total of 121.
            Dim SQL1 As String = "SELECT CODIGO_FAMILIA AS CODIGO, DESCRIPCION_FAMILIA AS DESCRIPCION, " & _
                                    "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                                    "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                                    "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                                    "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                                    "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                                    "WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA " & _
                                    "GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA"

            Using DA As New SqlClient.SqlDataAdapter(SQL1, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DA.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", itm.SubItems(1).Text)
                DA.Fill(ds.TABLA_FAMILIAS_ITEMS)
            End Using

        Next

        ' The grand totals add up the per-family sums already in the table. For example, net
        ' amounts of 100 and 250 give a TOTAL net of 350.
        Dim REGISTRO_TOTAL As DataSetListados_movimientos_ventas_por_item_registros.TABLA_FAMILIAS_ITEMSRow
        Dim TOTAL_NETO As Decimal = 0
        Dim TOTAL_IVA As Decimal = 0
        Dim TOTAL_IMPUESTOS As Decimal = 0
        Dim TOTAL As Decimal = 0

        For Each TFI As DataSetListados_movimientos_ventas_por_item_registros.TABLA_FAMILIAS_ITEMSRow In ds.TABLA_FAMILIAS_ITEMS
            TOTAL_NETO += TFI.SUM_IMPORTE_NETO
            TOTAL_IVA += TFI.SUM_IMPORTE_IVA
            TOTAL_IMPUESTOS += TFI.SUM_IMPORTE_IMPUESTOS
            TOTAL += TFI.SUM_IMPORTE_TOTAL
        Next

        REGISTRO_TOTAL = ds.TABLA_FAMILIAS_ITEMS.NewTABLA_FAMILIAS_ITEMSRow
        REGISTRO_TOTAL.CODIGO = 0
        REGISTRO_TOTAL.DESCRIPCION = "TOTAL"
        REGISTRO_TOTAL.SUM_IMPORTE_NETO = TOTAL_NETO
        REGISTRO_TOTAL.SUM_IMPORTE_IVA = TOTAL_IVA
        REGISTRO_TOTAL.SUM_IMPORTE_IMPUESTOS = TOTAL_IMPUESTOS
        REGISTRO_TOTAL.SUM_IMPORTE_TOTAL = TOTAL

        ' The TOTAL row is appended after every family row, so it is always the grid's last row.
        ' dg1_RowEnter identifies it by that position, not by its code.
        ds.TABLA_FAMILIAS_ITEMS.AddTABLA_FAMILIAS_ITEMSRow(REGISTRO_TOTAL)

        Dim BS As New BindingSource
        BS.DataSource = ds.TABLA_FAMILIAS_ITEMS

        dg1.DataSource = BS

        ' Sorting is turned off so the TOTAL row stays last, which the colouring below and the row
        ' checks in dg1_RowEnter depend on.
        For Each col As DataGridViewColumn In dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' When no family returned data, the only row is TOTAL, and it is still coloured.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Moving to the first row is what makes dg1_RowEnter load the first family's items.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ds.TABLA_ITEMS_VENTA.Clear()

        ' A grid with only the TOTAL row has no family to drill into, so both detail grids are
        ' emptied.
        If Not dg1.Rows.Count > 1 Then
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
            Exit Sub
        End If

        ' With three families, rows 0 to 2 are families and row 3 is TOTAL, so an index of 3 or
        ' more empties the detail grids.
        If e.RowIndex >= dg1.Rows.Count - 1 Then
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
            Exit Sub
        End If

        ' Produces one row per item code, description and unit within the family, sorted by
        ' description, with the same NULL handling as the family totals.
        Dim SQL As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                                    "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                                    "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                                    "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                                    "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                                    "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                                    "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                                    "WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA " & _
                                    "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS ORDER BY DESCRIPCION_ITEM_VENTA"

        Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The code comes from the row being entered, because RowEnter fires before that row
            ' becomes current.
            codigo_familia_actual = dg1.Rows(e.RowIndex).Cells("dgc1Codigo_familia").Value.ToString
            DA.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", codigo_familia_actual)
            Dim DT As New DataTable
            DA.Fill(DT)

            dg2.AutoGenerateColumns = False
            ' dg3 is emptied before dg2 gets the new table, so movements from the previous
            ' family's item are not left on screen.
            dg3.DataSource = Nothing

            dg2.DataSource = DT
        End Using

    End Sub

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' With no item rows, dg3 is cleared instead.
        If dg2.Rows.Count > 0 Then

            ' Returns every source column for the item, in date and document-number order.
            Dim SQL As String = "SELECT * " & _
                                    "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                                    "WHERE CODIGO_FAMILIA = @CODIGO_FAMILIA " & _
                                        "AND CODIGO = @CODIGO " & _
                                    "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
            Dim DT As New DataTable

            Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The family is the one kept when dg1 entered its row, so dg3 matches the family
                ' whose items dg2 shows.
                DA.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", codigo_familia_actual)
                ' The item code is taken from the dg2 row being entered.
                DA.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                DA.Fill(DT)
            End Using

            dg3.AutoGenerateColumns = False
            dg3.DataSource = DT
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
