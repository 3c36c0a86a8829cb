' Lists the receipts linked to one invoice in a grid. The caller sets the two public invoice
' fields before showing the form, and the Load handler queries the receipt link table joined to
' the receipts, filtered also by mDB.REGISTRO_CUIT, then binds the result once. F12 and the close
' button both close the form.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_facturas_dialogo_recibos_vinculados

    'PARAMETROS
    Public PARAMETRO_NUMERO_LOCAL_FACTURA As Byte
    Public PARAMETRO_REGISTRO_FACTURA As Integer

    Private Sub frmMovimientos_ventas_facturas_dialogo_recibos_vinculados_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 calls the button handler, so both ways of closing take the same path.
            Call cmdCerrar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientosVentasFacturacion_dialogo_recibos_vinculados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Using conn_consulta As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            conn_consulta.Open()

            ' The join matches on both CUIT and REGISTRO, so receipts under another CUIT that
            ' share a number are excluded. Sorting by date, then by link register, keeps receipts
            ' from the same day in a fixed order.
            Dim SQL_ As String = "SELECT " & _
                                 "RECIBOS.ANULADO, " & _
                                 "RECIBOS.FECHA, " & _
                                 "RECIBOS.NUMERO1, " & _
                                 "RECIBOS.NUMERO2, " & _
                                 "RECIBOS.IMPORTE, " & _
                                 "RECIBOS.DESCRIPCION " & _
            "FROM " & _
                                 "RECIBOS_FACTURAS " & _
            "INNER JOIN " & _
                                 "RECIBOS ON " & _
                                      "RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND " & _
                                      "RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO " & _
            "WHERE " & _
                                 "RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                                 "RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL_FACTURA AND RECIBOS_FACTURAS.REGISTRO_FACTURA = @REGISTRO_FACTURA " & _
            "ORDER BY " & _
                                 "RECIBOS.FECHA, " & _
                                 "RECIBOS_FACTURAS.REGISTRO"

            Using da_consulta As New SqlClient.SqlDataAdapter(SQL_, conn_consulta)
                da_consulta.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da_consulta.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL_FACTURA", PARAMETRO_NUMERO_LOCAL_FACTURA)
                da_consulta.SelectCommand.Parameters.AddWithValue("@REGISTRO_FACTURA", PARAMETRO_REGISTRO_FACTURA)

                Dim dt_consulta As New DataTable
                ' An invoice with no linked receipts yields an empty table and an empty grid. The
                ' filled table stays usable after the connection is disposed.
                da_consulta.Fill(dt_consulta)

                ' With auto-generation off, only the designer-defined columns appear, and they
                ' must bind to the selected column names.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt_consulta
            End Using
        End Using

    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub
End Class
