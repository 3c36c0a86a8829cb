' Builds a three-level drill-down of sales for the business units checked in lv, all taken from
' the caller's PARAMETRO_SQL_SUBCONSULTA wrapped as a derived table. On load, dg1 gets one total
' row per unit plus a TOTAL row. Entering a unit row fills dg2 with that unit's item totals, and
' entering an item row fills dg3 with its individual movements. The caller must set lv and
' PARAMETRO_SQL_SUBCONSULTA before the form loads. dg1_RowEnter stores the entered unit in
' numero_unidad_negocio_actual, and dg2_RowEnter reads it, so item lookups follow the last unit
' entered in dg1.
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_por_item_por_unidad_negocio
    ''' <summary>
    ''' Load reads the text of subitem 1 of each checked item as the business unit number.
    ''' </summary>
    Public lv As ListView
    Public PARAMETRO_SQL_SUBCONSULTA As String
    Dim ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Holds the raw dg1 cell value for the unit whose items dg2 shows, and stays Nothing until dg1
    ''' enters a unit row.
    ''' </summary>
    Private numero_unidad_negocio_actual As Object

    Public Sub New()
        InitializeComponent()

        ' Quantity and price get separate styles so that each column keeps its own global format,
        ' both right-aligned.
        Dim dgvcs As New DataGridViewCellStyle
        Dim dgvcs2 As New DataGridViewCellStyle

        dgvcs.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvcs.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD

        dgc2Cantidad.DefaultCellStyle = dgvcs

        dgvcs2.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvcs2.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO

        dgc2Precio_neto.DefaultCellStyle = dgvcs2
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor
        Dim IMPORTE_NETO_TOTAL As Decimal
        Dim IMPORTE_iva_TOTAL As Decimal
        Dim IMPORTE_IMPUESTOS_TOTAL As Decimal
        Dim IMPORTE_TOTAL_TOTAL As Decimal

        Dim lvi As ListViewItem
        Dim sSQL As String

        ' Each checked unit runs its own query and appends to the same table, so dg1 lists units
        ' in checked order. With nothing checked, dg1 ends up with only a zero TOTAL row.
        For i = 0 To lv.CheckedItems.Count - 1
            lvi = lv.CheckedItems(i)

            ' The caller's query is wrapped as a derived table, so SQL Server will reject it if it
            ' has an ORDER BY without TOP. A unit with no matching rows returns no row here and is
            ' left out of dg1. A row where net, VAT or taxes is NULL still adds its other amounts
            ' to SUM_IMPORTE_TOTAL, as in the other sums.
            sSQL = "SELECT " & _
                    "NUMERO_UNIDAD_NEGOCIO AS NUMERO, " & _
                    "DESCRIPCION_UNIDAD_NEGOCIO AS DESCRIPCION, " & _
                    "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                    "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                    "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                    "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                    "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                    "WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO " & _
                    "GROUP BY NUMERO_UNIDAD_NEGOCIO, DESCRIPCION_UNIDAD_NEGOCIO"

            Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' AddWithValue infers the parameter type from the String it is given.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", lvi.SubItems(1).Text)
                da.Fill(ds.TABLA_UNIDADES_NEGOCIO)
            End Using
        Next

        IMPORTE_NETO_TOTAL = 0
        IMPORTE_iva_TOTAL = 0
        IMPORTE_IMPUESTOS_TOTAL = 0
        IMPORTE_TOTAL_TOTAL = 0

        ' The sums run before the TOTAL row is added, so the total never counts itself. Example:
        ' units with net 100 and 250 give a TOTAL net of 350.
        For Each r As DataSetListados_movimientos_ventas_por_item_registros.TABLA_UNIDADES_NEGOCIORow In ds.TABLA_UNIDADES_NEGOCIO
            IMPORTE_NETO_TOTAL += r.SUM_IMPORTE_NETO
            IMPORTE_iva_TOTAL += r.SUM_IMPORTE_IVA
            IMPORTE_IMPUESTOS_TOTAL += r.SUM_IMPORTE_IMPUESTOS
            IMPORTE_TOTAL_TOTAL += r.SUM_IMPORTE_TOTAL
        Next

        '----------------------------------------------------------------
        'TOTAL
        '----------------------------------------------------------------
        Dim NewRowTotal As DataSetListados_movimientos_ventas_por_item_registros.TABLA_UNIDADES_NEGOCIORow
        NewRowTotal = ds.TABLA_UNIDADES_NEGOCIO.NewTABLA_UNIDADES_NEGOCIORow

        ' The TOTAL row is told apart by being last, not by this 0. Its NUMERO 0 is never used to
        ' query items, because dg1_RowEnter skips the last row.
        NewRowTotal.NUMERO = 0
        NewRowTotal.DESCRIPCION = "TOTAL"
        NewRowTotal.SUM_IMPORTE_NETO = IMPORTE_NETO_TOTAL
        NewRowTotal.SUM_IMPORTE_IVA = IMPORTE_iva_TOTAL
        NewRowTotal.SUM_IMPORTE_IMPUESTOS = IMPORTE_IMPUESTOS_TOTAL
        NewRowTotal.SUM_IMPORTE_TOTAL = IMPORTE_TOTAL_TOTAL
        ds.TABLA_UNIDADES_NEGOCIO.AddTABLA_UNIDADES_NEGOCIORow(NewRowTotal)

        Dim bs As New BindingSource
        bs.DataSource = ds.TABLA_UNIDADES_NEGOCIO

        dg1.DataSource = bs

        ' Sorting is turned off so the TOTAL row stays last, which the colouring below and
        ' dg1_RowEnter both rely on.
        For Each dgc As DataGridViewColumn In dg1.Columns
            dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Makes the first row current so that the detail grids follow the first unit, or stay
        ' empty when only the TOTAL row exists.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Cursor = Cursors.Default
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim sSQL As String

        ds.TABLA_ITEMS_VENTA.Clear()

        ' Only non-last rows are queried. Example: three units plus TOTAL make Count 4, so indices
        ' 0 to 2 load items and index 3 clears dg2 and dg3. Count 1 means only the TOTAL row is
        ' present.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                sSQL = "SELECT " & _
                        "CODIGO, " & _
                        "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                        "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                        "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                        "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                        "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                        "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                        "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                        "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                        "WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO " & _
                        "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS " & _
                        "ORDER BY DESCRIPCION_ITEM_VENTA"

                Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Stored before the query so that dg2_RowEnter filters movements by this same
                    ' unit.
                    numero_unidad_negocio_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", numero_unidad_negocio_actual)

                    Dim dt As New DataTable

                    da.Fill(dt)

                    ' With column generation off, only the designed columns show, bound through
                    ' their DataPropertyName.
                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared because its movements belonged to an item of the previously
                    ' entered unit.
                    dg3.DataSource = Nothing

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

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' When dg2 has no rows, there is no item to drill into, so dg3 is cleared.
        If dg2.Rows.Count > 0 Then
            Dim dt As New DataTable

            Dim sSQL As String

            ' An ORDER BY is allowed here because it sits on the outer query. Movements are listed
            ' by date, then by the number and voucher-type columns.
            sSQL = "SELECT * FROM (" & PARAMETRO_SQL_SUBCONSULTA & ")" & _
                    " AS SQL WHERE NUMERO_UNIDAD_NEGOCIO = @NUMERO_UNIDAD_NEGOCIO" & _
                    " AND CODIGO = @CODIGO" & _
                    " ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

            Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The unit is the one kept when dg1 entered its row, whose items dg2 shows.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_UNIDAD_NEGOCIO", numero_unidad_negocio_actual)
                ' The item code is sent as text, taken from the row that was just entered in dg2.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                da.Fill(dt)
            End Using

            dg3.AutoGenerateColumns = False
            dg3.DataSource = dt
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes the form. The data lives in the form's own dataset and tables, so nothing persists
    ''' after closing.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub
End Class
