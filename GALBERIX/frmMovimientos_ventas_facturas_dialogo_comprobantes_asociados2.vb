''' <summary>
''' Pide un comprobante asociado (tipo, punto de venta, número, CUIT del emisor y fecha) para la
''' lista de comprobantes asociados de la factura. El que llama lee los campos cuando CANCELADOR
''' queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2

    Public CANCELADOR As Boolean = True

    Private Sub frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADOR = True
        ' Types come sorted by description from the query itself and are bound straight to the
        ' combo, with no blank row.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE ORDER BY DESCRIPCION", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            txtTipo.DataSource = dt
            txtTipo.ValueMember = "TIPO"
            txtTipo.DisplayMember = "DESCRIPCION"
        End Using
        ' Binding selects the first type by itself; clearing the selection makes the user pick
        ' one, since Aceptar refuses a Nothing SelectedValue.
        txtTipo.SelectedIndex = -1
        ' The issuer CUIT starts as the one SELECT_CUIT returns for the current company register
        ' and can be edited.
        txtNumero_cuit.Text = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
        txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' One handler filters the keys of both number boxes.
    ''' </summary>
    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_de_punto_de_venta.KeyPress, txtNumero_de_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Checks run in screen order and stop at the first failure, focusing that field; later
        ' fields are not checked until it is corrected.
        Dim punto_venta As Integer, numero As Long, fecha As Date
        If txtTipo.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo.Focus()
            Exit Sub
        End If
        ' The sales point must be 1 to 99999: 99999 passes, 0 and 100000 are refused.
        If Not Integer.TryParse(txtNumero_de_punto_de_venta.Text, punto_venta) OrElse punto_venta <= 0 OrElse punto_venta > 99999 Then
            MessageBox.Show("Punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_de_punto_de_venta.Focus()
            Exit Sub
        End If
        ' The voucher number must be 1 to 99999999, eight digits at most; a ninth digit is
        ' refused.
        If Not Long.TryParse(txtNumero_de_comprobante.Text, numero) OrElse numero <= 0 OrElse numero > 99999999 Then
            MessageBox.Show("Número de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_de_comprobante.Focus()
            Exit Sub
        End If
        If Not mDB.CuitValido(txtNumero_cuit.Text) Then
            MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cuit.Focus()
            Exit Sub
        End If
        ' The same exact dd/MM/yyyy form that Load filled the date in.
        If Not Date.TryParseExact(txtFecha.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, fecha) Then
            MessageBox.Show("Fecha inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        ' Only reached when every check passed; the form hides so the caller can still read the
        ' fields.
        CANCELADOR = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADOR = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
