' Shows a three-level sales drill-down for the customers checked in lv. Load runs one grouped
' query per checked customer, adds a TOTAL row and binds the result to dg1. Entering a customer
' row in dg1 loads that customer's items into dg2. Entering an item row in dg2 then loads that
' item's movements into dg3. Every query wraps PARAMETRO_CONSULTA_SQL as a derived table, and
' numero_cliente_actual carries the customer chosen in dg1 over to the dg2 query.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_por_item_por_cliente

#Region "Declaraciones"
    ''' <summary>
    ''' Must be assigned before the form loads, because Load reads its checked items. SubItems(1) of
    ''' each checked item is taken as the customer number.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Embedded as the derived table SQL in all three queries, so it must return NUMERO_CLIENTE,
    ''' NOMBRE, CODIGO, the IMPORTE columns, CANTIDAD, and the columns used in the movement ORDER
    ''' BY.
    ''' </summary>
    Public PARAMETRO_CONSULTA_SQL As String
    Dim ds As New DataSetListados_movimientos_ventas_por_item_registros
    ''' <summary>
    ''' Written by dg1_RowEnter and read by dg2_RowEnter, so dg3 stays filtered by the customer
    ''' whose items dg2 shows.
    ''' </summary>
    Private numero_cliente_actual As String
#End Region

    Public Sub New()
        ' Se aplica el formato de cantidad y precio neto
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim objDataGridViewCellStyleCantidad As New DataGridViewCellStyle
        objDataGridViewCellStyleCantidad.Alignment = DataGridViewContentAlignment.MiddleRight
        objDataGridViewCellStyleCantidad.Format = FORMATO_CANTIDAD()
        dgc2Cantidad.DefaultCellStyle = objDataGridViewCellStyleCantidad

        Dim objDataGridViewCellStylePrecio As New DataGridViewCellStyle
        objDataGridViewCellStylePrecio.Alignment = DataGridViewContentAlignment.MiddleRight
        objDataGridViewCellStylePrecio.Format = FORMATO_PRECIO()
        dgc2Precio_neto.DefaultCellStyle = objDataGridViewCellStylePrecio
    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim i As Integer = 0

        ' Each Fill appends at most one grouped row to TABLA_CLIENTES. A checked customer with no
        ' matching rows in the source query adds nothing.
        For i = 0 To lv.CheckedItems.Count - 1

            Dim q As String
            Dim rc As ListViewItem = lv.CheckedItems.Item(i)
            ' NUMERO_CLIENTE is aliased to NUMERO so the result fills the NUMERO column of
            ' TABLA_CLIENTES.
            q = "SELECT NUMERO_CLIENTE AS NUMERO, NOMBRE, " _
              & "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " _
              & "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " _
              & "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " _
              & "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " _
              & "FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL " _
              & "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE " _
              & "GROUP BY NUMERO_CLIENTE, NOMBRE"

            Using da As New SqlClient.SqlDataAdapter(q, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", rc.SubItems(1).Text)
                da.Fill(ds.TABLA_CLIENTES)
            End Using

        Next i

        Dim ACUMULADOR_IMPORTE_NETO As Decimal = 0
        Dim ACUMULADOR_IMPORTE_IVA As Decimal = 0
        Dim ACUMULADOR_IMPORTE_IMPUESTOS_INTERNOS As Decimal = 0
        Dim ACUMULADOR_IMPORTE_TOTAL As Decimal = 0

        ' The totals run over the customer rows only, because the TOTAL row has not been added
        ' yet. For example, two customers with net amounts 100 and 250 give a TOTAL net of 350.
        For Each x As DataSetListados_movimientos_ventas_por_item_registros.TABLA_CLIENTESRow In ds.TABLA_CLIENTES
            ACUMULADOR_IMPORTE_NETO = ACUMULADOR_IMPORTE_NETO + x.SUM_IMPORTE_NETO
            ACUMULADOR_IMPORTE_IVA = ACUMULADOR_IMPORTE_IVA + x.SUM_IMPORTE_IVA
            ACUMULADOR_IMPORTE_IMPUESTOS_INTERNOS = ACUMULADOR_IMPORTE_IMPUESTOS_INTERNOS + x.SUM_IMPORTE_IMPUESTOS
            ACUMULADOR_IMPORTE_TOTAL = ACUMULADOR_IMPORTE_TOTAL + x.SUM_IMPORTE_TOTAL
        Next

        ' The total row is added last, so it becomes the final grid row that gets the total
        ' colours and that dg1_RowEnter treats as the total.
        Dim rowTotales As DataSetListados_movimientos_ventas_por_item_registros.TABLA_CLIENTESRow = ds.TABLA_CLIENTES.NewTABLA_CLIENTESRow
        rowTotales.NUMERO = 0
        rowTotales.NOMBRE = "TOTAL"
        rowTotales.SUM_IMPORTE_NETO = ACUMULADOR_IMPORTE_NETO
        rowTotales.SUM_IMPORTE_IVA = ACUMULADOR_IMPORTE_IVA
        rowTotales.SUM_IMPORTE_IMPUESTOS = ACUMULADOR_IMPORTE_IMPUESTOS_INTERNOS
        rowTotales.SUM_IMPORTE_TOTAL = ACUMULADOR_IMPORTE_TOTAL
        ds.TABLA_CLIENTES.AddTABLA_CLIENTESRow(rowTotales)

        Dim bnSource As New BindingSource
        bnSource.DataSource = ds.TABLA_CLIENTES
        dg1.DataSource = bnSource

        ' Sorting is turned off so the TOTAL row cannot move away from the last position, which
        ' the colouring and dg1_RowEnter both rely on.
        For Each dgc As DataGridViewColumn In dg1.Columns
            dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        ' Moving to the first row enters it, which loads dg2 for that customer. If no customer
        ' rows were loaded, this first row is the TOTAL row and the detail grids are cleared.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' Realiza la consulta para el grid2
        Dim query As String
        ' A single row can only be the TOTAL row. The index test also excludes the TOTAL row when
        ' there are several rows. With three customers plus the total, rows 0 to 2 load items and
        ' row 3 clears both detail grids.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                query = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEMS AS UNIDAD_MEDIDA, " _
                      & "ISNULL(SUM(CANTIDAD), 0) AS SUM_CANTIDAD, " _
                      & "ISNULL(SUM(IMPORTE_NETO), 0) AS SUM_IMPORTE_NETO, " _
                      & "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IMPORTE_IVA, " _
                      & "ISNULL(SUM(IMPORTE_IMPUESTOS), 0) AS SUM_IMPORTE_IMPUESTOS, " _
                      & "ISNULL(SUM(ISNULL(IMPORTE_NETO, 0) + ISNULL(IMPORTE_IVA, 0) + ISNULL(IMPORTE_IMPUESTOS, 0)), 0) AS SUM_IMPORTE_TOTAL " _
                      & "FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL " _
                      & "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE " _
                      & "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEMS ORDER BY DESCRIPCION_ITEM_VENTA"

                Using da As New SqlClient.SqlDataAdapter(query, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The customer number is kept in the field so that dg2_RowEnter can filter
                    ' movements by it later.
                    numero_cliente_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero_cliente").Value.ToString()
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", numero_cliente_actual)
                    Dim dataTable As New DataTable
                    da.Fill(dataTable)

                    dg2.AutoGenerateColumns = False
                    ' dg3 is cleared first so it never shows the previous customer's movements.
                    ' Binding dg2 can enter its first row, and that refills dg3 for the new
                    ' customer.
                    dg3.DataSource = Nothing

                    dg2.DataSource = dataTable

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

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        ' Realiza la consulta para el grid3
        Dim dataTable As New DataTable
        Dim q As String

        ' With no item rows there is nothing to drill into, so dg3 is emptied.
        If dg2.Rows.Count > 0 Then
            q = "SELECT * FROM (" & PARAMETRO_CONSULTA_SQL & ") AS SQL " _
              & "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE " _
              & "AND CODIGO = @CODIGO " _
              & "ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

            Using da As New SqlClient.SqlDataAdapter(q, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The customer is the one kept when dg1 entered its row, whose items dg2 shows.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", numero_cliente_actual)
                ' The item code comes from the entered dg2 row. It is paired with the kept
                ' customer, so dg3 lists one item's movements for one customer.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString())
                da.Fill(dataTable)

                dg3.AutoGenerateColumns = False
                dg3.DataSource = dataTable

            End Using
        Else
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

        End If

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        ' Cierre del formulario
        Me.Close()
    End Sub

End Class
