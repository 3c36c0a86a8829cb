' Summarises the rows of a caller-supplied query by CODIGO, keeping only TIPO_CONCEPTO = 2, and
' shows them in dg1 with a final TOTAL row. Selecting a data row in dg1 runs the same query again,
' filtered to that code, and lists its individual rows in dg2. PARAMETRO_SQL_CONSULTA must be
' assigned before the form loads, because both the Load and RowEnter handlers wrap it as a derived
' table.
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_compras_por_concepto_no_agrupado_pantalla

    ''' <summary>
    ''' Inserted verbatim as a subquery. It must expose CODIGO, DESCRIPCION_CONCEPTO, TIPO_CONCEPTO,
    ''' CANTIDAD, IMPORTE_NETO, IMPORTE_IVA, FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2, or the
    ''' SQL fails.
    ''' </summary>
    Public PARAMETRO_SQL_CONSULTA As String

    ''' <summary>
    ''' Typed table that receives the grouped rows plus the appended TOTAL row; dg1 is bound to it.
    ''' </summary>
    Private ds As New DataSetListados_movimientos_compras_facturas_por_item

    Public Sub New()
        MyBase.New()
        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Formats are applied after InitializeComponent, since the grid columns exist only from
        ' that point on.
        Dim dgvStyleCantidad As New DataGridViewCellStyle

        dgvStyleCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvStyleCantidad.Format = FORMATO_CANTIDAD()

        dgc2Cantidad.DefaultCellStyle = dgvStyleCantidad


        Dim dgvStylePrecio As New DataGridViewCellStyle


        dgvStylePrecio.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvStylePrecio.Format = FORMATO_PRECIO()

        dgc2Precio_neto.DefaultCellStyle = dgvStylePrecio
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bs As New BindingSource

        Using SQL_CONNECTION_LOCAL As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQL_CONNECTION_LOCAL.Open()

            ' ISNULL turns all-NULL groups into 0. Without it, reading the typed amount properties
            ' in the summing loop would throw on DBNull.
            Dim strSQL As String = "SELECT " & _
                                    "CODIGO AS ORDEN, " & _
                                    "CODIGO, " & _
                                    "DESCRIPCION_CONCEPTO AS DESCRIPCION, " & _
                                    "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                                    "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                                    "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                                    "ISNULL(SUM(IMPORTE_NETO + IMPORTE_IVA), 0) AS SUM_IMPORTE_TOTAL " & _
                                   "FROM (" & Me.PARAMETRO_SQL_CONSULTA & ") AS SQL " & _
                                   "WHERE TIPO_CONCEPTO = 2 " & _
                                   "GROUP BY CODIGO, DESCRIPCION_CONCEPTO " & _
                                   "ORDER BY CODIGO"

            Using objAdapter As New SqlClient.SqlDataAdapter(strSQL, SQL_CONNECTION_LOCAL)

                objAdapter.Fill(ds.TABLA_ITEMS_VENTA)

            End Using
        End Using

        ' Only the net, VAT and total amounts are accumulated. The quantity column of the TOTAL
        ' row is left unset.
        Dim TOTAL_NETO As Decimal = 0
        Dim TOTAL_IVA As Decimal = 0
        Dim TOTAL_TOTAL As Decimal = 0

        For Each R As DataSetListados_movimientos_compras_facturas_por_item.TABLA_ITEMS_VENTARow In ds.TABLA_ITEMS_VENTA

            TOTAL_NETO += R.SUM_IMPORTE_NETO
            TOTAL_IVA += R.SUM_IMPORTE_IVA
            TOTAL_TOTAL += R.SUM_IMPORTE_TOTAL

        Next

        ' For example, two concepts with net amounts 100 and 50 give a TOTAL row with net 150. The
        ' TOTAL row is added last and has an empty CODIGO.
        Dim nR As DataSetListados_movimientos_compras_facturas_por_item.TABLA_ITEMS_VENTARow = ds.TABLA_ITEMS_VENTA.NewTABLA_ITEMS_VENTARow

        nR.CODIGO = ""
        nR.DESCRIPCION = "TOTAL"
        nR.UNIDAD_MEDIDA = ""
        nR.SUM_IMPORTE_NETO = TOTAL_NETO
        nR.SUM_IMPORTE_IVA = TOTAL_IVA
        nR.SUM_IMPORTE_TOTAL = TOTAL_TOTAL
        ds.TABLA_ITEMS_VENTA.AddTABLA_ITEMS_VENTARow(nR)

        bs.DataSource = ds.TABLA_ITEMS_VENTA

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_ITEMS_VENTA

        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Colouring the last grid row depends on the TOTAL row being the final row of the bound
        ' table.
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Moving to row 0 raises RowEnter, which fills dg2 for the first concept. When there are
        ' no data rows, row 0 is the TOTAL row, so dg2 is cleared instead.
        dg1.CurrentCell = dg1.Rows.Item(0).Cells(0)

    End Sub

    ''' <summary>
    ''' A count above 1 means at least one data row exists besides TOTAL. An index below Count - 1
    ''' excludes the TOTAL row itself.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < (dg1.Rows.Count - 1) Then
                Using SQL_CONNECTION_LOCAL As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    Dim strSQL As String = "SELECT " & _
                    "* " & _
                   "FROM (" & Me.PARAMETRO_SQL_CONSULTA & ") AS SQL " & _
                   "WHERE TIPO_CONCEPTO = 2 AND CODIGO = @CODIGO " & _
                   "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                    Using sqlDa As New SqlClient.SqlDataAdapter(strSQL, SQL_CONNECTION_LOCAL)
                        ' The selected row's code is sent as a parameter, so only that concept's
                        ' rows are returned.
                        sqlDa.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells(dgc1Codigo.Name).Value.ToString)

                        Dim tblLocal As New DataTable

                        tblLocal.Rows.Clear()
                        sqlDa.Fill(tblLocal)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = tblLocal
                        Me.RegistrosToolStripStatusLabel2.Text = tblLocal.Rows.Count & " registros"

                    End Using
                End Using
            Else
                ' Entering the TOTAL row unbinds dg2 and resets the counter, because that row has
                ' no detail rows of its own.
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                Me.RegistrosToolStripStatusLabel2.Text = "0 registros"
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            Me.RegistrosToolStripStatusLabel2.Text = "0 registros"
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
