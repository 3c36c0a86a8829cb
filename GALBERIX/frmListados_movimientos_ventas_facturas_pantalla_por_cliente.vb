' Shows per-customer sales totals and lets the user drill into each customer's invoices and credit
' notes. On load, each checked customer in lv gets one aggregate query over the caller's
' PARAMETRO_SUBCONSULTA_SQL subquery, and the results pile up in one table. A TOTAL row summing
' every amount column is added, and the table is shown in dg1. Entering a dg1 row reloads that
' customer's documents into dg2, and Totaliza updates the record count. Both public fields must be
' set before the form loads.
Imports Fenix_Datos_GT.mENCRIPTACION
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTEXTO
Imports Fenix_Datos_GT.mCONSTANTES
Public Class frmListados_movimientos_ventas_facturas_pantalla_por_cliente
    '- PROPIEDADES
    Public lv As ListView   '- Listas de datos armada en la pantalla de seleccion
    ''' <summary>
    ''' Spliced in as a derived table, so it must expose NUMERO_CLIENTE, NOMBRE_CLIENTE, ANULADO and
    ''' the IMPORTE columns, plus FECHA, NUMERO1, TIPO_COMPROBANTE and NUMERO2 for the detail sort.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    '- VARIABLES PRIVADAS
    Dim ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '- DEFINO EL ORIGEN DE LOS DATOS (CLIENTES)
        For Each oListItem As ListViewItem In lv.CheckedItems
            ' Voided documents still group but add 0. A null customer number becomes 0, so
            ' checking customer 0 gathers unregistered sales. A customer with no matching
            ' documents returns no row at all.
            Dim SQL_TABLA_CLIENTES As String = "SELECT ISNULL(NUMERO_CLIENTE, 0) AS NUMERO, ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO') AS NOMBRE, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL WHERE ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE GROUP BY ISNULL(NUMERO_CLIENTE, 0), ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO')"
            Using DB_SQL_ADAPTADOR_TABLA_CLIENTES As New SqlClient.SqlDataAdapter(SQL_TABLA_CLIENTES, CADENA_CONEXION_SQLSERVER())
                DB_SQL_ADAPTADOR_TABLA_CLIENTES.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", oListItem.SubItems(1).Text)
                ' Each Fill appends one row, so the table ends with one row per checked customer
                ' that has documents.
                DB_SQL_ADAPTADOR_TABLA_CLIENTES.Fill(ds.TABLA_CLIENTES)
            End Using
        Next
        '- TOTALIZO LOS DATOS
        Dim Fila As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_CLIENTESRow
        Fila = ds.TABLA_CLIENTES.NewTABLA_CLIENTESRow()
        Fila.NOMBRE = "TOTAL"
        ' Amount columns start at index 2, after NUMERO and NOMBRE. They are zeroed first because
        ' a new row's cells are DBNull and could not be cast to Decimal.
        For c As Integer = 2 To ds.TABLA_CLIENTES.Columns.Count - 1
            Fila(c) = 0
        Next
        ' The TOTAL row is not in the table yet, so it is not added to itself. For example,
        ' SUM_TOTAL values of 100 and 50 give a TOTAL of 150.
        For Each fRow As DataSetListados_movimientos_ventas_facturas_registros_facturas.TABLA_CLIENTESRow In ds.TABLA_CLIENTES
            For c As Integer = 2 To ds.TABLA_CLIENTES.Columns.Count - 1
                Fila(c) = CType(Fila(c), Decimal) + CType(fRow(c), Decimal)
            Next
        Next
        ds.TABLA_CLIENTES.AddTABLA_CLIENTESRow(Fila)
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TABLA_CLIENTES
        For Each column As DataGridViewColumn In dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The TOTAL row was added last, so the last grid row gets the total colours.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim DATA_TABLE As DataTable = New DataTable
        ' More than one row means at least one customer besides TOTAL.
        If dg1.Rows.Count > 1 Then
            ' The TOTAL row belongs to no single customer, so it shows no documents.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using CONEXION_SQL = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                    CONEXION_SQL.Open()
                    ' The value is converted to Integer before it is concatenated into the query
                    ' text.
                    Dim NUMERO As Integer = CInt(dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value)
                    Dim SQL As String = "SELECT * FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS PARAMETRO_SUBCONSULTA_SQL WHERE ISNULL(NUMERO_CLIENTE, 0) = " & CStr(NUMERO) & " ORDER BY FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"
                    Using CONEXION_SQL_ADAPTADOR = New SqlClient.SqlDataAdapter(SQL, CONEXION_SQL)
                        DATA_TABLE.Rows.Clear()
                        CONEXION_SQL_ADAPTADOR.Fill(DATA_TABLE)
                        '- DEFINO EL ORIGEN DE LOS DATOS (FACTURAS / NOTAS DE CREDITO)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = DATA_TABLE
                    End Using
                End Using
            Else
                DATA_TABLE.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            DATA_TABLE.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = DATA_TABLE
        End If
        ' Called on every branch, so the label always matches what dg2 now shows.
        Totaliza()
    End Sub

    Private Sub Totaliza()
        Me.RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & (dg2.Rows.Count).ToString
    End Sub

End Class
