' Shows the rows of a caller-supplied SQL subquery in a grid, sorted by FECHA then REGISTRO, and
' fills the totals boxes with the sums of six amount columns. The Load handler fills the shared
' table dt, binds the grid to it, then calls Totaliza.
Imports Fenix_Datos_GT.mDB 'Libreria de manejo de datos (impementar pryFijas y el dll en el proyecto


Public Class frmListados_movimientos_ventas_recibos_pantalla_no_agrupado
    ''' <summary>
    ''' Must be set before the form loads, with a SELECT usable as a derived table that returns
    ''' FECHA, REGISTRO and every monto_ column Totaliza reads.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String


    Dim dt As New DataTable()


    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Using Connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Connection.Open()
            Dim Sql As String = "
                             SELECT * 
                             FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS SQL 
                             ORDER BY 
                             FECHA, 
                             REGISTRO
                             "
            Using da As New SqlClient.SqlDataAdapter(Sql, Connection)
                ' Fill appends to rows already present, so clearing first keeps a repeated load
                ' from doubling rows and totals.
                dt.Rows.Clear()
                da.Fill(dt)
                ' Only the grid's predefined columns are shown, not one per result column.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt
                Totaliza()


            End Using
        End Using
    End Sub


    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' A DBNull in any summed column makes CDec throw; an empty table leaves every total at 0.
    ''' </summary>
    Private Sub Totaliza()
        Dim TotalFacturas As Decimal = 0
        Dim TotalValesCompra As Decimal = 0
        Dim TotalPagoCuenta As Decimal = 0
        Dim TotalImputado As Decimal = 0
        Dim TotalOtros As Decimal = 0
        Dim Total As Decimal = 0


        For Each r As DataRow In dt.Rows
            TotalFacturas += CDec(r.Item("monto_facturas"))
            TotalValesCompra += CDec(r.Item("monto_vales_compra"))
            TotalPagoCuenta += CDec(r.Item("monto_pago_a_cuenta"))
            TotalImputado += CDec(r.Item("monto_imputaciones_pagos_a_cuenta"))
            TotalOtros += CDec(r.Item("monto_otros"))
            Total += CDec(r.Item("monto_total"))
        Next


        ' The pattern groups thousands with two decimals, so 1234567.5 shows as 1,234,567.50.
        txtTotal_importe_facturas.Text = Format(TotalFacturas, "###,###,##0.00")
        txtTotal_Importe_vales_compra.Text = Format(TotalValesCompra, "###,###,##0.00")
        txtTotal_importe_pago_a_cuenta.Text = Format(TotalPagoCuenta, "###,###,##0.00")
        txtTotal_importe_imputacion_pago_a_cuenta.Text = Format(TotalImputado, "###,###,##0.00")
        txtTotal_importe_otros.Text = Format(TotalOtros, "###,###,##0.00")
        txtTotal_importe_total.Text = Format(Total, "###,###,##0.00")
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg.Rows.Count.ToString


    End Sub
End Class
