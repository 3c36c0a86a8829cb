' Shows a three-level drill-down over data supplied by the caller. On load, the client table fills
' dg1. Entering a client row runs a per-item summary for that client over the caller's subquery
' and shows it in dg2. Entering a summary row lists that client's individual lines for the chosen
' item in dg3. Both fields must be set before the form is shown, and Escape closes it.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class frmListados_movimientos_ventas_facturas_sin_remitir_pantalla
    ''' <summary>
    ''' Load binds this table directly, so it must already be assigned when the form opens.
    ''' </summary>
    Public PARAMETRO_TABLA_CLIENTES As DataSetListados_movimientos_ventas_remitos_sin_factura.REGISTROS_TABLA_CLIENTESDataTable
    ''' <summary>
    ''' Embedded as a derived table in both queries, so it must yield NUMERO_CLIENTE, CODIGO,
    ''' DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA, CANTIDAD, CANTIDAD_REMITIDO, FECHA,
    ''' NUMERO1, TIPO_COMPROBANTE, NUMERO2 and RENGLON.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String
    Private Sub frmListados_movimientos_ventas_remitos_sin_facturar_detallado_pantalla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objBS As New BindingSource

        objBS.DataSource = PARAMETRO_TABLA_CLIENTES '<-asigna el parametro DataTable al DATASOURCE del BindingSource
        objBS.Sort = "NOMBRE"
        dg1.AutoGenerateColumns = False
        dg1.DataSource = objBS
    End Sub

    Private Sub frmListados_movimientos_ventas_facturas_sin_remitir_pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        Dim dt As New DataTable
        ' Both lower grids are cleared first, so a row with an empty first cell shows no stale
        ' items from the previous client.
        dg2.DataSource = Nothing
        dg3.DataSource = Nothing

        If (e.RowIndex < dg1.Rows.Count) Then
            If dg1.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    ' Grouping also uses unit of measure, so one code sold in two units gives two
                    ' rows. Pending is quantity minus remitted per group; for example, 10 and 4
                    ' give 6.
                    Dim crit As String = "SELECT NUMERO_CLIENTE, CODIGO, DESCRIPCION_ITEM_VENTA, SUM(CANTIDAD) AS SUM_CANTIDAD, SUM(CANTIDAD_REMITIDO) AS SUM_CANTIDAD_REMITIDO, SUM(CANTIDAD - CANTIDAD_REMITIDO) AS SUM_CANTIDAD_PENDIENTE FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE" &
                        " GROUP BY NUMERO_CLIENTE, CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA"
                    Using da As New SqlDataAdapter(crit, cn)
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", dg1.Rows(e.RowIndex).Cells("dgcNumero").Value.ToString)
                        da.Fill(dt)
                        Dim bs As New BindingSource
                        bs.DataSource = dt
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = bs

                    End Using
                End Using
            End If
        End If
    End Sub

    Private Sub dg2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.RowEnter
        Dim dt As New DataTable

        If (e.RowIndex < dg2.Rows.Count) Then
            If dg2.Rows(e.RowIndex).Cells(0).Value IsNot Nothing Then
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    Dim crit As String = "SELECT * FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL 
                                    WHERE 
                                    NUMERO_CLIENTE = @NUMERO_CLIENTE AND 
                                    CODIGO = @CODIGO 
                                    ORDER BY 
                                    FECHA, 
                                    NUMERO1, 
                                    TIPO_COMPROBANTE, 
                                    NUMERO2, 
                                    RENGLON"
                    Using da As New SqlDataAdapter(crit, cn)
                        ' The client and code come from the selected summary row. Unit is not
                        ' filtered, so dg3 lists lines in every unit of that code.
                        da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", dg2.Rows(e.RowIndex).Cells("dgcNumero_cliente").Value.ToString)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value.ToString)
                        da.Fill(dt)
                        Dim bs As New BindingSource
                        bs.DataSource = dt
                        dg3.AutoGenerateColumns = False
                        dg3.DataSource = bs

                    End Using
                End Using
            End If
        End If
    End Sub
End Class
