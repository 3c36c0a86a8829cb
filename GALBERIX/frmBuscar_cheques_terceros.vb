' Collects search criteria for third-party cheques (bank, cheque number, issue and collection date
' ranges, client) and turns them into an SQL filter string stored in the public Where field. The
' caller shows the dialog, then reads cancelado and Where once it hides. Accept validates every
' filled date and the client number before building the filter. Any failure shows a message,
' focuses the bad field and returns, leaving cancelado and Where untouched. The client name is
' looked up from the number, whether it comes from the search dialog or is typed in.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmBuscar_cheques_terceros

    ''' <summary>
    ''' Starts True, so a caller reading it after the dialog is dismissed by other means sees a
    ''' cancellation. Only a completed Accept sets it False.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds the conditions joined by AND without a leading AND, or CONST_FILTRO_NULO when no
    ''' criterion was entered. It is rebuilt from scratch on each Accept.
    ''' </summary>
    Public Where As String


    Private Sub cmdBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCliente.Click


        Dim Resp As Integer

        Resp = oBuscar_cliente.Buscar()
        ' A result of 0 is treated as no selection and leaves the fields as they were.
        If Not Resp = 0 Then
            txtNumero_cliente.Text = Resp.ToString
            ' Setting Text does not move focus, so the handler is called directly to fill the
            ' client name.
            txtNumero_cliente_LostFocus(sender, e)
        End If


    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown

        ' F3 in the client box opens the same search as the button.
        If e.KeyCode = Keys.F3 Then cmdBuscarCliente_Click(sender, e)

    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        Dim Numero As Integer
        ' Empty or non-numeric text leaves the previous name in txtNombre.
        If Integer.TryParse(txtNumero_cliente.Text, Numero) Then txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(Numero)


    End Sub

    Private Sub txtBanco_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBanco.KeyPress

        KeyPressed(e, KeyPressedENUM.Todos)

    End Sub

    Private Sub txtFecha_emision_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_desde.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtFecha_emision_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_hasta.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtFecha_pago_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro_desde.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtFecha_pago_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro_hasta.KeyPress

        KeyPressed(e, KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtNumero_cheque_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cheque.KeyPress


        KeyPressed(e, KeyPressedENUM.NumerosPuntuacion)


    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        Dim Fecha_emision_desde As Date
        Dim Fecha_emision_hasta As Date
        Dim Fecha_cobro_desde As Date
        Dim Fecha_cobro_hasta As Date

        ' Text equal to "  /  /" counts as an empty date and skips validation, so that bound of
        ' the range is left open.
        If Not txtFecha_emision_desde.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_emision_desde.Text, Fecha_emision_desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_emision_desde.Focus()
                Return
            End If
        End If

        If Not txtFecha_emision_hasta.Text = "  /  /" Then

            If Not Date.TryParse(txtFecha_emision_hasta.Text, Fecha_emision_hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_emision_hasta.Focus()
                Return
            End If
        End If

        If Not txtFecha_cobro_desde.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_cobro_desde.Text, Fecha_cobro_desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_cobro_desde.Focus()
                Return
            End If
        End If

        If Not txtFecha_cobro_hasta.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_cobro_hasta.Text, Fecha_cobro_hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_cobro_hasta.Focus()
                Return
            End If
        End If

        Dim Numero_cliente As Int32 = Int32.MinValue

        If Not txtNumero_cliente.Text = "" Then
            If Not Int32.TryParse(txtNumero_cliente.Text, Numero_cliente) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Return
            Else
                ' A client number that parses but is not in the table is rejected before any
                ' filter is built.
                If Not oTABLA_CLIENTES.EXISTE(Integer.Parse(txtNumero_cliente.Text)) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero_cliente.Focus()
                    Return
                End If
            End If
        End If

        Where = ""
        ' Single quotes are doubled so the value stays inside the SQL literal. LIKE with % on both
        ' sides matches the bank as a substring.
        If Not txtBanco.Text = "" Then Where &= " AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS.BANCO LIKE '%" & txtBanco.Text.Replace("'", "''") & "%'"
        If Not txtNumero_cheque.Text = "" Then Where &= " AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_CHEQUE = '" & txtNumero_cheque.Text.Replace("'", "''") & "'"
        ' IsDate repeats the earlier check so that empty date fields add no condition. The parsed
        ' date is written as yyyyMMdd text.
        If IsDate(txtFecha_emision_desde.Text) Then Where &= " AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FECHA_EMISION >= '" & Fecha_emision_desde.ToString("yyyyMMdd") & "'"
        If IsDate(txtFecha_emision_hasta.Text) Then Where &= " AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FECHA_EMISION <= '" & Fecha_emision_hasta.ToString("yyyyMMdd") & "'"
        If IsDate(txtFecha_cobro_desde.Text) Then Where &= " AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FECHA_COBRO >= '" & Fecha_cobro_desde.ToString("yyyyMMdd") & "'"
        If IsDate(txtFecha_cobro_hasta.Text) Then Where &= " AND ASIENTOS_TESORERIA_CHEQUES_TERCEROS.FECHA_COBRO <= '" & Fecha_cobro_hasta.ToString("yyyyMMdd") & "'"
        ' The number goes in unquoted because it was already checked above to be a valid integer.
        If Not txtNumero_cliente.Text = "" Then Where &= " AND ASIENTOS_TESORERIA.NUMERO_CLIENTE = " & txtNumero_cliente.Text

        If Not Where = "" Then
            ' Removes the leading " AND " (5 characters). For example, " AND X = 1 AND Y = 2"
            ' becomes "X = 1 AND Y = 2".
            Where = Where.Substring(5)
        Else
            Where = mCONSTANTES.CONST_FILTRO_NULO
        End If

        cancelado = False

        ' Hide rather than Close keeps the instance alive, so the caller can still read Where and
        ' cancelado.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click

        cancelado = True

        ' Where is left as it was, so callers should check cancelado first.
        Me.Hide()

    End Sub

    Private Sub frmBuscar_cheques_terceros_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F12 from anywhere on the form runs the full Accept validation.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)

    End Sub

End Class
