' Lists internal delivery-note movements for the customers checked in a caller's list view, as a
' three-level drill-down. The caller must set lv and PARAMETRO_CONSULTA_SQL before the form loads,
' because every query wraps that SQL text as a derived table. Load fills dg1 with one amount per
' customer plus a final TOTAL row. Entering a customer row in dg1 loads that customer's items into
' dg2 and keeps the customer number in NUMERO_CLIENTE_ACTUAL. Entering an item row in dg2 then
' loads that customer's movements for the item into dg3.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_remitos_internos_por_item_por_cliente
    Inherits System.Windows.Forms.Form

    Public lv As ListView
    Public PARAMETRO_CONSULTA_SQL As String
    ''' <summary>
    ''' Typed dataset whose TABLA_CLIENTES table receives one row per checked customer that has
    ''' movements, followed by the TOTAL row.
    ''' </summary>
    Private ds As New DataSetListados_movimientos_remitos_internos_por_item
    ''' <summary>
    ''' Written by dg1_RowEnter and read by dg2_RowEnter, so item details always refer to the
    ''' customer last entered in dg1.
    ''' </summary>
    Private NUMERO_CLIENTE_ACTUAL As String

    Public Sub New()

        InitializeComponent()

        ' The display formats for quantity and net price come from shared global settings, so
        ' every listing shows numbers the same way.
        Dim d1 As New DataGridViewCellStyle

        d1.Alignment = DataGridViewContentAlignment.MiddleRight
        d1.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = d1

        Dim d2 As New DataGridViewCellStyle

        d2.Alignment = DataGridViewContentAlignment.MiddleRight
        d2.Format = mVariablesGlobales.FORMATO_PRECIO()
        dgc2Precio_neto.DefaultCellStyle = d2

    End Sub

    ''' <summary>
    ''' Runs one aggregate query per checked customer, appending the results into ds.TABLA_CLIENTES.
    ''' A customer with no matching movements yields no group and therefore no row.
    ''' </summary>
    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        For i As Integer = 0 To lv.CheckedItems.Count - 1 Step 1
            Dim lvi As ListViewItem = lv.CheckedItems(i)

            Dim c As String = "SELECT NUMERO_CLIENTE AS NUMERO, " & _
                                "NOMBRE, " & _
                                "ISNULL(SUM(CANTIDAD * PRECIO_NETO_COMPRA), 0) AS SUM_IMPORTE_TOTAL " & _
                              "FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL " & _
                              "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE " & _
                              "GROUP BY NUMERO_CLIENTE, " & _
                                       "NOMBRE"

            Using da As New SqlClient.SqlDataAdapter(c, mDB.CADENA_CONEXION_SQLSERVER)

                ' The second subitem of each checked item holds the customer number.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", lvi.SubItems.Item(1).Text)

                da.Fill(ds.TABLA_CLIENTES)

            End Using

        Next

        '*********************************************************************************************
        'Agrego el renglón del total general del importe
        '*********************************************************************************************
        Dim SUM_IMPORTE_TOTAL As Decimal = 0

        ' Adds up the per-customer amounts before the TOTAL row exists, so the total is not
        ' counted in itself; for example, amounts 100 and 250 give a TOTAL of 350.
        For Each r1 As DataSetListados_movimientos_remitos_internos_por_item.TABLA_CLIENTESRow In ds.TABLA_CLIENTES.Rows
            SUM_IMPORTE_TOTAL += r1.SUM_IMPORTE_TOTAL
        Next

        Dim iTABLA As DataSetListados_movimientos_remitos_internos_por_item.TABLA_CLIENTESRow = ds.TABLA_CLIENTES.NewTABLA_CLIENTESRow

        ' The number 0 and the name TOTAL mark the summary row, which always goes last in the
        ' table.
        iTABLA.NUMERO = 0
        iTABLA.NOMBRE = "TOTAL"
        iTABLA.SUM_IMPORTE_TOTAL = SUM_IMPORTE_TOTAL

        ds.TABLA_CLIENTES.AddTABLA_CLIENTESRow(iTABLA)

        '*********************************************************************************************
        'Cargo el grid con un bindingsource, recorro las columnas y suspendo el sort 
        'de columnas, coloreo la última línea que corresponde al TOTAL GENERAL
        'y selecciono la primera
        '*********************************************************************************************
        Dim bsTABLA As New BindingSource

        bsTABLA.DataSource = ds.TABLA_CLIENTES
        dg1.DataSource = bsTABLA

        For Each c1 As DataGridViewColumn In dg1.Columns
            ' Sorting is disabled so the TOTAL row stays last, where the colouring below and the
            ' RowEnter handler expect it.
            c1.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Setting the current cell to the first row raises dg1_RowEnter, which loads that row's
        ' items; with no customers, the first row is the TOTAL row.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A count of 1 means only the TOTAL row exists, so there is nothing to drill into.
        If dg1.Rows.Count > 1 Then

            ' Only the last index is the TOTAL row; for example, with 3 customers Rows.Count is 4,
            ' indices 0 to 2 load items, and index 3 clears the detail grids.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim c As String = "SELECT CODIGO, " & _
                                  "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                                  "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                                  "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                                  "ISNULL(SUM(CANTIDAD * PRECIO_NETO_COMPRA), 0) AS SUM_IMPORTE_TOTAL " & _
                                  "FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL " & _
                                  "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE " & _
                                  "GROUP BY CODIGO, " & _
                                  "DESCRIPCION_ITEM_VENTA, " & _
                                  "UNIDAD_MEDIDA_ITEMS " & _
                                  "ORDER BY DESCRIPCION_ITEM_VENTA"


                Using da As New SqlClient.SqlDataAdapter(c, mDB.CADENA_CONEXION_SQLSERVER)

                    NUMERO_CLIENTE_ACTUAL = dg1.Rows.Item(e.RowIndex).Cells("dgc1Numero_cliente").Value.ToString
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", NUMERO_CLIENTE_ACTUAL)

                    Dim dt As New DataTable

                    da.Fill(dt)

                    ' dg3 is cleared before dg2 is rebound, so no movements from the previous
                    ' customer remain visible while the new items load.
                    dg3.DataSource = Nothing

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dt

                End Using

            Else

                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing

                Exit Sub

            End If

        Else

            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Loads the individual movements for the entered item, ordered by date and then by the two
    ''' document numbers.
    ''' </summary>
    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter

        ' When dg2 has no rows, dg3 is emptied instead.
        If dg2.Rows.Count > 0 Then

            Dim dt As New DataTable

            Dim s As String = "SELECT * " & _
                              "FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL " & _
                              "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE AND " & _
                                    "CODIGO = @CODIGO " & _
                              "ORDER BY FECHA, NUMERO1, NUMERO2"

            Using da As New SqlClient.SqlDataAdapter(s, mDB.CADENA_CONEXION_SQLSERVER)

                ' Uses the customer last entered in dg1, since dg2 only holds items for that customer.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", NUMERO_CLIENTE_ACTUAL)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows.Item(e.RowIndex).Cells("dgc2Codigo").Value.ToString)

                da.Fill(dt)

                dg3.AutoGenerateColumns = False
                dg3.DataSource = dt

            End Using

        Else

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Close()

    End Sub

End Class
