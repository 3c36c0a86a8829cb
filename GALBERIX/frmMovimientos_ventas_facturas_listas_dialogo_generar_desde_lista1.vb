''' <summary>
''' Elige la lista de facturación (TABLA_LISTAS_FACTURACION) desde la que se generan los
''' comprobantes borrador. El que llama lee registro cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista1

    ''' <summary>
    ''' cancelado goes back to True on every Load. registro is the REGISTRO of the chosen list and
    ''' is meaningful only when cancelado is False.
    ''' </summary>
    Public cancelado As Boolean = True
    Public registro As Integer

    Private Sub frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        ' Only lists for the current REGISTRO_CUIT are loaded, ordered by DESCRIPCION; Fill opens
        ' and closes the connection itself.
        Using da As New SqlClient.SqlDataAdapter("SELECT REGISTRO, DESCRIPCION FROM TABLA_LISTAS_FACTURACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY DESCRIPCION", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim dt As New DataTable
            da.Fill(dt)
            txtLista.DataSource = dt
            txtLista.ValueMember = "REGISTRO"
            txtLista.DisplayMember = "DESCRIPCION"
        End Using
        ' Clearing the selection after binding forces an explicit choice. With nothing picked, or
        ' an empty table, SelectedValue is Nothing and Aceptar refuses.
        txtLista.SelectedIndex = -1
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If txtLista.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la lista de facturación.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLista.Focus()
            Exit Sub
        End If
        ' SelectedValue holds the REGISTRO column because of ValueMember.
        registro = CInt(txtLista.SelectedValue)
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
