' Shows in a grid the payment orders linked to one purchase invoice. The caller sets
' registro_factura before the form loads. The Load handler then joins ORDENES_PAGO_FACTURAS to
' ORDENES_PAGO for that invoice and for REGISTRO_CUIT, and binds the rows to dg. F12 or the close
' button closes the form.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SQLClient
Public Class frmMovimientos_compras_facturas_dialogo_ordenes_pago_vinculados
    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it only once and later changes do
    ''' not refresh the grid.
    ''' </summary>
    Public registro_factura As Long
    Private Sub frmMovimientos_compras_facturas_dialogo_ordenes_pago_vinculados_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 goes through the close button's handler, so both ways of closing behave the same.
        If e.KeyCode = Keys.F12 Then cmdCerrar_Click(sender, e)
    End Sub
    Private Sub frmMovimientosVentasFacturacion_dialogo_recibos_vinculados_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using cn = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Dim sql As String = "SELECT " &
                                "ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA, " &
                                "ORDENES_PAGO.FECHA, " &
                                "ORDENES_PAGO.NUMERO1, " &
                                "ORDENES_PAGO.NUMERO2, " &
                                "ORDENES_PAGO.DESCRIPCION " &
                                "FROM ORDENES_PAGO_FACTURAS " &
                                "INNER JOIN ORDENES_PAGO ON " &
                                "ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND " &
                                "ORDENES_PAGO.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO " &
                                "WHERE " &
                                "ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                "ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA " &
                                "ORDER BY ORDENES_PAGO.FECHA, ORDENES_PAGO_FACTURAS.REGISTRO"

            Using da = New SqlDataAdapter(sql, cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_FACTURA", registro_factura)

                Dim dt As New DataTable
                ' If no orders match, the table stays empty and the grid shows no rows.
                da.Fill(dt)

                ' Only columns already defined on dg are shown; none are generated from the
                ' table's fields.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt

            End Using

        End Using

    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
