' Shows a three-level drill-down of purchase movements: family totals in dg1, item totals of the
' selected family in dg2, and the individual movement rows of the selected item in dg3. Every
' query wraps the caller-supplied PARAMETRO_SQL_SUBCONSULTA as a derived table and keeps only rows
' with TIPO_CONCEPTO 1. Load fills dg1 and appends a TOTAL row. Entering a dg1 row stores its
' family code in codigo_familia_actual and loads dg2. Entering a dg2 row uses that stored code
' plus the item code to load dg3.
Imports Fenix_Datos_GT

''' <summary>
''' The caller must assign lv and PARAMETRO_SQL_SUBCONSULTA before the form loads, because Load
''' reads both straight away.
''' </summary>
Public Class frmListados_movimientos_compras_por_item_por_familia
    ''LISTA DE ITEMS SELECCIONADOS
    Public lv As ListView
    ''PARAMETROS DE ARMADO DE SUBCONSULTA
    Public PARAMETRO_SQL_SUBCONSULTA As String
    ''DATA SET PARA GENERAR LOS DATOS
    Dim ds As New DataSetListados_movimientos_compras_facturas_por_item
    ''CODIGO DE LA FAMILIA ELEGIDA EN EL GRID SUPERIOR
    Private codigo_familia_actual As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim dataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle
        ' Quantity and price columns of dg2 get right alignment and the application-wide number
        ' formats.
        dataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle4.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = dataGridViewCellStyle4

        Dim dataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle
        dataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle5.Format = mVariablesGlobales.FORMATO_PRECIO()
        Me.dgc2Precio_neto.DefaultCellStyle = dataGridViewCellStyle5
    End Sub


    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ''CARGO LA TABLA 1 DE FAMILIAS
        For I = 0 To Me.lv.CheckedItems.Count - 1
            Dim lvItem As ListViewItem = Me.lv.CheckedItems.Item(I)
            ' The subquery text is spliced in verbatim and must expose TIPO_CONCEPTO,
            ' CODIGO_FAMILIA, DESCRIPCION_FAMILIA, IMPORTE_NETO and IMPORTE_IVA; a family with no
            ' matching rows yields no row at all, because GROUP BY returns nothing on empty input.
            Dim sql_almacen_2 As String = "SELECT CODIGO_FAMILIA AS CODIGO, DESCRIPCION_FAMILIA AS DESCRIPCION, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL" & _
              " FROM (" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS SQL WHERE TIPO_CONCEPTO = " & CStr(CByte(1)) & " AND CODIGO_FAMILIA = @CODIGO_FAMILIA GROUP BY CODIGO_FAMILIA, DESCRIPCION_FAMILIA"

            Using da_almacen As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql_almacen_2, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The family code is read from the second column (SubItems index 1) of the checked
                ' list entry.
                da_almacen.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", lvItem.SubItems.Item(1).Text)
                ' Each Fill appends to the same table, accumulating one row per family that had
                ' movements.
                da_almacen.Fill(ds.TABLA_FAMILIAS_ITEMS)
            End Using
        Next
        ''AGREGO EL TOTAL
        Dim _suma_neto As Decimal = 0
        Dim _suma_iva As Decimal = 0
        Dim _suma_total As Decimal = 0

        ' The sums run before the TOTAL row exists, so it is not counted in itself.
        For Each item As DataSetListados_movimientos_compras_facturas_por_item.TABLA_FAMILIAS_ITEMSRow In ds.TABLA_FAMILIAS_ITEMS
            _suma_neto += item.SUM_IMPORTE_NETO
            _suma_iva += item.SUM_IMPORTE_IVA
            _suma_total += item.SUM_IMPORTE_TOTAL
        Next
        Dim _row_nuevo As DataSetListados_movimientos_compras_facturas_por_item.TABLA_FAMILIAS_ITEMSRow
        ' Worked example: two families with net 100 and 50 give a TOTAL row with net 150. With no
        ' families the TOTAL row still appears, holding zeros.
        _row_nuevo = ds.TABLA_FAMILIAS_ITEMS.NewTABLA_FAMILIAS_ITEMSRow
        _row_nuevo.CODIGO = 0
        _row_nuevo.DESCRIPCION = "TOTAL"
        _row_nuevo.SUM_IMPORTE_NETO = _suma_neto
        _row_nuevo.SUM_IMPORTE_IVA = _suma_iva
        _row_nuevo.SUM_IMPORTE_TOTAL = _suma_total
        ds.TABLA_FAMILIAS_ITEMS.AddTABLA_FAMILIAS_ITEMSRow(_row_nuevo)

        '' LLENO LA TABLA
        Dim bindingSource1 As New BindingSource()
        bindingSource1.DataSource = ds.TABLA_FAMILIAS_ITEMS
        Me.dg1.DataSource = bindingSource1
        For Each colum As DataGridViewColumn In Me.dg1.Columns
            ' Sorting is disabled so the TOTAL row stays last, which both the colouring below and
            ' dg1_RowEnter rely on.
            colum.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        ' Selecting the first row fires dg1_RowEnter, which loads dg2 for that family.
        Me.dg1.CurrentCell = Me.dg1.Rows(0).Cells(0)


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Me.ds.TABLA_ITEMS_VENTA.Clear()
        ' A single row means only TOTAL exists, so both detail grids are emptied.
        If dg1.Rows.Count > 1 Then
            ' Verificar que el datagrid no este vacío y que el indice sea menor al final del datagrid
            If e.RowIndex < dg1.Rows.Count - 1 Then

                ''OBTENGO EL CODIGO DE FAMILIA
                Dim _REGISTRO As String = dg1.Rows(e.RowIndex).Cells("dgc1Codigo_familia").Value.ToString
                ' Stored for dg2_RowEnter, which only receives the dg2 row and needs the family to
                ' filter by.
                Me.codigo_familia_actual = _REGISTRO
                ''GENERO LA CONSULTA
                Dim sql_concepto As String = "SELECT CODIGO, DESCRIPCION_ITEM AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                  "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL " & _
                  "FROM (" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS SQL WHERE TIPO_CONCEPTO = " & CStr(CByte(1)) & " AND CODIGO_FAMILIA = @CODIGO_FAMILIA GROUP BY CODIGO, DESCRIPCION_ITEM, UNIDAD_MEDIDA_ITEMS ORDER BY DESCRIPCION_ITEM"

                ''EJECUTO LA CONSULTA
                Using da_concepto As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql_concepto, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da_concepto.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", _REGISTRO)
                    Dim dt_concepto As DataTable = New DataTable
                    da_concepto.Fill(dt_concepto)
                    ''CARGO EN EL GRID
                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared first because binding dg2 fires dg2_RowEnter, which refills
                    ' dg3 for the new family's first item.
                    dg3.DataSource = Nothing
                    dg2.DataSource = dt_concepto
                End Using
            Else
                ' The TOTAL row has no items of its own, so entering it empties both detail grids.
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
            Exit Sub
        End If
    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' RowEnter can fire while dg2 is binding, before dg1 has a current row. The family code is
        ' taken from the family row last entered in dg1.
        If Me.codigo_familia_actual Is Nothing Then Exit Sub
        ''SI ESTOY PARADO EN UN ITEM LLENADOS EL GRID INFERIOR
        If dg2.Rows.Count > 0 Then
            ' Reached only once a family has been entered, since codigo_familia_actual starts out
            ' Nothing.
            Dim dt_item As New DataTable
            ''OBTENGO EL CODIGO DE ITEM
            Dim _codigo_item As String = dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString
            ''GENERO LA CONSULTA
            Dim sql_item As String = "SELECT * " & _
              "FROM (" & Me.PARAMETRO_SQL_SUBCONSULTA & ") AS SQL WHERE TIPO_CONCEPTO = " & CStr(CByte(1)) & " AND CODIGO_FAMILIA = @CODIGO_FAMILIA AND CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

            ''EJECUTO LA CONSULTA
            Using da_item As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql_item, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' Filtering by both family and item restricts the rows to the family currently
                ' shown in dg2.
                da_item.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", Me.codigo_familia_actual)
                da_item.SelectCommand.Parameters.AddWithValue("@CODIGO", _codigo_item)
                da_item.Fill(dt_item)
            End Using
            ''CARGO EN EL GRID
            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = dt_item
            Exit Sub
        Else
            ' With no items listed, dg3 is emptied so it cannot show rows from a previous family.
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closing only disposes the form; the dataset and lists are not shared elsewhere in this code.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
