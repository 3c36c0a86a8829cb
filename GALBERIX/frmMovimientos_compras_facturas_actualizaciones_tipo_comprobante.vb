''' <summary>
''' Elige el nuevo tipo de comprobante de las facturas de compra seleccionadas, entre los tipos de
''' comprobante de compra (como la factura de compra los lista). El que llama lee
''' txtTipo_comprobante.SelectedValue cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_compras_facturas_actualizaciones_tipo_comprobante

    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_compras_facturas_actualizaciones_tipo_comprobante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIRI = 1 OR RIOT = 1 OR OTRI = 1 OR OTOT = 1 ORDER BY DESCRIPCION", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            txtTipo_comprobante.DataSource = dt
            txtTipo_comprobante.ValueMember = "TIPO"
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
        End Using
        txtTipo_comprobante.SelectedIndex = -1
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_comprobante.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_actualizaciones_tipo_comprobante_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
