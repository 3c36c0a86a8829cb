' Shows sales totals per warehouse from a caller-supplied subquery, with two levels of drill-down.
' Load runs one grouped query per checked warehouse in lv, fills ds.TABLA_ALMACEN, and appends a
' TOTAL row for dg1. Entering a dg1 row loads that warehouse's sold items into dg2 and stores the
' warehouse number in mNumeroAlmacen. Entering a dg2 row then uses that stored number to load the
' item's movements into dg3. The caller must set lv and PARAMETRO_SQL_SUBCONSULTA before the form
' loads, because Load reads both.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_ventas_por_item_por_numero_almacen

    ''' <summary>
    ''' Load reads the warehouse number from the second subitem, SubItems(1), of each checked item.
    ''' </summary>
    Public lv As ListView

    ''' <summary>
    ''' Every query wraps this text as the derived table SQL. It must expose NUMERO_ALMACEN,
    ''' DESCRIPCION_ALMACEN, the three IMPORTE columns, CODIGO, DESCRIPCION_ITEM_VENTA,
    ''' UNIDAD_MEDIDA_ITEMS, CANTIDAD, FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String

    Private ds As DataSetListados_movimientos_ventas_por_item_registros = New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Written by dg1_RowEnter and read by dg2_RowEnter, so the movements always belong to the
    ''' warehouse whose items dg2 shows.
    ''' </summary>
    Private mNumeroAlmacen As String


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Dim DataGridViewCellStyle As New DataGridViewCellStyle
        ' Quantity and price columns are right-aligned and use the application's global number
        ' formats.
        DataGridViewCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = DataGridViewCellStyle

        Dim DataGridViewCellStyle2 As New DataGridViewCellStyle
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = mVariablesGlobales.FORMATO_PRECIO()
        dgc2Precio_neto.DefaultCellStyle = DataGridViewCellStyle2

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor

        Dim totalImporteNeto, totalImporteIVA, totalImporteImpuestos, totalImporteTotal As Decimal

        ' Each Fill appends to the same table. A checked warehouse with no matching rows adds
        ' nothing, because GROUP BY over no rows returns no rows.
        For Each lvItem As ListViewItem In lv.CheckedItems

            ' The inner ISNULLs keep one null amount from voiding a row's total. For example, net
            ' 100, IVA null and taxes 5 add 105 rather than nothing.
            Dim CONSULTA_SQL As String = "SELECT NUMERO_ALMACEN AS NUMERO, DESCRIPCION_ALMACEN AS DESCRIPCION, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " + _
                                         "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " + _
                                         "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " + _
                                         "FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " + _
                                         "WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN " + _
                                         "GROUP BY NUMERO_ALMACEN, DESCRIPCION_ALMACEN"

            Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(CONSULTA_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", lvItem.SubItems(1).Text)
                da.Fill(ds.TABLA_ALMACEN)
            End Using

        Next

        totalImporteNeto = 0
        totalImporteIVA = 0
        totalImporteImpuestos = 0
        totalImporteTotal = 0

        ' The sums are taken before the TOTAL row is added, so that row is not counted in itself.
        For Each rowTt As DataSetListados_movimientos_ventas_por_item_registros.TABLA_ALMACENRow In ds.TABLA_ALMACEN
            totalImporteNeto = totalImporteNeto + rowTt.SUM_IMPORTE_NETO
            totalImporteIVA = totalImporteIVA + rowTt.SUM_IMPORTE_IVA
            totalImporteImpuestos = totalImporteImpuestos + rowTt.SUM_IMPORTE_IMPUESTOS
            totalImporteTotal = totalImporteTotal + rowTt.SUM_IMPORTE_TOTAL
        Next

        Dim newRowTotal As DataSetListados_movimientos_ventas_por_item_registros.TABLA_ALMACENRow = ds.TABLA_ALMACEN.NewTABLA_ALMACENRow
        ' The TOTAL row is added last. For two warehouses with net amounts 100 and 250, it carries
        ' net 350. With no warehouse rows it is the only row, with all sums 0.
        newRowTotal.NUMERO = 0
        newRowTotal.DESCRIPCION = "TOTAL"
        newRowTotal.SUM_IMPORTE_NETO = totalImporteNeto
        newRowTotal.SUM_IMPORTE_IVA = totalImporteIVA
        newRowTotal.SUM_IMPORTE_IMPUESTOS = totalImporteImpuestos
        newRowTotal.SUM_IMPORTE_TOTAL = totalImporteTotal
        ds.TABLA_ALMACEN.AddTABLA_ALMACENRow(newRowTotal)

        Dim bs As BindingSource = New BindingSource
        bs.DataSource = ds.TABLA_ALMACEN
        dg1.DataSource = bs

        ' Sorting is disabled so the TOTAL row stays last. The colouring below and dg1_RowEnter
        ' both treat the last index as the total.
        For Each col As DataGridViewColumn In dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' This selects the first row, which is the TOTAL row when no warehouse returned data.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ds.TABLA_ITEMS_VENTA.Clear()

        ' A single row can only be the TOTAL row, so both detail grids are emptied.
        If dg1.Rows.Count = 1 Then

            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

        Else

            ' Every row before the last is a warehouse. The last row is TOTAL and has no items, so
            ' the else branch empties the details.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim CONSULTA_SQL As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " + _
                                             "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " + _
                                             "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " + _
                                             "FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " + _
                                             "WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN " + _
                                             "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS " + _
                                             "ORDER BY DESCRIPCION_ITEM_VENTA"

                Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(CONSULTA_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The number is stored before querying, because dg2_RowEnter later uses it as
                    ' its warehouse filter.
                    mNumeroAlmacen = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", mNumeroAlmacen)
                    Dim dt As DataTable = New DataTable
                    da.Fill(dt)
                    dg2.AutoGenerateColumns = False
                    ' dg3 is emptied before dg2 is rebound, so it never keeps movements of an item
                    ' from the previously entered warehouse.
                    dg3.DataSource = Nothing
                    dg2.DataSource = dt
                End Using

            Else

                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing

            End If

        End If

    End Sub

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter

        ' With no items in dg2 there is nothing to drill into, so dg3 is emptied.
        If dg2.Rows.Count > 0 Then

            Dim dt As DataTable = New DataTable

            ' All subquery columns are returned, ordered by date and then by the document number
            ' fields. dg3 does not generate columns and shows only its own bound columns.
            Dim CONSULTA_SQL As String = "SELECT * FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " + _
                                         "WHERE NUMERO_ALMACEN = @NUMERO_ALMACEN " + _
                                         "AND CODIGO = @CODIGO " + _
                                         "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

            Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(CONSULTA_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The warehouse is the one kept when dg1 entered its row, because dg2 only holds
                ' items for that row.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", mNumeroAlmacen)
                ' The item code comes from the dgc2Codigo cell of the entered row. Together with
                ' the stored warehouse, it narrows the movements to one item in one warehouse.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                da.Fill(dt)
                dg3.AutoGenerateColumns = False
                dg3.DataSource = dt
            End Using

        Else

            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

        End If

    End Sub

    ''' <summary>
    ''' The form only reads and displays query results, so closing it has nothing to save.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

End Class
