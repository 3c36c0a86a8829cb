' Shows purchase totals per warehouse and lets the user drill down from a warehouse to its items
' and then to each item's movements. On load, one grouped query runs per checked entry in lv to
' fill ds.ALMACENES; a TOTAL row is appended, and the table is bound to dg1. Entering a dg1 row
' loads that warehouse's item sums into dg2 and stores the warehouse number in mNumeroAlmacen.
' Entering a dg2 row then uses that stored number to load the item's movements into dg3. Every
' query wraps PARAMETRO_CONSULTA_SQL as a derived table and keeps only purchase concepts.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_por_item_por_almacen

    ''' <summary>
    ''' Must be set before the form loads; each checked item's second column holds a warehouse
    ''' number that Short.Parse can read.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Must be set before load; its columns must include TIPO_CONCEPTO, NUMERO_ALMACEN,
    ''' DESCRIPCION_ALMACEN, IMPORTE_NETO, IMPORTE_IVA, CODIGO, DESCRIPCION_ITEM,
    ''' UNIDAD_MEDIDA_ITEMS, CANTIDAD, FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2.
    ''' </summary>
    Public PARAMETRO_CONSULTA_SQL As String

    Private ds As New DataSetListados_movimientos_compras_facturas_por_item
    ''' <summary>
    ''' Holds the dgc1Numero cell value from the last dg1 row entered, so that dg2_RowEnter can
    ''' filter by the same warehouse.
    ''' </summary>
    Private mNumeroAlmacen As Object

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim myFormatoCantidad As New DataGridViewCellStyle()
        ' The quantity and net price columns of dg2 are right-aligned and formatted with the
        ' shared formats.
        myFormatoCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        myFormatoCantidad.Format = FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = myFormatoCantidad

        Dim myFormatoPrecio As New DataGridViewCellStyle()
        myFormatoPrecio.Alignment = DataGridViewContentAlignment.MiddleRight
        myFormatoPrecio.Format = FORMATO_PRECIO()
        Me.dgc2Precio_neto.DefaultCellStyle = myFormatoPrecio

    End Sub

    Private Sub DataSetListados_movimientos_compras_facturas_por_item_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        Me.Cursor = Cursors.WaitCursor

        ' Each checked warehouse runs its own query, and the rows pile up in ds.ALMACENES. The
        ' GROUP BY returns no row for a warehouse with no purchases, so that warehouse is simply
        ' absent from the grid.
        For i = 0 To lv.CheckedItems.Count - 1

            With lv.CheckedItems.Item(i)

                Dim mySql = "SELECT 
                              NUMERO_ALMACEN AS NUMERO, 
                              DESCRIPCION_ALMACEN AS DESCRIPCION, 
                              ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, 
                              ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, 
                              ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL 
                              FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL 
                              WHERE 
                              TIPO_CONCEPTO = @TIPO_CONCEPTO AND 
                              NUMERO_ALMACEN = @NUMERO_ALMACEN 
                              GROUP BY 
                              NUMERO_ALMACEN, 
                              DESCRIPCION_ALMACEN"
                Using myDataAdapter As SqlDataAdapter = New SqlDataAdapter(mySql, CADENA_CONEXION_SQLSERVER())
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@TIPO_CONCEPTO", mTiposGeneral.TiposConceptoCompraENUM.COMPRA)
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", Short.Parse(.SubItems(1).Text))
                    myDataAdapter.Fill(ds.ALMACENES)
                End Using
            End With
        Next

        ' Totals are summed on the client over the rows already loaded. For example, warehouses
        ' with net 100 and 50 and VAT 21 and 10.5 give a TOTAL row of 150, 31.5 and 181.5.
        Dim myTotalNeto As Decimal = 0
        Dim myTotalIva As Decimal = 0
        Dim myTotalTotal As Decimal = 0
        For Each myRowSumatorio As DataSetListados_movimientos_compras_facturas_por_item.ALMACENESRow In ds.ALMACENES
            myTotalNeto += myRowSumatorio.SUM_IMPORTE_NETO
            myTotalIva += myRowSumatorio.SUM_IMPORTE_IVA
            myTotalTotal += myRowSumatorio.SUM_IMPORTE_TOTAL
        Next
        ' The TOTAL row has no NUMERO, and it is added last, so it is always the final row of dg1.
        Dim myRowTOTAL As DataSetListados_movimientos_compras_facturas_por_item.ALMACENESRow = ds.ALMACENES.NewALMACENESRow
        myRowTOTAL.DESCRIPCION = "TOTAL"
        myRowTOTAL.SUM_IMPORTE_NETO = myTotalNeto
        myRowTOTAL.SUM_IMPORTE_IVA = myTotalIva
        myRowTOTAL.SUM_IMPORTE_TOTAL = myTotalTotal
        ds.ALMACENES.AddALMACENESRow(myRowTOTAL)

        'enlazamos los datos
        Dim bsAlmacenes As New BindingSource
        bsAlmacenes.DataSource = ds.ALMACENES
        dg1.DataSource = bsAlmacenes
        ' Sorting is disabled so the TOTAL row cannot move away from the last position, which the
        ' styling below and dg1_RowEnter both depend on.
        For Each myColumn As DataGridViewColumn In dg1.Columns
            myColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' Moving to the first row raises RowEnter, which fills dg2. If no warehouse returned data,
        ' row 0 is the TOTAL row itself.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        'rellenamos el segundo datagrid de items
        If dg1.Rows.Count > 1 Then
            ' The last row is TOTAL, with no warehouse number, so entering it clears both detail
            ' grids instead of running a query.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim SQL = "SELECT 
                CODIGO,
                DESCRIPCION_ITEM AS DESCRIPCION, 
                UNIDAD_MEDIDA_ITEMS As UNIDAD_MEDIDA,
                ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, 
                ISNULL(SUM(IMPORTE_NETO), 0) As SUM_IMPORTE_NETO,
                ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, 
                ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) As SUM_IMPORTE_TOTAL
                FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL 
                WHERE 
                TIPO_CONCEPTO = @TIPO_CONCEPTO AND
                ISNULL(NUMERO_ALMACEN, 0) = @NUMERO_ALMACEN
                GROUP BY 
                CODIGO, 
                DESCRIPCION_ITEM, 
                UNIDAD_MEDIDA_ITEMS 
                ORDER BY 
                DESCRIPCION_ITEM"
                Using myDataAdapter As SqlDataAdapter = New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)
                    mNumeroAlmacen = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@TIPO_CONCEPTO", mTiposGeneral.TiposConceptoCompraENUM.COMPRA)
                    Dim dt As New DataTable
                    myDataAdapter.Fill(dt)
                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared because its movements belong to an item from the previously
                    ' selected warehouse.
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

    Private Sub dg2_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter
        If dg2.Rows.Count > 0 Then
            ' A negative index is treated like having no row, and dg3 is cleared.
            If e.RowIndex >= 0 Then
                Dim dt As New DataTable
                Dim SQL = "SELECT *
                FROM (" & PARAMETRO_CONSULTA_SQL & ") As SQL 
                WHERE 
                TIPO_CONCEPTO = @TIPO_CONCEPTO AND 
                ISNULL(NUMERO_ALMACEN, 0) = @NUMERO_ALMACEN AND 
                CODIGO = @CODIGO
                ORDER BY 
                FECHA, 
                NUMERO1, 
                TIPO_COMPROBANTE, 
                NUMERO2"
                Using myDataAdapter As SqlDataAdapter = New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER())
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@TIPO_CONCEPTO", mTiposGeneral.TiposConceptoCompraENUM.COMPRA)
                    ' The warehouse is the one kept when dg1 entered its row, because dg2
                    ' only holds items for that row.
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", mNumeroAlmacen)
                    ' The item code comes from dg2's dgc2Codigo cell. Together with the stored
                    ' warehouse, it narrows the query to one item's movements, ordered by date and
                    ' document numbers.
                    myDataAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)
                    myDataAdapter.Fill(dt)
                End Using
                dg3.AutoGenerateColumns = False
                dg3.DataSource = dt
            Else
                dg3.AutoGenerateColumns = False
                dg3.DataSource = Nothing
            End If
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
