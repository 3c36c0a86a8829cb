' A dialog that collects the amount, bank and treasury account for a transfer payment, then hides
' itself and reports the outcome through the public cancelado flag. The constructor fills the bank
' and account combo boxes from the database, and the account list is limited to the current
' registration. The key handlers limit which characters each field accepts. Aceptar checks the
' amount, the bank and the account in a fixed order, then clears cancelado. The form is hidden
' rather than closed, so its controls keep their values after it returns.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_pagos_transferencias

    ''' <summary>
    ''' This starts True, so any exit other than a successful Aceptar reads as cancelled; only
    ''' cmdAceptar_Click sets it to False.
    ''' </summary>
    Public cancelado As Boolean = True
    Public signo As Integer

    Sub New()
        InitializeComponent()

        ' The banks are sorted by NOMBRE both in SQL and in the BindingSource. Clearing Text
        ' afterwards leaves the box showing no bank, even though binding selects the first row.
        Using cmd_datos As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_BANCOS ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER)

            Dim dt As New DataTable
            cmd_datos.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"
            txtCodigo_banco.DataSource = bs
            txtCodigo_banco.ValueMember = "CODIGO"
            txtCodigo_banco.DisplayMember = "NOMBRE"
            txtCodigo_banco.Text = ""

        End Using

        ' Each label joins code and description, for example code 12 and "Caja" give "12 - Caja".
        ' LTRIM is needed because STR pads the number with leading spaces.
        Using daCuentas As New SqlClient.SqlDataAdapter("" _
                                          & "SELECT TABLA_CUENTAS_TESORERIA.CODIGO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " _
                                          & "FROM TABLA_CUENTAS_TESORERIA " _
                                          & "WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT " _
                                          & "ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO" _
                                          , mDB.CADENA_CONEXION_SQLSERVER)
            daCuentas.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

            Dim dtBco As New DataTable
            daCuentas.Fill(dtBco)

            txtCodigo_cuenta.DataSource = dtBco
            txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
            txtCodigo_cuenta.ValueMember = "CODIGO"

            ' With exactly one account it is chosen automatically. Otherwise nothing is selected,
            ' so the user must pick one before the SelectedValue check in Aceptar passes.
            If dtBco.Rows.Count = 1 Then
                txtCodigo_cuenta.SelectedIndex = 0
            Else
                txtCodigo_cuenta.SelectedIndex = -1
            End If

        End Using

    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        Dim value As Decimal
        ' A parsable amount such as 1234.5 is rewritten as 1,234.50 under the current culture.
        ' Unparsable text is left as typed for Aceptar to reject.
        If Decimal.TryParse(Me.txtImporte.Text, value) Then Me.txtImporte.Text = Format(value, "#,###,###,##0.00")
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim value As Decimal

        ' Each check, on failure, shows a message, focuses the offending control and exits, so
        ' cancelado stays True.
        If Not Decimal.TryParse(txtImporte.Text, value) Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If


        ' The bank is checked only by its displayed text being non-blank.
        If txtCodigo_banco.Text.Trim = "" Then
            MessageBox.Show("Falta el nombre del banco.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_banco.Focus()
            Exit Sub
        End If
        If txtCodigo_cuenta.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If
        ' The selected code is converted to Short to look up the account type, and only accounts
        ' of type BANCO are accepted for this operation.
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(CType(txtCodigo_cuenta.SelectedValue, Short)) <> mTiposGeneral.TiposCuentaTesoreriaENUM.BANCO Then
            oMessageBox.MostrarError("El tipo de la cuenta incompatible con la operación.", "MOVIMIENTOS > PAGO > INGRESO O EGRESO DE OTROS VALORES > Aceptar.", "", Nothing)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        cancelado = False
        Me.Hide()
    End Sub

    Private Sub txtDetalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.TEXTOSINCOMILLAS)
    End Sub

    Private Sub txtCuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets typing replace the current value.
    ''' </summary>
    Private Sub txtBanco_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_banco.GotFocus
        txtCodigo_banco.SelectAll()
    End Sub

    Private Sub txtBanco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_banco.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.TEXTOSINCOMILLAS)
    End Sub

    Private Sub txtCodigo_sucursal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_sucursal.GotFocus
        txtCodigo_sucursal.SelectAll()
    End Sub

    Private Sub txtCodigo_sucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_sucursal.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTEROS)
    End Sub

    Private Sub txtNumero_cuenta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cuenta.GotFocus
        txtNumero_cuenta.SelectAll()
    End Sub

    Private Sub txtNumero_cuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cuenta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTEROS)
    End Sub

    Private Sub cmdBuscar_codigo_banco_Click(sender As Object, e As EventArgs) Handles cmdBuscar_codigo_banco.Click

        oBuscar_tabla_bancos.Buscar()

        ' A CODIGO of zero after the search means nothing was chosen, so the combo box is left
        ' unchanged.
        If oBuscar_tabla_bancos.CODIGO <> 0 Then

            txtCodigo_banco.SelectedValue = oBuscar_tabla_bancos.CODIGO
            txtCodigo_banco.Focus()
            ' The simulated TAB moves focus on to the next control once the bank is set.
            SendKeys.Send("{TAB}")

        End If


    End Sub
End Class
