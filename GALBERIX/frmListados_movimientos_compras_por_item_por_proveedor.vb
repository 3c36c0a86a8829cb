' Shows a three-level drill-down of purchases: totals per supplier, then totals per item for the
' chosen supplier, then the single movements of the chosen item. Before the form loads, the caller
' must set lv, whose checked items carry supplier numbers, and PARAMETRO_CONSULTA_SQL, which every
' query wraps as a derived table. Load fills dg1 with one row per supplier plus a final total row.
' Entering a dg1 row loads dg2 and stores the supplier in numero_proveedor_actual, which dg2's row
' handler reuses to load dg3.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_por_item_por_proveedor

    ''' <summary>
    ''' Supplied by the caller; the text of SubItems(1) of each checked item is used as a supplier
    ''' number.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Inserted verbatim as the subquery aliased SQL, so it must expose TIPO_CONCEPTO,
    ''' NUMERO_PROVEEDOR, CODIGO, the amount columns and the columns used for ordering.
    ''' </summary>
    Public PARAMETRO_CONSULTA_SQL As String

    Private ds As New DataSetListados_movimientos_compras_facturas_por_item()
    ''' <summary>
    ''' Written by dg1_RowEnter and read by dg2_RowEnter, so the movements in dg3 belong to the
    ''' supplier whose items dg2 shows.
    ''' </summary>
    Private numero_proveedor_actual As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim dc2 As New DataGridViewCellStyle
        ' Quantity and net price cells in dg2 are right-aligned, using the shared number formats.
        dc2.Alignment = DataGridViewContentAlignment.MiddleRight
        dc2.Format = FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = dc2

        Dim dc1 As New DataGridViewCellStyle
        dc1.Alignment = DataGridViewContentAlignment.MiddleRight
        dc1.Format = FORMATO_PRECIO()
        dgc2Precio_neto.DefaultCellStyle = dc1

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor

        Dim ssql As String

        ' Runs one query per checked supplier, and each query appends at most one grouped row; a
        ' supplier with no purchase rows adds nothing.
        For indice As Integer = 0 To lv.CheckedItems.Count - 1 Step 1
            With lv.CheckedItems(indice)
                ssql = "SELECT " & _
                            "NUMERO_PROVEEDOR AS NUMERO, " & _
                            "NOMBRE_PROVEEDOR AS NOMBRE, " & _
                            "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                            "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                            "ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL " & _
                        "FROM " & _
                        "(" & PARAMETRO_CONSULTA_SQL & ") AS SQL " & _
                        "WHERE " & _
                            "TIPO_CONCEPTO = " & FacturaItems.COMPRA & " AND " & _
                            "NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR " & _
                        "GROUP BY " & _
                            "NUMERO_PROVEEDOR, " & _
                            "NOMBRE_PROVEEDOR"

                Using adapter_sql As New SqlClient.SqlDataAdapter(ssql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The supplier number goes in as a parameter, so it is not concatenated into
                    ' the SQL text.
                    adapter_sql.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", .SubItems(1).Text)
                    adapter_sql.Fill(ds.TABLA_PROVEEDORES)
                End Using
            End With
        Next
        'TOTALES 
        Dim importeNeto As Decimal = 0
        Dim importeIVA As Decimal = 0
        Dim importeTotal As Decimal = 0

        ' The totals are summed before the total row is added, so that row is not counted in
        ' itself.
        For Each reg As DataSetListados_movimientos_compras_facturas_por_item.TABLA_PROVEEDORESRow In ds.TABLA_PROVEEDORES
            importeNeto += reg.SUM_IMPORTE_NETO
            importeIVA += reg.SUM_IMPORTE_IVA
            importeTotal += reg.SUM_IMPORTE_TOTAL
        Next

        ' The total row is appended last, with NUMERO 0. Example: suppliers with net amounts 100
        ' and 50 give a total net of 150. The RowEnter handler treats the last grid row as this
        ' total.
        Dim TotalesRow As DataSetListados_movimientos_compras_facturas_por_item.TABLA_PROVEEDORESRow = ds.TABLA_PROVEEDORES.NewTABLA_PROVEEDORESRow()
        TotalesRow.NUMERO = 0
        TotalesRow.NOMBRE = "TOTAL"
        TotalesRow.SUM_IMPORTE_NETO = importeNeto
        TotalesRow.SUM_IMPORTE_IVA = importeIVA
        TotalesRow.SUM_IMPORTE_TOTAL = importeTotal
        ds.TABLA_PROVEEDORES.AddTABLA_PROVEEDORESRow(TotalesRow)

        Dim b1 As New BindingSource()
        b1.DataSource = ds.TABLA_PROVEEDORES

        dg1.DataSource = b1
        For Each cln As DataGridViewColumn In dg1.Columns
            cln.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The last grid row is the total row, so it gets the distinct total colours.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' Makes the first row current; when no supplier matched, that row is the total row.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dg1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' A count of 1 means only the total row exists, so both detail grids are cleared.
        If dg1.Rows.Count > 1 Then 'POR EL TOTAL

            ' Any row before the last is a supplier; entering the last row (the total) clears the
            ' details.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim ssql As String = "SELECT " & _
                       "CODIGO, " & _
                        "DESCRIPCION_ITEM AS DESCRIPCION, " & _
                        "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                        "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                        "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                        "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                        "ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL " & _
                    "FROM " & _
                    "(" & PARAMETRO_CONSULTA_SQL & ") AS SQL " & _
                    "WHERE " & _
                        "TIPO_CONCEPTO = " & FacturaItems.COMPRA & " AND " & _
                        "NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR " & _
                    "GROUP BY " & _
                        "CODIGO, " & _
                        "DESCRIPCION_ITEM, " & _
                        "UNIDAD_MEDIDA_ITEMS " & _
                    "ORDER BY " & _
                        "DESCRIPCION_ITEM"

                Using ssql_adapter As New SqlClient.SqlDataAdapter(ssql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The value is kept for the later item-level query in dg2_RowEnter.
                    numero_proveedor_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString
                    ssql_adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor_actual)
                    Dim dt As New DataTable
                    ssql_adapter.Fill(dt)

                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared before dg2 is rebound, so movements from the previous
                    ' supplier do not stay visible if dg2 ends up empty.
                    dg3.DataSource = Nothing

                    dg2.DataSource = dt
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    Private Sub dg2_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' The movements are filtered by the stored supplier and the item code of the entered row,
        ' then ordered by date and document numbers.
        If dg2.Rows.Count > 0 Then
            Dim dt As New DataTable
            Dim ssql As String = "SELECT * " & _
            "FROM " & _
            "(" & PARAMETRO_CONSULTA_SQL & ") AS SQL " & _
            "WHERE " & _
                "TIPO_CONCEPTO = " & FacturaItems.COMPRA & " AND " & _
                "NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " & _
                "CODIGO = @CODIGO " & _
            "ORDER BY " & _
                "FECHA, " & _
                "NUMERO1, " & _
                "TIPO_COMPROBANTE, " & _
                "NUMERO2"

            Using sql_adapter As New SqlClient.SqlDataAdapter(ssql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sql_adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor_actual)
                sql_adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                sql_adapter.Fill(dt)
            End Using

            dg3.AutoGenerateColumns = False
            dg3.DataSource = dt

        Else
            ' With no items in dg2, no movements can be selected, so dg3 is emptied.
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes the form; the grids hold only data loaded by this form.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
