Public Class frmMovimientos_recibos_comision_facturas

    ' The receipt's invoices, filled by the caller (RECIBOS_FACTURAS joined to VENTAS_FACTURAS:
    ' FECHA, NUMERO_FACTURA, IMPORTE, IMPORTE_NETO, VENDEDOR_IMPORTE_TOTAL). The form only shows them.
    Public PARAMETRO_TABLA As DataTable

    Private Sub frmMovimientos_recibos_comision_facturas_Load(sender As Object, e As EventArgs) Handles Me.Load
        dg.AutoGenerateColumns = False
        dg.DataSource = PARAMETRO_TABLA
        If PARAMETRO_TABLA Is Nothing Then
            RegistrosToolStripStatusLabel.Text = "0"
        Else
            RegistrosToolStripStatusLabel.Text = PARAMETRO_TABLA.Rows.Count.ToString
        End If
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
