' Shows purchase movements per item on two grids. The top grid groups rows from the caller's SQL,
' filtered to TIPO_CONCEPTO 1, into per-item sums and adds a coloured totals row at the end.
' Entering an item row loads that item's individual movements into the lower grid.
' PARAMETRO_SQL_CONSULTA must be assigned before the form loads, because both the Load and
' RowEnter handlers embed it as a derived table.
Imports System.Data.SqlClient
Public Class frmListados_movimientos_compras_por_item_no_agrupado_pantalla

    ''' <summary>
    ''' Inserted verbatim as a subquery, so it must be a complete SELECT exposing every column the
    ''' two queries below reference.
    ''' </summary>
    Public PARAMETRO_SQL_CONSULTA As String

    Private ds As New DataSetListados_movimientos_compras_facturas_por_item

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim dgc2Cantidad_CellStyle As New System.Windows.Forms.DataGridViewCellStyle()
        dgc2Cantidad_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dgc2Cantidad_CellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = dgc2Cantidad_CellStyle
        Dim dgc2Precio_neto_CellStyle As New System.Windows.Forms.DataGridViewCellStyle()
        dgc2Precio_neto_CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dgc2Precio_neto_CellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO()
        Me.dgc2Precio_neto.DefaultCellStyle = dgc2Precio_neto_CellStyle
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' ISNULL turns empty sums into 0, so the typed SUM_IMPORTE_* properties read in the
            ' loop below never meet DBNull.
            Dim SQL_CONSULTA As String = "SELECT CODIGO, DESCRIPCION_ITEM AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL FROM (" & _
                                         Me.PARAMETRO_SQL_CONSULTA & _
                                         ") AS SQL WHERE TIPO_CONCEPTO = " & CStr(CByte(1)) & _
                                         " GROUP BY CODIGO, DESCRIPCION_ITEM, UNIDAD_MEDIDA_ITEMS" & _
                                         " ORDER BY DESCRIPCION_ITEM"
            Using dp As New SqlDataAdapter(SQL_CONSULTA, cn)
                dp.Fill(ds.TABLA_ITEMS_VENTA)
                dg1.AutoGenerateColumns = False
                dg1.DataSource = ds.TABLA_ITEMS_VENTA
            End Using
        End Using

        Dim TOTAL_NETO As Decimal = 0D
        Dim TOTAL_IVA As Decimal = 0D
        Dim TOTAL_TOTAL As Decimal = 0D

        ' Totals are summed before the totals row is added, so that row is not counted in itself.
        For Each r As DataSetListados_movimientos_compras_facturas_por_item.TABLA_ITEMS_VENTARow In ds.TABLA_ITEMS_VENTA
            TOTAL_NETO += r.SUM_IMPORTE_NETO
            TOTAL_IVA += r.SUM_IMPORTE_IVA
            TOTAL_TOTAL += r.SUM_IMPORTE_TOTAL
        Next

        Dim NuevaFila As DataSetListados_movimientos_compras_facturas_por_item.TABLA_ITEMS_VENTARow = ds.TABLA_ITEMS_VENTA.NewTABLA_ITEMS_VENTARow

        ' SUM_CANTIDAD is not assigned, so the totals row leaves the quantity column as DBNull.
        NuevaFila.CODIGO = ""
        NuevaFila.DESCRIPCION = "TOTAL"
        NuevaFila.UNIDAD_MEDIDA = ""
        NuevaFila.SUM_IMPORTE_NETO = TOTAL_NETO
        NuevaFila.SUM_IMPORTE_IVA = TOTAL_IVA
        NuevaFila.SUM_IMPORTE_TOTAL = TOTAL_TOTAL

        ds.TABLA_ITEMS_VENTA.AddTABLA_ITEMS_VENTARow(NuevaFila)

        ' Turning off sorting keeps the totals row last, which the colouring below and the
        ' last-row test in dg1_RowEnter depend on.
        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Making row 0 current lets RowEnter load the first item's detail; with no items, row 0 is
        ' the totals row and the detail stays empty.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' More than one row means at least one item row exists besides the totals row.
        If dg1.Rows.Count > 1 Then
            ' Only item rows load detail; the last row is the totals row, whose empty CODIGO would
            ' match nothing useful.
            If e.RowIndex < (dg1.Rows.Count - 1) Then
                Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim SQL_CONSULTA As String = _
                              "SELECT * FROM (" & _
                              Me.PARAMETRO_SQL_CONSULTA & _
                              ") AS SQL WHERE TIPO_CONCEPTO = " & CStr(CByte(1)) & _
                              " AND CODIGO = @CODIGO" & _
                              " ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                    Using dp As New SqlDataAdapter(SQL_CONSULTA, cn)
                        ' The code is sent as a parameter rather than concatenated, and Fill opens
                        ' and closes the connection itself, so no explicit Open is needed here.
                        dp.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString())
                        ' This local table shadows the form-level dataset; a fresh one is bound on
                        ' each row entry.
                        Dim ds As New DataTable
                        ds.Rows.Clear()
                        dp.Fill(ds)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = ds
                        RegistrosToolStripStatusLabel2.Text = CStr(ds.Rows.Count) & " registros"
                    End Using
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                RegistrosToolStripStatusLabel2.Text = CStr(0) & " registros"
            End If
        Else
            ' Unlike the totals-row branch, this one leaves the record-count label unchanged.
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
