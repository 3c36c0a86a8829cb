' Builds a three-level sales drill-down from a caller-supplied SQL subquery. On load, each checked
' entry in the caller's ListView yields net, VAT, tax and total sums for one voucher type, a TOTAL
' row is appended, and the result is bound to dg1. Entering a dg1 row loads per-item sums for that
' type into dg2, and entering a dg2 row loads the raw movements for that item and type into dg3.
' The caller must set lv and PARAMETRO_SQL_SUBCONSULTA before the form loads, since every query
' wraps that subquery text.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_por_item_por_tipo_comprobante

    ''' <summary>
    ''' Only its checked items are read, and the text of subitem 1 of each is used as the voucher
    ''' type value.
    ''' </summary>
    Public lv As ListView

    ''' <summary>
    ''' Embedded as a derived table named SQL in all three queries, so it must expose
    ''' TIPO_COMPROBANTE, CODIGO, FECHA, NUMERO1, NUMERO2, CANTIDAD, the three IMPORTE columns and
    ''' the description and unit columns used below.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    Dim ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Written by dg1_RowEnter and read by dg2_RowEnter, so dg3 queries use the type whose items
    ''' dg2 is showing.
    ''' </summary>
    Private tipo_comprobante_actual As String


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Dim dataGridViewCellStyle1 As New DataGridViewCellStyle()
        ' Right-aligned, using the global quantity and price formats, so numbers in dg2 line up.
        dataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle1.Format = mVariablesGlobales.FORMATO_CANTIDAD

        dgc2Cantidad.DefaultCellStyle = dataGridViewCellStyle1

        Dim dataGridViewCellStyle2 As New DataGridViewCellStyle()
        dataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle2.Format = mVariablesGlobales.FORMATO_PRECIO

        dgc2Precio_neto.DefaultCellStyle = dataGridViewCellStyle2

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        ' One query per checked type; each Fill appends into the same table, so rows follow the
        ' order of the checked items, and a type with no matching rows adds nothing because of the
        ' GROUP BY.
        For indice_listview_item As Integer = 0 To lv.CheckedItems.Count - 1 Step 1

            Dim item As ListViewItem = lv.CheckedItems(indice_listview_item)

            ' The inner ISNULLs stop one null part from blanking a row's total: net 100, VAT null
            ' and taxes 5 add 105 instead of null.
            Dim sql As String = "SELECT TIPO_COMPROBANTE AS TIPO, DESCRIPCION_CORTA_TIPO_COMPROBANTE AS DESCRIPCION, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL WHERE TIPO_COMPROBANTE = @TIPO_COMPROBANTE GROUP BY TIPO_COMPROBANTE, DESCRIPCION_CORTA_TIPO_COMPROBANTE"

            Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                da.SelectCommand.Parameters.AddWithValue("@TIPO_COMPROBANTE", item.SubItems(1).Text)
                da.Fill(ds.TABLA_TIPOS_COMPROBANTE)

            End Using

        Next

        'Armo Total
        Dim total_importe_neto As Decimal = 0
        Dim total_importe_iva As Decimal = 0
        Dim total_importe_impuestos As Decimal = 0
        Dim total_importe_total As Decimal = 0

        ' Summed before the total row is added, so the total does not count itself.
        For Each item In ds.TABLA_TIPOS_COMPROBANTE

            total_importe_neto = total_importe_neto + item.SUM_IMPORTE_NETO
            total_importe_iva = total_importe_iva + item.SUM_IMPORTE_IVA
            total_importe_impuestos = total_importe_impuestos + item.SUM_IMPORTE_IMPUESTOS
            total_importe_total = total_importe_total + item.SUM_IMPORTE_TOTAL

        Next

        Dim item_total As DataSetListados_movimientos_ventas_por_item_registros.TABLA_TIPOS_COMPROBANTERow
        item_total = ds.TABLA_TIPOS_COMPROBANTE.NewTABLA_TIPOS_COMPROBANTERow
        ' TIPO 0 only fills the column; the handlers find the total row by its last position, not
        ' by this value.
        item_total.TIPO = 0
        item_total.DESCRIPCION = "TOTAL"
        item_total.SUM_IMPORTE_NETO = total_importe_neto
        item_total.SUM_IMPORTE_IVA = total_importe_iva
        item_total.SUM_IMPORTE_IMPUESTOS = total_importe_impuestos
        item_total.SUM_IMPORTE_TOTAL = total_importe_total

        ds.TABLA_TIPOS_COMPROBANTE.AddTABLA_TIPOS_COMPROBANTERow(item_total)

        Dim bs As New BindingSource()
        bs.DataSource = ds.TABLA_TIPOS_COMPROBANTE

        dg1.DataSource = bs

        For Each columna As DataGridViewColumn In dg1.Columns
            columna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The total row is always last; with no checked items it is the only row, at index 0.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Making row 0 current raises dg1.RowEnter, which loads dg2 for the first type.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)


        Cursor = Cursors.Default

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ds.TABLA_ITEMS_VENTA.Clear()

        If dg1.Rows.Count > 1 Then

            ' The last row is the total, so entering it clears both detail grids; with three types
            ' plus total, Rows.Count is 4 and RowIndex 3 takes the Else branch.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim sql As String = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL WHERE TIPO_COMPROBANTE = @TIPO_COMPROBANTE GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS ORDER BY DESCRIPCION_ITEM_VENTA"

                Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    tipo_comprobante_actual = dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString()
                    da.SelectCommand.Parameters.AddWithValue("@TIPO_COMPROBANTE", tipo_comprobante_actual)

                    Dim dt As New DataTable
                    da.Fill(dt)

                    dg2.AutoGenerateColumns = False

                    ' dg3 is emptied before dg2 is rebound so movements of the previously selected
                    ' type are not left on screen.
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

            Dim dt As New DataTable
            ' Movements are listed by date, then by voucher numbers, for the selected item within
            ' the kept type.
            Dim sql As String = "SELECT * FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL WHERE TIPO_COMPROBANTE = @TIPO_COMPROBANTE AND CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

            Using da As New SqlClient.SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' The type is the one kept when dg1 entered its row, whose items dg2 holds.
                da.SelectCommand.Parameters.AddWithValue("@TIPO_COMPROBANTE", tipo_comprobante_actual)
                ' The item code comes from the dgc2Codigo cell of the row just entered.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString())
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
    ''' Closing the form ends the drill-down.
    ''' </summary>
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Close()
    End Sub

End Class
