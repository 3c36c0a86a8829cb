' Handles client entry on the manual invoice form. It restricts what can be typed in the locality,
' postal code and client number boxes, and selects their contents on focus. When the client number
' box loses focus, the client's fiscal and address fields are filled from the database. The search
' button, or F3 in the number box, gets a number from oBuscar_cliente, writes it into the box and
' runs that same lookup before moving focus to dg.
Partial Public Class frmMovimientos_ventas_facturas_manual_B
    Inherits System.Windows.Forms.Form

    Private Sub txtLocalidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Mayusculas)
    End Sub

    Private Sub txtCP_GotFocus(sender As Object, e As EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtCP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtNumero_cliente_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 goes through the search button's handler, passing the KeyEventArgs on as plain
        ' EventArgs.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_cliente.LostFocus
        ' All client fields are cleared first, so a number that fails to parse or matches no row
        ' leaves them blank rather than showing the previous client.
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

        ' Province goes back to its first entry instead of -1; the count check avoids an exception
        ' when setting index 0 on an empty list.
        If txtCodigo_provincia.Items.Count > 0 Then
            txtCodigo_provincia.SelectedIndex = 0
        End If

        ' The trimmed text is written back, so " 12 " both parses and displays as "12".
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        Dim numero As Integer

        If Integer.TryParse(txtNumero_cliente.Text, numero) Then
            Using SQLConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SQLConnection.Open()

                ' The lookup matches on REGISTRO_CUIT as well as NUMERO, so the same client number
                ' can exist under different registers.
                Using SqlCommand As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", SQLConnection)
                    SqlCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    SqlCommand.Parameters.AddWithValue("@NUMERO", numero)

                    Dim rs As SqlClient.SqlDataReader = SqlCommand.ExecuteReader

                    ' Only the first returned row is used.
                    If rs.Read Then
                        ' Document type comes from a separate call keyed by the client number, not
                        ' from this reader row.
                        txtTipo_documento.SelectedValue = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(numero)
                        txtNumero_documento.Text = rs.Item("numero_documento").ToString
                        txtNombre.Text = rs.Item("NOMBRE").ToString
                        txtTipo_condicion_iva.SelectedValue = rs.Item("condicion_iva")
                        txtTipo_condicion_venta.SelectedValue = rs.Item("condicion_venta")
                        txtCalle.Text = rs.Item("calle").ToString
                        txtNumero_casa.Text = rs.Item("numero_casa").ToString
                        txtPiso.Text = rs.Item("piso").ToString
                        txtDpto.Text = rs.Item("dpto").ToString
                        txtLocalidad.Text = rs.Item("localidad").ToString
                        txtCP.Text = rs.Item("cp").ToString
                        txtCodigo_provincia.SelectedValue = rs.Item("codigo_provincia")
                    End If

                    rs.Close()
                End Using
            End Using
        End If
    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        Dim numero = oBuscar_cliente.Buscar()

        ' Integer.MinValue from Buscar means nothing was chosen, so the fields stay as they are.
        If numero <> Integer.MinValue Then
            txtNumero_cliente.Text = numero.ToString
            ' Calling the LostFocus handler directly makes the lookup run, because setting Text in
            ' code does not raise LostFocus.
            txtNumero_cliente_LostFocus(sender, e)
            dg.Focus()
        End If
    End Sub
End Class
