' Handles the customer part of a manual sales invoice form. Key filters limit what each text box
' accepts, and focus handlers select the existing text. The customer number box drives a lookup:
' when it loses focus, every customer field is cleared and, if the number parses, refilled from
' the customer row matching the current REGISTRO_CUIT and that number. The search button, or F3 in
' the number box, gets a number from oBuscar_cliente, writes it into the box and calls the same
' lookup directly.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Imports System.Data.SqlClient

Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

    Private Sub txtFecha_vencimiento_pago_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vencimiento_pago.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_LETRAS)
    End Sub

    Private Sub txtDomicilio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        txtCalle.SelectAll()
    End Sub
    Private Sub txtDomicilio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_LETRAS)

    End Sub

    Private Sub txtLocalidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub
    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_LETRAS)


    End Sub

    Private Sub txtCP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus

        txtCP.SelectAll()

    End Sub
    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)

    End Sub

    Private Sub txtNumero_cliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.GotFocus

        txtNumero_cliente.SelectAll()

    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown

        ' F3 reuses the button handler, so keyboard and mouse searches take the same path.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If

    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress

        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)

    End Sub

    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        Dim Numero_cliente As Integer

        ' Clearing comes before parsing, so a blank or non-numeric entry leaves the fields empty
        ' instead of still showing the previous customer.
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""

        txtNombre.Text = ""

        txtTipo_condicion_iva.SelectedIndex = -1
        txtTipo_condicion_venta.SelectedIndex = -1

        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        ' The province is reset to its first entry rather than to no selection, and only when the
        ' list has items, because index 0 on an empty list would throw.
        If txtCodigo_provincia.Items.Count > 0 Then
            txtCodigo_provincia.SelectedIndex = 0
        End If

        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        ' For example, "12a" or "" fails here and leaves the fields cleared, while " 42 " was
        ' trimmed to "42" above and goes on to the query.
        If Int32.TryParse(txtNumero_cliente.Text, Numero_cliente) = False Then
            ' si el valor del campo es no numerico
            Exit Sub
        End If

        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' Matching on REGISTRO_CUIT as well as NUMERO lets the same customer number exist
            ' under different registrations. Only the first row read is used.
            Using cm As New SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO", Numero_cliente)
                Dim dr As SqlDataReader = cm.ExecuteReader

                If dr.Read = True Then
                    ' The document type comes from a separate oTABLA_CLIENTES call keyed only by
                    ' the customer number, not from this row.
                    txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(Numero_cliente)
                    txtNumero_documento.Text = dr("numero_documento").ToString

                    txtNombre.Text = dr("NOMBRE").ToString

                    ' These combos receive raw column values, which must match their value members
                    ' for an item to be selected.
                    txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")
                    txtTipo_condicion_venta.SelectedValue = dr("condicion_venta")

                    txtCalle.Text = dr("calle").ToString
                    txtNumero_casa.Text = dr("numero_casa").ToString
                    txtPiso.Text = dr("piso").ToString
                    txtDpto.Text = dr("dpto").ToString
                    txtLocalidad.Text = dr("localidad").ToString
                    txtCP.Text = dr("cp").ToString

                    txtCodigo_provincia.SelectedValue = dr("codigo_provincia")

                End If

                ' With no matching row, the fields simply stay as cleared above.
                dr.Close()
            End Using
        End Using

    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click

        Dim Numero_cliente As Integer

        Numero_cliente = oBuscar_cliente.Buscar

        ' A result of zero from Buscar is treated as no choice, and the box is left untouched.
        If Numero_cliente <> 0 Then

            txtNumero_cliente.Text = Numero_cliente.ToString
            txtNumero_cliente.Focus()
            ' The lookup is run directly so the customer loads at once. The queued TAB then moves
            ' focus on from the number box, which can raise LostFocus and repeat the lookup.
            txtNumero_cliente_LostFocus(sender, e)
            SendKeys.Send("{TAB}")

        End If

    End Sub
End Class
