''' <summary>
''' Elige el tipo del remito de venta (TIPOS_REMITO_VENTA). El tipo 0 (preguntar en cada remito)
''' solo se ofrece con parametro_admite_tipo_preguntar. El que llama lee tipo_remito_venta cuando
''' cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta

    ''' <summary>
    ''' cancelado starts True and Load sets it to True again, so only a successful Aceptar clears
    ''' it.
    ''' </summary>
    Public cancelado As Boolean = True
    Public parametro_admite_tipo_preguntar As Boolean
    Public tipo_remito_venta As mTiposGeneral.TiposRemitoVentaENUM

    Private Sub frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        ' Type 0 is returned only when @ADMITE_PREGUNTAR is 1. With the flag False the filter
        ' reduces to TIPO <> 0.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_REMITO_VENTA WHERE TIPO <> 0 OR @ADMITE_PREGUNTAR = 1 ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@ADMITE_PREGUNTAR", If(parametro_admite_tipo_preguntar, 1, 0))
            Dim dt As New DataTable
            da.Fill(dt)
            txtTipo_remito_venta.DataSource = dt
            txtTipo_remito_venta.ValueMember = "TIPO"
            txtTipo_remito_venta.DisplayMember = "DESCRIPCION"
        End Using
        ' An empty list skips preselection, which leaves SelectedValue Nothing, so Aceptar
        ' refuses.
        If txtTipo_remito_venta.Items.Count > 0 Then
            txtTipo_remito_venta.SelectedValue = CShort(tipo_remito_venta)
            ' If no row matches the preset type (for example type 0 while it is filtered out), the
            ' first row is selected instead.
            If txtTipo_remito_venta.SelectedIndex < 0 Then txtTipo_remito_venta.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If txtTipo_remito_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de remito.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_remito_venta.Focus()
            Exit Sub
        End If
        ' The value is converted to Integer and then to the enum, so tipo_remito_venta changes
        ' only on acceptance.
        tipo_remito_venta = CType(CInt(txtTipo_remito_venta.SelectedValue), mTiposGeneral.TiposRemitoVentaENUM)
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
