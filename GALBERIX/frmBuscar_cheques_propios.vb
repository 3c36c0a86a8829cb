' Collects search criteria for the company's own issued cheques and turns them into a SQL filter
' string; it does not run any query itself. The caller shows the form, then reads the public
' cancelado flag and, when it is False, the Where text, since both buttons only hide the form.
' Each input is validated in cmdAceptar_Click before any clause is built, and any failed check
' leaves Where and cancelado as they were. F3 opens the supplier search, and F12 accepts through
' the same path as the button.
Option Explicit On
Option Strict On

Imports Fenix_Datos_GT

Public Class frmBuscar_cheques_propios

    ''' <summary>
    ''' Starts as True so that dismissing the form any way other than accepting reads as cancelled;
    ''' only cmdAceptar_Click sets it to False.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds the condition without a leading WHERE keyword. Its columns belong to both
    ''' ASIENTOS_TESORERIA_CHEQUES_PROPIOS and ASIENTOS_TESORERIA, so it works only in a query where
    ''' both tables are in scope.
    ''' </summary>
    Public Where As String

    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click

        Dim codigo As Integer = oBuscar_proveedor.Buscar()
        ' An Integer compared with Nothing is compared with 0, so a returned code of 0 counts as
        ' no selection.
        If codigo <> Nothing Then

            txtNumero_proveedor.Text = codigo.ToString
            ' Called directly so the supplier name fills in at once, without waiting for the box
            ' to lose focus.
            txtNumero_proveedor_LostFocus(sender, e)

        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown

        If e.KeyCode = Keys.F3 Then

            cmdBuscarProveedor_Click(sender, e)

        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosEnteros)
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus

        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim

        Dim numero_proveedor As Integer

        ' Text that is not numeric leaves txtNombre showing its previous value.
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then

            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero_proveedor)

        End If

    End Sub

    Private Sub txtBanco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBanco.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Alfanumericos)


    End Sub

    Private Sub txtFecha_emision_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_desde.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosEnteros)


    End Sub

    Private Sub txtFecha_emision_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_hasta.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosEnteros)


    End Sub

    Private Sub txtFecha_pago_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro_desde.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosEnteros)


    End Sub

    Private Sub txtFecha_pago_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro_hasta.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosEnteros)


    End Sub

    Private Sub txtNumero_cheque_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cheque.KeyPress

        ' Cheque numbers may contain hyphens, so they are filtered as text and later matched
        ' exactly in quotes.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NumerosEnterosConGuion)

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim fecha_emision_desde, fecha_emision_hasta, fecha_cobro_desde, fecha_cobro_hasta As Date

        ' "  /  /" is what an empty date mask returns, so that value means no limit rather than a
        ' bad date.
        If (txtFecha_emision_desde.Text <> "  /  /") Then

            If Not Date.TryParse(txtFecha_emision_desde.Text, fecha_emision_desde) Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_emision_desde.Focus()
                Exit Sub

            End If

        End If

        If (txtFecha_emision_hasta.Text <> "  /  /") Then

            If Not Date.TryParse(txtFecha_emision_hasta.Text, fecha_emision_hasta) Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_emision_hasta.Focus()
                Exit Sub

            End If

        End If

        If (txtFecha_cobro_desde.Text <> "  /  /") Then

            If Not Date.TryParse(txtFecha_cobro_desde.Text, fecha_cobro_desde) Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_cobro_desde.Focus()
                Exit Sub

            End If

        End If

        If (txtFecha_cobro_hasta.Text <> "  /  /") Then

            If Not Date.TryParse(txtFecha_cobro_hasta.Text, fecha_cobro_hasta) Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_cobro_hasta.Focus()
                Exit Sub

            End If

        End If

        Dim numero_proveedor As Integer = Integer.MinValue
        If txtNumero_proveedor.Text <> "" Then

            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then

                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_proveedor.Focus()
                Exit Sub

            Else

                ' A number that parses but is not in the supplier table is still rejected, so the
                ' filter never names an unknown supplier.
                If Not oTABLA_PROVEEDORES.EXISTE(Integer.Parse(txtNumero_proveedor.Text)) Then

                    MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero_proveedor.Focus()
                    Exit Sub

                End If

            End If

        End If

        Where = ""

        ' The % on both sides matches bank names containing the text typed. Single quotes are
        ' doubled so they stay inside the literal.
        If txtBanco.Text <> "" Then

            Where += " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO LIKE '%" + txtBanco.Text.Replace("'", "''") + "%'"

        End If

        ' This is an exact match, unlike the LIKE used for the bank name.
        If txtNumero_cheque.Text <> "" Then

            Where += " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE = '" + txtNumero_cheque.Text.Replace("'", "''") + "'"

        End If

        ' The date boxes were checked above, so an IsDate pass here means the matching variable
        ' holds the parsed value. The yyyyMMdd form is compared as a string, for example 5 March
        ' 2021 becomes '20210305'.
        If IsDate(txtFecha_emision_desde.Text) Then

            Where += " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION >= '" + fecha_emision_desde.ToString("yyyyMMdd") + "'"

        End If

        If IsDate(txtFecha_emision_hasta.Text) Then

            Where += " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION <= '" + fecha_emision_hasta.ToString("yyyyMMdd") + "'"

        End If

        If IsDate(txtFecha_cobro_desde.Text) Then

            Where += " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_COBRO >= '" + fecha_cobro_desde.ToString("yyyyMMdd") + "'"

        End If

        If IsDate(txtFecha_cobro_hasta.Text) Then

            Where += " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_COBRO <= '" + fecha_cobro_hasta.ToString("yyyyMMdd") + "'"

        End If


        ' The number goes in without quotes. The checks above have already confirmed that it
        ' parses and exists.
        If txtNumero_proveedor.Text <> "" Then

            Where += " AND ASIENTOS_TESORERIA.NUMERO_PROVEEDOR = " + txtNumero_proveedor.Text

        End If


        If Where <> "" Then

            ' Every clause starts with " AND ", which is five characters, so this strips the first
            ' one. For example, " AND X = 1" becomes "X = 1".
            Where = Where.Substring(5)

        Else

            ' With no criteria at all, the caller receives CONST_FILTRO_NULO instead of an empty
            ' string.
            Where = CONST_FILTRO_NULO

        End If


        Me.cancelado = False
        ' The form is hidden rather than closed, so the caller can still read cancelado and Where
        ' from the same instance.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        cancelado = True
        Me.Hide()

    End Sub

    Private Sub frmBuscar_cheques_propios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then

            ' Runs the full validation, so F12 can still stop on an error message exactly as the
            ' button does.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

End Class
