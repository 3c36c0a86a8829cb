' Shows, per client, the summed sales and receipt amounts drawn from a caller-supplied SQL
' subquery, along with a detail grid of the selected client's movements. The caller must set lv
' and PARAMETRO_SUBCONSULTA_SQL before the form loads. On load, one grouped query per checked
' client fills the typed table behind dg1, and a totals row is then appended as the last row.
' Entering a client row in dg1 re-queries the same subquery for that client's rows into dg2.
' TOTALIZA then shows dg2's row count in the status bar.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmListados_movimientos_ventas_recibos_pantalla_por_cliente

    ''' <summary>
    ''' Supplies the clients to report on; each checked item's second column (SubItems(1)) holds the
    ''' client number.
    ''' </summary>
    Public lv As System.Windows.Forms.ListView

    ''' <summary>
    ''' Inner SELECT spliced as text into both the summary and the detail queries. It must expose
    ''' NUMERO_CLIENTE, NOMBRE_CLIENTE, the IMPORTE_ columns, COTIZACION_MONEDA, FECHA and REGISTRO.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    ''' <summary>
    ''' Its TABLA_CLIENTES collects one row per matched client across the load loop, plus the totals
    ''' row.
    ''' </summary>
    Private ds As New DataSetListados_movimientos_ventas_recibos_registros

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String
        Dim i As Integer
        Dim dt As DataTable

        ' With no checked items, the table ends up holding only the totals row.
        For i = 0 To lv.CheckedItems.Count - 1

            ' Each amount is converted by its own row's rate before summing, e.g. 100 at rate 1
            ' plus 50 at rate 2 gives 200. A null client number counts as 0 in both the filter and
            ' the grouping. A client with no matching rows adds no row.
            SQL = "SELECT 
                              ISNULL(NUMERO_CLIENTE, 0) AS NUMERO,
                              ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO') AS NOMBRE,
                              ISNULL(SUM(IMPORTE_FACTURAS * COTIZACION_MONEDA), 0) AS SUM_IMPORTE_FACTURAS, 
                              ISNULL(SUM(IMPORTE_VALES_COMPRA * COTIZACION_MONEDA), 0) AS SUM_IMPORTE_VALES_COMPRA, 
                              ISNULL(SUM(IMPORTE_PAGO_A_CUENTA * COTIZACION_MONEDA), 0) AS SUM_IMPORTE_PAGO_A_CUENTA, 
                              ISNULL(SUM(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA * COTIZACION_MONEDA), 0) AS SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, 
                              ISNULL(SUM(IMPORTE_OTROS * COTIZACION_MONEDA), 0) AS SUM_IMPORTE_OTROS, 
                              ISNULL(SUM(IMPORTE_TOTAL * COTIZACION_MONEDA), 0) AS SUM_IMPORTE_TOTAL 
                              FROM (" & Me.PARAMETRO_SUBCONSULTA_SQL & ") AS SQL 
                              WHERE  
                              ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE
                              GROUP BY 
                              ISNULL(NUMERO_CLIENTE, 0),
                              ISNULL(NOMBRE_CLIENTE, ' NO REGISTRADO')"

            dt = New DataTable
            Using adp As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                adp.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", lv.CheckedItems(i).SubItems(1).Text)
                ' Fill appends to the shared table rather than replacing it, so rows from every
                ' checked client accumulate.
                adp.Fill(Me.ds.TABLA_CLIENTES)
            End Using

        Next

        dg1.AutoGenerateColumns = False
        dg1.DataSource = Me.ds.TABLA_CLIENTES

        ' fila de totales
        Dim NEW_ROW As DataSetListados_movimientos_ventas_recibos_registros.TABLA_CLIENTESRow
        NEW_ROW = ds.TABLA_CLIENTES.NewTABLA_CLIENTESRow

        NEW_ROW.SUM_IMPORTE_FACTURAS = 0D
        NEW_ROW.SUM_IMPORTE_VALES_COMPRA = 0D
        NEW_ROW.SUM_IMPORTE_OTROS = 0D
        NEW_ROW.SUM_IMPORTE_PAGO_A_CUENTA = 0D
        NEW_ROW.SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = 0D
        NEW_ROW.SUM_IMPORTE_TOTAL = 0D

        Dim row As DataSetListados_movimientos_ventas_recibos_registros.TABLA_CLIENTESRow
        ' Runs before NEW_ROW is added to the table, so the totals row does not count itself.
        For Each row In Me.ds.TABLA_CLIENTES

            NEW_ROW.SUM_IMPORTE_FACTURAS += row.SUM_IMPORTE_FACTURAS
            NEW_ROW.SUM_IMPORTE_VALES_COMPRA += row.SUM_IMPORTE_VALES_COMPRA
            NEW_ROW.SUM_IMPORTE_OTROS += row.SUM_IMPORTE_OTROS
            NEW_ROW.SUM_IMPORTE_PAGO_A_CUENTA += row.SUM_IMPORTE_PAGO_A_CUENTA
            NEW_ROW.SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA += row.SUM_IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            NEW_ROW.SUM_IMPORTE_TOTAL += row.SUM_IMPORTE_TOTAL

        Next

        Me.ds.TABLA_CLIENTES.AddTABLA_CLIENTESRow(NEW_ROW)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = Me.ds.TABLA_CLIENTES

        Dim C As DataGridViewColumn
        ' Sorting is disabled so the totals row stays the last grid row, which the colouring below
        ' and dg1_RowEnter rely on.
        For Each C In dg1.Columns
            C.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim SQL As String
        ' Detail is loaded only for client rows. Entering the totals row (the last index), or a
        ' grid holding only that row, clears dg2.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    SQL = "
                     SELECT *
                     FROM (" & Me.PARAMETRO_SUBCONSULTA_SQL & ") AS SQL 
                     WHERE 
                     ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE 
                     ORDER BY 
                     FECHA, 
                     REGISTRO
                     "
                    Using adp As New SqlClient.SqlDataAdapter(SQL, cn)
                        ' The client number is read from the entered row's bound number column and
                        ' passed as text, as in the load query.
                        adp.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", dg1.Rows(e.RowIndex).Cells("dgc1Numero_cliente").Value.ToString)
                        Dim dt As New DataTable
                        adp.Fill(dt)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dt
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
        ' Runs on every branch, so the status label is refreshed whether dg2 was filled or
        ' cleared.
        TOTALIZA()
    End Sub

    Private Sub TOTALIZA()

        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & Me.dg2.Rows.Count.ToString

    End Sub
End Class
