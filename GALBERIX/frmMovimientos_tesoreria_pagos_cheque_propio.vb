' Collects the data for a payment made with one of the company's own cheques: bank, cheque number,
' issue and collection dates, amount, treasury account, clause and how the cheque is delivered.
' The constructor fills the combos from SQL Server. cmdAceptar_Click validates the fields in a
' fixed order and rejects a cheque number already used by another record. For a deposited cheque
' it also asks for the beneficiary's bank account in a second form and keeps it in the DEPOSITO_
' fields. Both buttons only hide the form, so the caller can read CANCELADO, the controls and the
' public fields once the dialog returns.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_pagos_cheque_propio
    Inherits System.Windows.Forms.Form

    '----------------------------------------.
    'BANCO/CUENTA DEL DEPOSITO DEL BENEFICIARIO.
    '----------------------------------------.
    Public CANCELADO As Boolean = True
    Public PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA As Byte
    ''' <summary>
    ''' Zero means a new cheque; any other value is the record being edited, which the duplicate
    ''' check in cmdAceptar_Click excludes.
    ''' </summary>
    Public PARAMETRO_REGISTRO_ASIENTO_TESORERIA As Integer
    Public signo As Integer

    ''' <summary>
    ''' These values outlive each Accept click; they prefill the deposit dialog and are cleared when
    ''' the delivery type is not a deposit.
    ''' </summary>
    Public DEPOSITO_CODIGO_BANCO As String = ""
    Public DEPOSITO_CODIGO_SUCURSAL As String = ""
    Public DEPOSITO_NOMBRE_BANCO As String = ""
    Public DEPOSITO_NUMERO_CUENTA As String = ""

    Sub New()
        MyBase.New()

        InitializeComponent()

        Using adpBANCOS As New SqlDataAdapter("SELECT * FROM TABLA_BANCOS ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dttBANCOS As New DataTable
            adpBANCOS.Fill(dttBANCOS)
            Dim sourceTBL_BANCOS As New BindingSource
            sourceTBL_BANCOS.DataSource = dttBANCOS
            sourceTBL_BANCOS.Sort = "NOMBRE"
            txtCodigo_banco.DataSource = sourceTBL_BANCOS
            txtCodigo_banco.ValueMember = "CODIGO"
            txtCodigo_banco.DisplayMember = "NOMBRE"
            ' No bank is preselected, so the empty Text check in cmdAceptar_Click forces a choice.
            txtCodigo_banco.SelectedIndex = -1

        End Using

        Using adtTIPOS_CLAUSULA As New SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_CLAUSULA_CHEQUE ORDER BY TIPO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            adtTIPOS_CLAUSULA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dttTIPOS_CLAUSULA As New DataTable
            adtTIPOS_CLAUSULA.Fill(dttTIPOS_CLAUSULA)
            Dim BindingSourceClausula As New BindingSource
            BindingSourceClausula.DataSource = dttTIPOS_CLAUSULA
            ' The sort is on the text "TIPO - DESCRIPCION", so it is alphabetic: "10 - ..." comes
            ' before "2 - ...".
            BindingSourceClausula.Sort = "DESCRIPCION"
            txtTipo_clausula.DataSource = BindingSourceClausula
            txtTipo_clausula.DisplayMember = "DESCRIPCION"
            txtTipo_clausula.ValueMember = "TIPO"
            txtTipo_clausula.Text = ""
            ' Preselects the first clause in that sorted order; clearing Text first removes any
            ' typed text.
            txtTipo_clausula.SelectedIndex = 0
        End Using

        Using adpCUENTAS As New SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.CODIGO, " & "LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " & "FROM TABLA_CUENTAS_TESORERIA " & "WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT" & " ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            adpCUENTAS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)

            Dim dttCUENTAS As New DataTable
            adpCUENTAS.Fill(dttCUENTAS)

            txtCodigo_cuenta.DataSource = dttCUENTAS
            txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
            txtCodigo_cuenta.ValueMember = "CODIGO"

            ' When only one treasury account exists it is chosen automatically; otherwise
            ' SelectedValue stays Nothing until the user picks one, which cmdAceptar_Click
            ' requires.
            If dttCUENTAS.Rows.Count = 1 Then
                txtCodigo_cuenta.SelectedIndex = 0
            Else
                txtCodigo_cuenta.SelectedIndex = -1
            End If

        End Using

        ' The blank entry at index 0 lets cmdAceptar_Click detect a missing choice; index 1
        ' (delivery) is the default and index 2 (deposit) opens the deposit account dialog.
        txtTipo_entrega_cheque.Items.Add("")
        txtTipo_entrega_cheque.Items.Add("1 - Entrega de cheque")
        txtTipo_entrega_cheque.Items.Add("2 - Deposito de cheque")
        txtTipo_entrega_cheque.SelectedIndex = 1

    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        ' Checks run top to bottom, and the first failure shows a message, focuses the field and
        ' leaves the form open.
        If txtCodigo_banco.Text = "" Then
            oMessageBox.MostrarError("Ingrese el banco.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtCodigo_banco.Focus()
            Exit Sub
        End If

        If txtNumero_cheque.Text = "" Then
            oMessageBox.MostrarError("Indique el número de cheque.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtNumero_cheque.Focus()
            Exit Sub
        End If

        Dim mautPENSION As Date
        If Not Date.TryParse(txtFecha_emision.Text, mautPENSION) Then
            oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtFecha_emision.Focus()
            Exit Sub
        End If
        ' A date must pass both the parse and FechaChequesOk; both failures show the same message.
        If Not FechaChequesOk(txtFecha_emision.Text) Then
            oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtFecha_emision.Focus()
            Exit Sub
        End If

        Dim mautSITUACION As Date
        ' The text "  /  /", separators with no digits, counts as no collection date, which is
        ' then left at the default Date value instead of being checked.
        If txtFecha_cobro.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_cobro.Text, mautSITUACION) Then
                oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
                txtFecha_cobro.Focus()
                Exit Sub
            End If
            If Not FechaChequesOk(txtFecha_cobro.Text) Then
                oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
                txtFecha_cobro.Focus()
                Exit Sub
            End If
        Else
            mautSITUACION = Nothing
        End If

        Dim mnumIMPORTE As Decimal
        ' This parse accepts the grouped text written by txtImporte_LostFocus, for example
        ' "1,234.50" under a culture that uses a comma as the group separator.
        If Not Decimal.TryParse(txtImporte.Text, mnumIMPORTE) Then
            oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtImporte.Focus()
            Exit Sub
        End If
        If mnumIMPORTE <= 0 Then
            oMessageBox.MostrarError("No se admiten importes cero o negativo.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtImporte.Focus()
            Exit Sub
        End If

        If txtCodigo_cuenta.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Debe indicar la cuenta.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        ' If clause text was typed it must match a list item; with no text the value is set to 0.
        If txtTipo_clausula.Text <> "" Then
            If txtTipo_clausula.SelectedValue Is Nothing Then
                oMessageBox.MostrarError("Debe indicar la cláusula.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
                txtTipo_clausula.Focus()
                Exit Sub
            End If
        Else
            txtTipo_clausula.SelectedValue = 0
        End If

        ' Cheque numbers must be unique per bank. For a new record any existing match is rejected.
        If PARAMETRO_REGISTRO_ASIENTO_TESORERIA = 0 Then

            'Es un alta...
            '-------------

            If oASIENTOS_TESORERIA_CHEQUES_PROPIOS.EXISTE(txtCodigo_banco.Text, txtNumero_cheque.Text) Then
                oMessageBox.MostrarError("Número de cheque existente.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
                txtNumero_cheque.Focus()
                Exit Sub
            End If

        Else

            'Es una modificación...
            '----------------------

            If oASIENTOS_TESORERIA_CHEQUES_PROPIOS.EXISTE(txtCodigo_banco.Text, txtNumero_cheque.Text) Then

                ' When editing, a match is allowed only if it is the record being edited, so
                ' saving an unchanged cheque number still passes.
                If oASIENTOS_TESORERIA_CHEQUES_PROPIOS.SELECT_REGISTRO_ASIENTO_TESORERIA2(txtCodigo_banco.Text, txtNumero_cheque.Text) <> PARAMETRO_REGISTRO_ASIENTO_TESORERIA Then

                    oMessageBox.MostrarError("Número de cheque existente.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.", "", Nothing)
                    txtNumero_cheque.Focus()
                    Exit Sub

                End If

            End If

        End If


        ' Only treasury accounts of type BANCO can issue a cheque.
        If Not oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta.SelectedValue) = TiposCuentaTesoreriaENUM.BANCO Then
            oMessageBox.MostrarError("El tipo de la cuenta incompatible con la operación.", "MOVIMIENTOS > PAGO > CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        If txtTipo_entrega_cheque.SelectedIndex = 0 Then
            oMessageBox.MostrarError("Seleccione la forma de entrega.", "MOVIMIENTOS > PAGO > CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtTipo_entrega_cheque.Focus()
            Exit Sub
        End If

        If txtTipo_entrega_cheque.SelectedIndex = 2 Then

            Dim CANCELADO_BANCO_CUENTA_DEPOSITO As Boolean

            ' Uses the form's default instance. Because it is disposed after each use, the next
            ' access gets a new instance, which is why the saved values are copied back into it
            ' every time.
            With frmMovimientos_tesoreria_pagos_cheque_propio_depositado

                If DEPOSITO_CODIGO_BANCO <> "" Then
                    .txtDeposito_codigo_banco.SelectedValue = DEPOSITO_CODIGO_BANCO
                    .txtDeposito_codigo_sucursal.Text = DEPOSITO_CODIGO_SUCURSAL
                    .txtDeposito_numero_cuenta.Text = DEPOSITO_NUMERO_CUENTA
                End If

                .ShowDialog()

                ' The DEPOSITO_ fields change only when the deposit dialog is accepted; the bank
                ' name is looked up from the chosen code.
                If Not .cancelado Then

                    DEPOSITO_CODIGO_BANCO = .txtDeposito_codigo_banco.SelectedValue.ToString
                    DEPOSITO_CODIGO_SUCURSAL = .txtDeposito_codigo_sucursal.Text
                    DEPOSITO_NOMBRE_BANCO = oTABLA_BANCOS.SELECT_NOMBRE(.txtDeposito_codigo_banco.SelectedValue)
                    DEPOSITO_NUMERO_CUENTA = .txtDeposito_numero_cuenta.Text
                    CANCELADO_BANCO_CUENTA_DEPOSITO = False

                Else

                    CANCELADO_BANCO_CUENTA_DEPOSITO = True

                End If

                .Dispose()

            End With

            ' Cancelling the deposit dialog returns to this form with CANCELADO unchanged, so the
            ' user can adjust the data or cancel.
            If CANCELADO_BANCO_CUENTA_DEPOSITO Then
                Exit Sub
            End If

        Else

            ' Clears deposit data from any earlier deposit attempt so it is not returned with a
            ' delivered cheque.
            DEPOSITO_CODIGO_BANCO = ""
            DEPOSITO_CODIGO_SUCURSAL = ""
            DEPOSITO_NOMBRE_BANCO = ""
            DEPOSITO_NUMERO_CUENTA = ""

        End If

        CANCELADO = False

        ' Hide rather than Close keeps the controls readable by the caller after the dialog
        ' returns.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        ' Marks the form as cancelled, whatever the data, before hiding it.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtImporte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.Decimal)
    End Sub

    Private Sub txtImporte_LostFocus(sender As Object, e As System.EventArgs) Handles txtImporte.LostFocus

        Dim mnumIMPORTE As Decimal
        If Decimal.TryParse(txtImporte.Text, mnumIMPORTE) Then
            ' Only parseable text is rewritten, with group separators and two decimals: 1234.5
            ' becomes "1,234.50" under a culture that uses a comma and a point. Invalid text is
            ' kept for the check in cmdAceptar_Click.
            txtImporte.Text = Format(mnumIMPORTE, "#,###,###,##0.00")
        End If

    End Sub

    Private Sub txtNumero_cheque_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cheque.KeyPress
        KeyPressed(e, KeyPressedENUM.Texto)
    End Sub

    Private Sub txtNumero_cheque_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cheque.LostFocus
        ' Trimming means the uniqueness checks in cmdAceptar_Click compare the number without
        ' stray spaces.
        txtNumero_cheque.Text = txtNumero_cheque.Text.Trim
    End Sub

    Private Sub txtFecha_cobro_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_emision_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtCuenta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress
        KeyPressed(e, KeyPressedENUM.Combos)
    End Sub

    Private Sub txtTipo_conciliacion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Combos)
    End Sub

    Private Sub txtForma_entrega_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_entrega_cheque.KeyPress
        KeyPressed(e, KeyPressedENUM.Combos)
    End Sub

    Private Sub txtTipo_clausula_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_clausula.KeyPress
        KeyPressed(e, KeyPressedENUM.Combos)
    End Sub


    Private Sub txtCodigo_banco_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_banco.KeyPress
        KeyPressed(e, KeyPressedENUM.Texto)
    End Sub

    Private Sub cmdBuscar_codigo_banco_Click_1(sender As Object, e As EventArgs) Handles cmdBuscar_codigo_banco.Click
        oBuscar_tabla_bancos.Buscar()
        ' A CODIGO of 0 means the search returned no bank. Otherwise the bank is selected and a
        ' TAB keystroke moves focus on to the next control.
        If oBuscar_tabla_bancos.CODIGO <> 0 Then
            txtCodigo_banco.SelectedValue = oBuscar_tabla_bancos.CODIGO
            txtCodigo_banco.Focus()
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtFecha_cobro_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_cobro.GotFocus
        ' Selecting all the text lets a new date replace the old one when typed.
        txtFecha_cobro.SelectAll()
    End Sub

    Private Sub txtFecha_emision_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_emision.GotFocus
        ' Same as for the collection date: typing replaces the whole issue date.
        txtFecha_emision.SelectAll()
    End Sub

End Class
