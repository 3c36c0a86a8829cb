' Shows sales per item, summed from a caller-supplied subquery, with a grand total row at the
' bottom, and lists the individual movements of whichever item row the user enters.
' PARAMETRO_SQL_SUBCONSULTA must be set before the form loads, because both the load handler and
' the row-enter handler wrap it as a derived table. That subquery must therefore return the item,
' unit and amount columns used for grouping, plus FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2 for
' the detail ordering. The upper grid is bound to a typed table whose last row is the computed
' total, and the lower grid is rebound on every row entry.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmListados_movimientos_ventas_por_item_no_agrupado_pantalla

    ''' <summary>
    ''' Concatenated into the SQL text of both queries as it stands, so it must be a complete SELECT
    ''' usable inside FROM ( ... ) AS SQL.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String

    Private ds As New DataSetListados_movimientos_ventas_por_item_registros

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim Estilo_NumeroEntero_2 As New DataGridViewCellStyle()
        ' Quantity and net price take their display formats from the global settings, so both
        ' grids follow the application-wide number formats.
        Estilo_NumeroEntero_2.Alignment = DataGridViewContentAlignment.MiddleRight
        Estilo_NumeroEntero_2.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = Estilo_NumeroEntero_2


        Dim Estilo_NumeroEntero_2_Precio As New DataGridViewCellStyle()
        Estilo_NumeroEntero_2_Precio.Alignment = DataGridViewContentAlignment.MiddleRight
        Estilo_NumeroEntero_2_Precio.Format = mVariablesGlobales.FORMATO_PRECIO()
        Me.dgc2Precio_neto.DefaultCellStyle = Estilo_NumeroEntero_2_Precio
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using Conex As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Conex.Open()

            Dim CadenaSQL As String

            ' ISNULL keeps an item with no non-null amounts at 0 rather than NULL. A row where any
            ' one of the three amounts is NULL still adds its other amounts to SUM_IMPORTE_TOTAL.
            ' For example, with net 100, VAT 21 and taxes NULL, the total is 121.
            CadenaSQL = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                              "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                              "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                              "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                              "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                              "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                              "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                              "FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " & _
                              "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS " & _
                              "ORDER BY DESCRIPCION_ITEM_VENTA"

            Using TablaAdapter As New SqlDataAdapter(CadenaSQL, Conex)
                TablaAdapter.Fill(ds.TABLA_ITEMS_VENTA)
                ' With automatic generation off, only the designer columns appear, matched to the
                ' aliased result columns through their data property names.
                dg1.AutoGenerateColumns = False
                dg1.DataSource = ds.TABLA_ITEMS_VENTA
            End Using
        End Using


        ' The totals are recomputed here in Decimal from the grouped rows; for example, items with
        ' quantities 3 and 5 give a total quantity of 8.
        Dim TOTAL_CANTIDAD As Decimal = 0
        Dim TOTAL_NETO As Decimal = 0
        Dim TOTAL_IMPUESTO_IVA As Decimal = 0
        Dim TOTAL_IMPUESTO_IMPUESTOS As Decimal = 0
        Dim TOTAL_TOTAL As Decimal = 0

        For Each r As DataSetListados_movimientos_ventas_por_item_registros.TABLA_ITEMS_VENTARow In ds.TABLA_ITEMS_VENTA
            TOTAL_CANTIDAD = TOTAL_CANTIDAD + r.SUM_CANTIDAD
            TOTAL_NETO = TOTAL_NETO + r.SUM_IMPORTE_NETO
            TOTAL_IMPUESTO_IVA = TOTAL_IMPUESTO_IVA + r.SUM_IMPORTE_IVA
            TOTAL_IMPUESTO_IMPUESTOS = TOTAL_IMPUESTO_IMPUESTOS + r.SUM_IMPORTE_IMPUESTOS
            TOTAL_TOTAL = TOTAL_TOTAL + r.SUM_IMPORTE_TOTAL
        Next

        Dim r_fila As DataSetListados_movimientos_ventas_por_item_registros.TABLA_ITEMS_VENTARow
        ' The row is added after binding, and it still shows because the grid reads the bound
        ' table; being added last and unsorted, it becomes the final grid row.
        r_fila = ds.TABLA_ITEMS_VENTA.NewTABLA_ITEMS_VENTARow()
        r_fila.CODIGO = ""
        r_fila.DESCRIPCION = "TOTAL"
        r_fila.UNIDAD_MEDIDA = ""
        r_fila.SUM_CANTIDAD = TOTAL_CANTIDAD
        r_fila.SUM_IMPORTE_NETO = TOTAL_NETO
        r_fila.SUM_IMPORTE_IVA = TOTAL_IMPUESTO_IVA
        r_fila.SUM_IMPORTE_IMPUESTOS = TOTAL_IMPUESTO_IMPUESTOS
        r_fila.SUM_IMPORTE_TOTAL = TOTAL_TOTAL
        ds.TABLA_ITEMS_VENTA.AddTABLA_ITEMS_VENTARow(r_fila)

        ' Disabling sorting keeps the total row at the bottom, which the colouring below and the
        ' last-row check in dg1_RowEnter both depend on.
        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        'color total
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL


        ' Making the first cell current raises RowEnter, so the detail grid is filled for the
        ' first item as soon as the form opens.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A count of 1 means only the total row exists, because the subquery returned no items.
        If dg1.Rows.Count > 1 Then
            ' The last row is the total row, whose empty code would match no movements, so the
            ' detail grid is cleared instead.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                ' The connection is not opened explicitly; Fill opens and closes it around the
                ' query.
                Using Conex As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim CadenaSQL As String

                    CadenaSQL = "SELECT * FROM (" + PARAMETRO_SQL_SUBCONSULTA + ") AS SQL " & _
                                  "WHERE CODIGO = @CODIGO " & _
                                  "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using TablaAdapter As New SqlDataAdapter(CadenaSQL, Conex)
                        ' The item code is passed as a parameter, unlike the subquery text, so the
                        ' code's value never becomes part of the SQL.
                        TablaAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString())

                        ' A new table is created on each row entry, so rows from the previous item
                        ' never mix with the new ones.
                        Dim dt As New DataTable
                        dt.Rows.Clear()

                        TablaAdapter.Fill(dt)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dt

                        RegistrosToolStripStatusLabel2.Text = dt.Rows.Count & " registros"

                    End Using

                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                RegistrosToolStripStatusLabel2.Text = CStr(0) & " registros"
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        ' Closing the form releases the grid bindings along with it.
        Me.Close()
    End Sub

End Class
