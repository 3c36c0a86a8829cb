' Shows sales totals broken down by VAT rate type, for the rate types checked in the caller's
' ListView, and lets the user drill down through three grids. On load, one grouped query per
' checked type fills dg1, and a TOTAL row is appended. Entering a dg1 row lists that rate's items
' in dg2 and remembers the rate in tipo_porcentaje_iva_actual. Entering a dg2 row then lists that
' item's individual movements in dg3. Every query wraps the caller's subquery, so lv and
' PARAMETRO_SQL_SUBCONSULTA must be assigned before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmListados_movimientos_ventas_por_porcentaje_iva
    ''' <summary>
    ''' Caller's ListView; each checked item's second subitem holds the VAT rate type to report.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Inner SELECT reused by all three queries; it must expose TIPO_PORCENTAJE_IVA, CODIGO, the
    ''' IMPORTE_* and CANTIDAD columns, and the columns sorted in dg3.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String
    Private ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Set only in dg1_RowEnter and read by dg2_RowEnter, so dg3 filters by the rate whose items
    ''' dg2 is showing.
    ''' </summary>
    Private tipo_porcentaje_iva_actual As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim dgc2C_Style As New DataGridViewCellStyle
        ' Right-aligns quantities and prices in dg2 using the application-wide number formats.
        dgc2C_Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgc2C_Style.Format = mVariablesGlobales.FORMATO_CANTIDAD()
        Me.dgc2Cantidad.DefaultCellStyle = dgc2C_Style

        Dim dgc2PN_Style As New DataGridViewCellStyle
        dgc2PN_Style.Alignment = DataGridViewContentAlignment.MiddleRight
        dgc2PN_Style.Format = mVariablesGlobales.FORMATO_PRECIO()
        Me.dgc2Precio_neto.DefaultCellStyle = dgc2PN_Style

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        'Tipos porcentaje IVA
        Dim i As Integer
        ' Runs one query per checked type, and each Fill appends to the same table. A type with no
        ' matching movements adds no row, because WHERE filters before GROUP BY.
        For i = 0 To lv.CheckedItems.Count - 1
            Dim lvi As ListViewItem
            lvi = lv.CheckedItems.Item(i)

            Dim Qry As String
            Qry = "SELECT TIPO_PORCENTAJE_IVA AS TIPO, " & _
                  "DESCRIPCION_TIPO_PORCENTAJE_IVA AS DESCRIPCION, " & _
                  "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                  "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                  "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                  "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                  "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") " & _
                  "AS SQL " & _
                  "WHERE TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA " & _
                  "GROUP BY TIPO_PORCENTAJE_IVA, DESCRIPCION_TIPO_PORCENTAJE_IVA"


            Using SDA As New SqlClient.SqlDataAdapter(Qry, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SDA.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", lvi.SubItems(1).Text)
                SDA.Fill(Me.ds.TABLA_TIPOS_PORCENTAJE_IVA)
            End Using

        Next

        'Rellena totales tipos porcentaje IVA
        Dim SUM_IMPORTE_NETO As Decimal
        Dim SUM_IMPORTE_IVA As Decimal
        Dim SUM_IMPORTE_IMPUESTOS As Decimal
        Dim SUM_IMPORTE_TOTAL_estado As Decimal
        Dim FILA As DataSetListados_movimientos_ventas_por_item_registros.TABLA_TIPOS_PORCENTAJE_IVARow
        ' Adds up the per-type rows fetched above, e.g. rows with neto 100 and 50 give a TOTAL
        ' neto of 150. With no checked types all sums stay 0.
        For Each FILA In Me.ds.TABLA_TIPOS_PORCENTAJE_IVA
            SUM_IMPORTE_NETO = SUM_IMPORTE_NETO + FILA.SUM_IMPORTE_NETO
            SUM_IMPORTE_IVA = SUM_IMPORTE_IVA + FILA.SUM_IMPORTE_IVA
            SUM_IMPORTE_IMPUESTOS = SUM_IMPORTE_IMPUESTOS + FILA.SUM_IMPORTE_IMPUESTOS
            SUM_IMPORTE_TOTAL_estado = SUM_IMPORTE_TOTAL_estado + FILA.SUM_IMPORTE_TOTAL
        Next
        Dim FILA_TOTAL As DataSetListados_movimientos_ventas_por_item_registros.TABLA_TIPOS_PORCENTAJE_IVARow = ds.TABLA_TIPOS_PORCENTAJE_IVA.NewTABLA_TIPOS_PORCENTAJE_IVARow
        ' TIPO 0 labels the summary row. The drill-down code skips this row by its position as the
        ' last row, not by this value.
        FILA_TOTAL.TIPO = 0
        FILA_TOTAL.DESCRIPCION = "TOTAL"
        FILA_TOTAL.SUM_IMPORTE_NETO = SUM_IMPORTE_NETO
        FILA_TOTAL.SUM_IMPORTE_IVA = SUM_IMPORTE_IVA
        FILA_TOTAL.SUM_IMPORTE_IMPUESTOS = SUM_IMPORTE_IMPUESTOS
        FILA_TOTAL.SUM_IMPORTE_TOTAL = SUM_IMPORTE_TOTAL_estado
        ' Added after the loop so the TOTAL row is the last row in dg1.
        Me.ds.TABLA_TIPOS_PORCENTAJE_IVA.AddTABLA_TIPOS_PORCENTAJE_IVARow(FILA_TOTAL)


        Dim BS_dg1 As New BindingSource
        BS_dg1.DataSource = Me.ds.TABLA_TIPOS_PORCENTAJE_IVA
        Me.dg1.DataSource = BS_dg1

        'Impide el ordenamiento por columna
        For Each column As DataGridViewColumn In Me.dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        'Resalta la última fila
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL
        'Coloca el cursor de la primera columna de la primera fila
        Me.dg1.CurrentCell = Me.dg1.Rows(0).Cells(0)


        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        Me.ds.TABLA_ITEMS_VENTA.Clear()

        ' With only the TOTAL row present there is no rate type to drill into, so both detail
        ' grids are emptied.
        If Me.dg1.Rows.Count > 1 Then

            ' The last row is the TOTAL row, whose TIPO of 0 would match no movements, so it
            ' clears the details instead of querying.
            If e.RowIndex < Me.dg1.Rows.Count - 1 Then

                Dim Qry As String
                Qry = "SELECT CODIGO, " & _
                        "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                        "UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " & _
                        "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " & _
                        "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " & _
                        "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " & _
                        "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " & _
                        "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " & _
                        "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") " & _
                        "AS SQL " & _
                        "WHERE TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA " & _
                        "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS " & _
                        "ORDER BY DESCRIPCION_ITEM_VENTA"

                Using SDA As New SqlClient.SqlDataAdapter(Qry, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Read inside the Using block so dg2_RowEnter uses the same rate that this
                    ' query filters by.
                    Me.tipo_porcentaje_iva_actual = Me.dg1.Rows.Item(e.RowIndex).Cells.Item("dgc1Tipo").Value.ToString
                    SDA.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", Me.tipo_porcentaje_iva_actual)
                    Dim DT As New DataTable
                    SDA.Fill(DT)
                    Me.dg2.AutoGenerateColumns = False
                    ' Unbinds dg3 before dg2 is rebound, so movements from the previously selected
                    ' rate are not left showing.
                    Me.dg3.DataSource = Nothing

                    Me.dg2.DataSource = DT
                End Using

            Else

                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing

                Me.dg3.AutoGenerateColumns = False
                Me.dg3.DataSource = Nothing

                Exit Sub

            End If

        Else

            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing

            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = Nothing

            Exit Sub

        End If

    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter

        ' When dg2 has no rows, dg3 is unbound rather than queried with no item code.
        If Me.dg2.Rows.Count > 0 Then

            Dim DT As New DataTable
            Dim Qry As String
            Qry = "SELECT * " & _
                  "FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") " & _
                  "AS SQL " & _
                  "WHERE TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA " & _
                  "AND CODIGO = @CODIGO " & _
                  "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"


            Using SDA As New SqlClient.SqlDataAdapter(Qry, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The rate is the one last entered in dg1, since dg1.CurrentRow may not have moved yet.
                SDA.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", Me.tipo_porcentaje_iva_actual)
                ' Narrows the movements to the item in the entered dg2 row, within the rate
                ' already fixed by dg1.
                SDA.SelectCommand.Parameters.AddWithValue("@CODIGO", Me.dg2.Rows.Item(e.RowIndex).Cells.Item("dgc2Codigo").Value.ToString)
                SDA.Fill(DT)
            End Using
            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = DT
        Else
            Me.dg3.AutoGenerateColumns = False
            Me.dg3.DataSource = Nothing
        End If

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        ' Closes only this form. The caller's ListView and subquery string are left unchanged.
        Me.Close()

    End Sub

End Class
