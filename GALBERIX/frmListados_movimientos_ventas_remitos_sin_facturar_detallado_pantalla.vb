' Shows a three-level drill-down over delivery notes that are not yet invoiced. The caller hands
' in a client table and a SQL subquery. The client grid dg1 lists clients sorted by name. Entering
' a client row queries the subquery for that client's per-item totals and shows them in dg2.
' Entering an item row lists that client's individual lines for the item in dg3. Both public
' fields must be set before the form loads.
Imports Fenix_Datos_GT.mDB
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_remitos_sin_facturar_detallado_pantalla

    ''' <summary>
    ''' Client rows bound to dg1; the table must have a NOMBRE column, since the grid's binding
    ''' sorts by it.
    ''' </summary>
    Public PARAMETRO_REGISTROS_TABLA_CLIENTES As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable
    ''' <summary>
    ''' Used as a derived table by both detail queries, so its columns must include NUMERO_CLIENTE,
    ''' CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA, the three quantity columns and the
    ''' ordering columns FECHA, NUMERO1, TIPO_REMITO, NUMERO2 and RENGLON.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    Private Sub frmListados_movimientos_ventas_remitos_sin_facturar_detallado_pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmListados_movimientos_ventas_remitos_sin_facturar_detallado_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dsBindingSource As BindingSource = New BindingSource()
        dsBindingSource.DataSource = Me.PARAMETRO_REGISTROS_TABLA_CLIENTES
        dsBindingSource.Sort = "NOMBRE"

        dg1.AutoGenerateColumns = False
        dg1.DataSource = dsBindingSource

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        Dim oTablaClientes As DataTable
        Dim strSQL As String

        oTablaClientes = New DataTable

        ' Both detail grids are cleared first, so lines from the previous client never stay on
        ' screen while another client is selected.
        dg2.DataSource = Nothing
        dg3.DataSource = Nothing

        ' Skips rows with an empty first cell, such as a blank placeholder row, so no query runs
        ' without a client.
        If _
            e.RowIndex < Me.dg1.Rows.Count _
            AndAlso _
            Me.dg1.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then

            Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                ' Pending quantity is delivered minus rejected minus invoiced, for example 10 - 2
                ' - 3 = 5. Grouping also by unit of measure gives one dg2 row per code and unit
                ' pair.
                strSQL = "SELECT NUMERO_CLIENTE, CODIGO, DESCRIPCION_ITEM_VENTA, SUM(CANTIDAD) AS SUM_CANTIDAD, SUM(CANTIDAD_RECHAZADO) AS SUM_CANTIDAD_RECHAZADO, SUM(CANTIDAD_FACTURADO) AS SUM_CANTIDAD_FACTURADO, SUM(CANTIDAD - CANTIDAD_RECHAZADO - CANTIDAD_FACTURADO) AS SUM_CANTIDAD_PENDIENTE FROM (" + Me.PARAMETRO_SUBCONSULTA_SQL + ") AS SQL " + " WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE" + " GROUP BY NUMERO_CLIENTE, CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA"

                Using da As New SqlDataAdapter(strSQL, cn)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", Me.dg1.Rows(e.RowIndex).Cells("dgcNumero").Value)
                    da.Fill(oTablaClientes)

                    Dim dsBindingSource As BindingSource = New BindingSource()
                    dsBindingSource.DataSource = oTablaClientes

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dsBindingSource

                End Using
            End Using

        End If

    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter

        Dim oTablaItems As DataTable
        Dim strSQL As String

        oTablaItems = New DataTable

        If _
            e.RowIndex < Me.dg2.Rows.Count _
            AndAlso _
            Me.dg2.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then

            Using cn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                ' Returns every raw line for the selected client and item, ordered by date, then
                ' document numbers and line number, so dg3 reads in document order.
                strSQL = "SELECT * FROM (" + Me.PARAMETRO_SUBCONSULTA_SQL + ") AS SQL " + _
                                    "WHERE " + _
                                    "NUMERO_CLIENTE = @NUMERO_CLIENTE AND " + _
                                    "CODIGO = @CODIGO " + _
                                    "ORDER BY " + _
                                    "FECHA, " + _
                                    "NUMERO1, " + _
                                    "TIPO_REMITO, " + _
                                    "NUMERO2, " + _
                                    "RENGLON"

                Using da As New SqlDataAdapter(strSQL, cn)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", Me.dg2.Rows(e.RowIndex).Cells("dgcNumero_cliente").Value)
                    ' The code is compared as text, because the cell value is converted with
                    ' ToString before it is passed.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", Me.dg2.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString)
                    da.Fill(oTablaItems)

                    Dim dsBindingSource As BindingSource = New BindingSource()
                    dsBindingSource.DataSource = oTablaItems

                    dg3.AutoGenerateColumns = False
                    dg3.DataSource = dsBindingSource

                End Using
            End Using

        End If

    End Sub

End Class
