' Shows a two-level report over a caller-supplied SQL query. On load the query is wrapped to group
' rows by item code, description and unit, summing quantity and quantity times net purchase price.
' Those groups fill the typed table behind the upper grid, followed by a highlighted TOTAL row.
' Entering an upper row reruns the same query filtered by that row's code and lists its movements
' in the lower grid.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmListados_movimientos_remitos_internos_por_item_no_agrupado_pantalla

    ''' <summary>
    ''' Must be assigned before the form loads, since both the Load and RowEnter handlers use it as
    ''' a derived table. It must return CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS,
    ''' CANTIDAD, PRECIO_NETO_COMPRA, FECHA, NUMERO1 and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    ''' <summary>
    ''' Filled once on load and kept as the upper grid's data source for the life of the form.
    ''' </summary>
    Private ds As New DataSetListados_movimientos_remitos_internos_por_item

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        'New DataGridViewCellStyle COLUMNA
        Dim nuevo_style_dgc2Cantidad As New DataGridViewCellStyle
        With nuevo_style_dgc2Cantidad
            'set alignment
            .Alignment = DataGridViewContentAlignment.MiddleRight
            'set the format
            .Format = FORMATO_CANTIDAD()

        End With
        'Assign the new cell style to the desired column
        Me.dgc2Cantidad.DefaultCellStyle = nuevo_style_dgc2Cantidad

        'New DataGridViewCellStyle COLUMNA
        Dim nuevo_style_dgc2Precio_neto As New DataGridViewCellStyle
        With nuevo_style_dgc2Precio_neto
            'set alignment
            .Alignment = DataGridViewContentAlignment.MiddleRight
            'set the format
            .Format = FORMATO_PRECIO()

        End With
        'Assign the new cell style to the desired column
        Me.dgc2Precio_neto.DefaultCellStyle = nuevo_style_dgc2Precio_neto


    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles Me.Load


        Using con As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            con.Open()

            Dim str As String

            ' ISNULL turns an all-null group sum into 0. For example, lines of 2 units at 10 and 3
            ' units at 5 give SUM_CANTIDAD 5 and SUM_IMPORTE_TOTAL 35.
            str = "SELECT CODIGO, " & _
                "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                "ISNULL(SUM(CANTIDAD * PRECIO_NETO_COMPRA), 0) AS SUM_IMPORTE_TOTAL " & _
                "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & _
                "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS " & _
                "ORDER BY DESCRIPCION_ITEM_VENTA"

            Using da As New SqlDataAdapter(str, con)

                da.Fill(ds.TABLA_ITEMS_VENTA)

                dg1.AutoGenerateColumns = False
                dg1.DataSource = ds.TABLA_ITEMS_VENTA

            End Using

        End Using


        'sumo el total
        Dim dblSumatoriaTotal As Decimal = 0
        ' The total is added up from the grouped rows before the TOTAL row is appended, so it is
        ' not counted twice.
        For Each row As DataSetListados_movimientos_remitos_internos_por_item.TABLA_ITEMS_VENTARow In ds.TABLA_ITEMS_VENTA
            dblSumatoriaTotal += row.SUM_IMPORTE_TOTAL
        Next

        '#Add total to datagridview
        Dim rowTotal As DataSetListados_movimientos_remitos_internos_por_item.TABLA_ITEMS_VENTARow
        rowTotal = ds.TABLA_ITEMS_VENTA.NewTABLA_ITEMS_VENTARow
        rowTotal.CODIGO = ""
        rowTotal.DESCRIPCION = "TOTAL"
        rowTotal.UNIDAD_MEDIDA = ""
        rowTotal.SUM_IMPORTE_TOTAL = dblSumatoriaTotal
        ds.TABLA_ITEMS_VENTA.AddTABLA_ITEMS_VENTARow(rowTotal)


        ' Sorting is disabled so the TOTAL row stays at the last index, where the colouring below
        ' and RowEnter expect it.
        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        'format total
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL


        ' Selecting the first row makes its movements appear in the lower grid straight away.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A single row means the query grouped nothing and only the TOTAL row exists, so there are
        ' no details to show.
        If dg1.Rows.Count > 1 Then

            ' The last index holds the TOTAL row, whose code is empty, so that row clears the
            ' lower grid instead.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                ' The connection is not opened here; Fill opens and closes it itself.
                Using con As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    Dim str As String

                    str = "SELECT * FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL WHERE CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, NUMERO2"

                    Using da As New SqlDataAdapter(str, con)

                        ' The code of the entered row is passed as a parameter to filter the
                        ' subquery to that single item.
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString)

                        Dim dt As New DataTable

                        dt.Rows.Clear()

                        da.Fill(dt)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dt
                        RegistrosToolStripStatusLabel2.Text = CStr(dt.Rows.Count) + " registros"

                    End Using

                End Using

            Else

                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing

            End If

        Else

            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

        End If


    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
