''' <summary>
''' Collects one cash adjustment (a date, a treasury account code, an exchange rate, a debit or
''' credit amount, a name and observations) and hands it back to the caller, which reads the
''' controls after the form hides. Accept checks the fields in screen order and stops at the first
''' failure. Only when every check passes does it clear CANCELADO and hide, so the caller can tell a
''' completed entry from an abandoned one. Leaving the debit box clears the credit box, and the
''' reverse, so that usually only one side holds a value. F12 anywhere on the form runs Accept,
''' through KeyPreview.
''' </summary>
Public Class frmMovimientos_tesoreria_planilla_caja_ajustes_caja
    Public signo As Integer
    ''' <summary>
    ''' Starts True, so a form hidden by any route other than a successful Accept reports that it
    ''' was cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

#Region "EVENTOS DE FORMULARIO"
    Private Sub frmMovimientos_tesoreria_planilla_caja_ajustes_caja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the exchange rate to 1, so an entry in the local currency needs no typing.
        txtTipo_cambio.Text = "1"
        ' Lets the form's KeyDown handler see F12 before the focused text box does.
        Me.KeyPreview = True
    End Sub

#End Region

    Private Sub txtImporte_debe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_debe.KeyPress
        ' The minus sign may be typed here, but Accept still rejects a negative debit.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.DECIMAL_MAS_SIGNO_MENOS)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hide keeps the instance and its controls alive, so the caller can still read CANCELADO
        ' after the dialog returns.
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim dFECHA As Date
        ' TryParse uses the current culture, while the date picker writes the text in dd/MM/yyyy
        ' form.
        If Not Date.TryParse(txtFecha.Text, dFECHA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        Dim iCodigo_cuenta As Short
        ' The code must fit a Short, so for example "40000" fails here and shows the error.
        If Not Short.TryParse(txtCodigo_cuenta.Text, iCodigo_cuenta) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Código inválido.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        Dim dTipo_cambio As Decimal
        ' A blank rate skips parsing and leaves dTipo_cambio at 0 rather than the form's default
        ' of 1.
        If txtTipo_cambio.Text <> "" Then
            If Not Decimal.TryParse(txtTipo_cambio.Text, dTipo_cambio) Then
                MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipo_cambio.Focus()
                Exit Sub
            End If
        End If

        Dim dImporte_debe As Decimal
        ' Blank amounts are allowed, so with both debit and credit blank, both stay 0 and Accept
        ' still succeeds.
        If txtImporte_debe.Text <> "" Then
            If Not Decimal.TryParse(txtImporte_debe.Text, dImporte_debe) Then
                MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtImporte_debe.Focus()
                Exit Sub
            End If
        End If
        Dim dImporte_haber As Decimal
        If txtImporte_haber.Text <> "" Then
            If Not Decimal.TryParse(txtImporte_haber.Text, dImporte_haber) Then
                MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtImporte_haber.Focus()
                Exit Sub
            End If
        End If
        ' The sign is checked only after parsing, so "-5" parses to -5 and is stopped here.
        If dImporte_debe < 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Los valores negativos no están admitidos.", "MOVIMIENTOS > TESORERIA > EFECTIVO", "", Nothing)
            txtImporte_debe.Focus()
            Exit Sub
        End If
        If dImporte_haber < 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Los valores negativos no están admitidos.", "MOVIMIENTOS > TESORERIA > EFECTIVO", "", Nothing)
            txtImporte_haber.Focus()
            Exit Sub
        End If

        ' This is the only place CANCELADO becomes False, and it is reached only after every check
        ' above has passed.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_valores_efectivo_con_codigo_cuenta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' Runs exactly the same validation as clicking Accept; the KeyEventArgs passed as e is
            ' not used by that handler.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtImporte_haber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_haber.GotFocus
        txtImporte_haber.SelectAll()
    End Sub

    Private Sub txtImporte_debe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_debe.GotFocus
        txtImporte_debe.SelectAll()
    End Sub

    Private Sub txtImporte_haber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_haber.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.DECIMAL_MAS_SIGNO_MENOS)
    End Sub

    Private Sub txtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.TEXTO_MAYUSCULAS)
    End Sub

    Private Sub txtObservaciones_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObservaciones.LostFocus
        txtObservaciones.Text = txtObservaciones.Text.Trim
    End Sub

    Private Sub txtImporte_debe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_debe.LostFocus
        ' Leaving a non-empty debit clears the credit. It then rewrites the debit with two
        ' decimals in the current culture, so "12.5" becomes "12.50". Text that does not parse is
        ' left as typed, and Accept rejects it later.
        If txtImporte_debe.Text <> "" Then
            If txtImporte_debe.Text <> "" Then
                txtImporte_haber.Text = ""
            End If
            Dim dImporte As Decimal
            If Decimal.TryParse(txtImporte_debe.Text, dImporte) Then
                txtImporte_debe.Text = Format(dImporte, "0.00")
            End If
        End If
    End Sub

    Private Sub txtImporte_haber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_haber.LostFocus
        ' Mirrors the debit handler: a non-empty credit clears the debit and is reformatted to two
        ' decimals, so "3" becomes "3.00".
        If txtImporte_haber.Text <> "" Then
            If txtImporte_haber.Text <> "" Then
                txtImporte_debe.Text = ""
            End If
            Dim dImporte As Decimal
            If Decimal.TryParse(txtImporte_haber.Text, dImporte) Then
                txtImporte_haber.Text = Format(dImporte, "0.00")
            End If
        End If
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.TEXTO_MAYUSCULAS)
    End Sub

    Private Sub cmdBuscarCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaTesoreria.Click
        Dim iresp As Short = oBuscar_tabla_cuentas_tesoreria.Buscar()
        ' A result of 0 is taken as no selection and leaves the code and description unchanged.
        If iresp <> 0 Then
            txtCodigo_cuenta.Text = iresp.ToString
            txtDescripcion_cuenta.Text = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(iresp)
            ' Moving focus here selects the code through GotFocus; when focus leaves, LostFocus
            ' looks up the description again.
            txtCodigo_cuenta.Focus()
        End If
    End Sub

    Private Sub txtCodigo_cuenta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta.GotFocus
        txtCodigo_cuenta.SelectAll()
    End Sub

    Private Sub txtCodigo_cuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta.LostFocus
        Dim iCodigo_cuenta As Short
        ' An empty or unparsable code blanks the description; a valid code shows the description
        ' that the account table returns for it.
        If Not Short.TryParse(txtCodigo_cuenta.Text, iCodigo_cuenta) Then
            txtDescripcion_cuenta.Text = ""
        Else
            txtDescripcion_cuenta.Text = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(iCodigo_cuenta)
        End If
    End Sub

    Private Sub txtCodigo_cuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ENTERO_POSITIVO)
    End Sub

    Private Sub txtTipo_cambio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_cambio.GotFocus
        txtTipo_cambio.SelectAll()
    End Sub

    Private Sub txtTipo_cambio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_cambio.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.DECIMAL_MAS_SIGNO_MENOS)
    End Sub

    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        ' Writes the picked date in dd/MM/yyyy form, then focuses the text box and sends TAB, so
        ' focus moves on as if the user had tabbed out.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.ENTERO_POSITIVO)
    End Sub
End Class
