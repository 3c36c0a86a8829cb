''' <summary>
''' Muestra los impuestos del pedido de venta (VENTAS_PEDIDOS_IMPUESTOS), por renglón. Se fija PARAMETRO_REGISTRO antes de mostrarlo.
''' </summary>
Public Class frmMovimientos_ventas_pedidos_ver_detalle_impuestos

    ''' <summary>
    ''' Read only in the Load handler, so changing it after the form has loaded does not refresh the
    ''' grid.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ventas_pedidos_ver_detalle_impuestos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fill opens and closes the connection itself. Rows are scoped to the current
        ' REGISTRO_CUIT and this record, and come back ordered by RENGLON.
        Using da As New SqlClient.SqlDataAdapter("SELECT RENGLON, DESCRIPCION, BASE_IMPONIBLE, ALICUOTA, IMPORTE FROM VENTAS_PEDIDOS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            Dim dt As New DataTable
            da.Fill(dt)
            dg.DataSource = dt
        End Using
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ventas_pedidos_ver_detalle_impuestos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form through the same handler as the exit button.
        If e.KeyCode = Keys.Escape Then SalirToolStripButton_Click(sender, e)
    End Sub

End Class
