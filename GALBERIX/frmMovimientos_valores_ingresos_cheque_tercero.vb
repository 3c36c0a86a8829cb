' Captures one cheque's data for a treasury entry and validates it before handing it back to the
' caller. The constructor fills the bank, clause-type and treasury-account combo boxes from SQL
' Server. cmdAceptar runs the checks in a fixed order and stops at the first failure, focusing the
' control at fault. When every check passes, it sets cancelado to False and hides the form, so the
' caller can read the controls afterwards. The caller must assign the PARAMETRO_ fields before the
' user clicks Aceptar, because the duplicate checks read them.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_valores_ingresos_cheque_tercero

    ''' <summary>
    ''' Together with PARAMETRO_REGISTRO_ASIENTO_TESORERIA, this is passed to CUENTA_ENTRADAS and
    ''' CUENTA_SALIDAS when counting earlier movements of the same cheque.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA As Byte

    Public PARAMETRO_REGISTRO_ASIENTO_TESORERIA As Integer

    ''' <summary>
    ''' Rows with this RENGLON_IMPUTACION are excluded from the in-memory duplicate search, so the
    ''' line being edited never matches itself.
    ''' </summary>
    Public PARAMETRO_RENGLON_IMPUTACION As Integer

    ''' <summary>
    ''' Its ASIENTOS_TESORERIA_CHEQUES_TERCEROS table holds the cheques already on the current entry
    ''' and is searched on Aceptar, so it must be set before then.
    ''' </summary>
    Public PARAMETRO_ASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA

    ''' <summary>
    ''' Starts True and becomes False only at the end of cmdAceptar_Click, after every check has
    ''' passed; Cancelar and any early exit leave it True.
    ''' </summary>
    Public cancelado As Boolean = True

    Public Sub New()

        Me.InitializeComponent()
        ' SelectedIndex -1 leaves the bank combo blank, so Aceptar rejects the form until a bank
        ' is chosen.
        Using DAbanco As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_BANCOS " & "ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER)
            Dim DTbanco As New DataTable
            DAbanco.Fill(DTbanco)
            Dim BSbanco As New BindingSource
            BSbanco.DataSource = DTbanco
            BSbanco.Sort = "NOMBRE"
            txtCodigo_banco.DataSource = BSbanco
            txtCodigo_banco.ValueMember = "CODIGO"
            txtCodigo_banco.DisplayMember = "NOMBRE"
            txtCodigo_banco.SelectedIndex = -1
        End Using

        Using DAclausula As New SqlClient.SqlDataAdapter("SELECT " & _
                "TIPO, " & _
                "LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION " & _
                        "FROM TIPOS_CLAUSULA_CHEQUE " & _
                        "ORDER BY TIPO", CADENA_CONEXION_SQLSERVER)
            DAclausula.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim DTclausula As New DataTable
            DAclausula.Fill(DTclausula)
            Dim BSclausula As New BindingSource
            BSclausula.DataSource = DTclausula
            BSclausula.Sort = "DESCRIPCION"
            txtTipo_clausula.DataSource = BSclausula
            txtTipo_clausula.DisplayMember = "DESCRIPCION"
            txtTipo_clausula.ValueMember = "TIPO"
            ' The text is cleared and then the first item is selected. The list is sorted as text
            ' on DESCRIPCION, so "10 - ..." comes before "2 - ...".
            txtTipo_clausula.Text = ""
            txtTipo_clausula.SelectedIndex = 0
        End Using

        Using DAcuentas As New SqlClient.SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.CODIGO, " & _
                                  "LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " & _
                                        "FROM TABLA_CUENTAS_TESORERIA " & _
                                        "WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT " & _
                                        "ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO", CADENA_CONEXION_SQLSERVER)
            DAcuentas.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim DTcuentas As New DataTable
            DAcuentas.Fill(DTcuentas)
            txtCodigo_cuenta.DataSource = DTcuentas
            txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
            txtCodigo_cuenta.ValueMember = "CODIGO"
            ' An account is preselected only when exactly one exists; otherwise SelectedValue
            ' stays Nothing until the user picks one, and Aceptar refuses it.
            If DTcuentas.Rows.Count = 1 Then
                txtCodigo_cuenta.SelectedIndex = 0
            Else
                txtCodigo_cuenta.SelectedIndex = -1
            End If
        End Using

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        If txtCodigo_banco.Text = "" Then
            oMessageBox.MostrarError("Ingrese el banco.", "MOVIMIENTOS > TESORERIA > INGRESOS")
            txtCodigo_banco.Focus()
            Exit Sub
        End If

        If txtNumero_cheque.Text = "" Then
            oMessageBox.MostrarError("Indique el número de cheque.", "MOVIMIENTOS > TESORERIA > INGRESOS")
            txtNumero_cheque.Focus()
            Exit Sub
        End If

        Dim fecha_emision As Date
        If Not Date.TryParse(txtFecha_emision.Text, fecha_emision) Then
            oMessageBox.MostrarError("Fecha de emisión inválida.", "MOVIMIENTOS > TESORERIA > INGRESOS")
            txtFecha_emision.Focus()
            Exit Sub
        End If

        ' The range rule is delegated to FechaChequesOk, which receives the raw text rather than
        ' the parsed date.
        If Not FechaChequesOk(txtFecha_emision.Text) Then
            oMessageBox.MostrarError("Fecha de emisión fuera de rengo.", "MOVIMIENTOS > TESORERIA > INGRESOS")
            txtFecha_emision.Focus()
            Exit Sub
        End If

        Dim fecha_cobro As Date
        ' "  /  /" is the text of an empty masked date field. A blank collection date is allowed
        ' and becomes #12:00:00 AM#, which is January 1 of year 1.
        If txtFecha_cobro.Text <> "  /  /" Then

            If Not Date.TryParse(txtFecha_cobro.Text, fecha_cobro) Then
                oMessageBox.MostrarError("Fecha de cobro inválida.", "MOVIMIENTOS > TESORERIA > INGRESOS")
                txtFecha_cobro.Focus()
                Exit Sub
            End If

            If Not FechaChequesOk(txtFecha_cobro.Text) Then
                oMessageBox.MostrarError("Fecha de cobro fuera de rengo.", "MOVIMIENTOS > TESORERIA > INGRESOS")
                txtFecha_cobro.Focus()
                Exit Sub
            End If

        Else
            fecha_cobro = #12:00:00 AM#
        End If

        Dim importe As Decimal
        ' Parsing uses the current culture and the default Number style, which accepts thousands
        ' separators. Text reformatted by txtImporte_LostFocus, such as "1,234.50", therefore
        ' parses back to 1234.5.
        If Not Decimal.TryParse(txtImporte.Text, importe) Then
            oMessageBox.MostrarError("Importe inválido.", "MEDIOS DE PAGO > INGRESO DE CHEQUES")
            txtImporte.Focus()
            Exit Sub
        End If

        If importe <= 0 Then
            oMessageBox.MostrarError("No se admiten importes cero o negativo.", "MEDIOS DE PAGO > INGRESO DE CHEQUES")
            txtImporte.Focus()
            Exit Sub
        End If

        If txtCodigo_cuenta.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Debe indicar la cuenta.", "MEDIOS DE PAGO > INGRESO DE CHEQUES")
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        ' A blank clause is filled with SIN_INFORMAR. Text that matches no list item leaves
        ' SelectedValue as Nothing and is rejected.
        If txtTipo_clausula.Text <> "" Then
            If txtTipo_clausula.SelectedValue Is Nothing Then
                oMessageBox.MostrarError("Debe indicar la cláusula.", "MOVIMIENTOS > PAGO CON CHEQUE PROPIO > Aceptar.")
                txtTipo_clausula.Focus()
                Exit Sub
            End If

        Else
            txtTipo_clausula.SelectedValue = TiposClausulaChequeENUM.SIN_INFORMAR
        End If

        ' Both counts are keyed by the combo's Text, which is the displayed NOMBRE rather than the
        ' CODIGO, plus the cheque number.
        Dim CantidadEntradas As Integer = oASIENTOS_TESORERIA_CHEQUES_TERCEROS.CUENTA_ENTRADAS(
            PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA,
            PARAMETRO_REGISTRO_ASIENTO_TESORERIA,
            txtCodigo_banco.Text,
            txtNumero_cheque.Text
            )
        Dim CantidadSalidas As Integer = oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CUENTA_SALIDAS(
            PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA,
            PARAMETRO_REGISTRO_ASIENTO_TESORERIA,
            txtCodigo_banco.Text,
            txtNumero_cheque.Text
            )

        ' More entries than exits means the cheque is still held. For example, 2 entries and 1
        ' exit is rejected, while 1 and 1 lets the cheque be taken in again.
        If CantidadEntradas > CantidadSalidas Then
            oMessageBox.MostrarError("Número de cheque existente en cartera.", "MEDIOS DE PAGO > INGRESO DE CHEQUES")
            txtNumero_cheque.Focus()
            Exit Sub
        End If

        ' Single quotes are doubled so they cannot end the DataTable.Select string literal early.
        ' Excluding the current RENGLON_IMPUTACION lets the line being edited keep its own number.
        Dim CantidadLEN As Integer = DirectCast(PARAMETRO_ASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS, DataTable).Select("BANCO = '" & txtCodigo_banco.Text.Replace("'", "''") & "' AND " & _
                                                    "NUMERO_CHEQUE = '" & txtNumero_cheque.Text.Replace("'", "''") & "' AND " & _
                                                    "RENGLON_IMPUTACION <> " & PARAMETRO_RENGLON_IMPUTACION).Count

        ' The Integer count converts to Boolean, so any nonzero match blocks the cheque.
        If CantidadLEN Then
            oMessageBox.MostrarError("El Número de cheque ya había sido ingresado.", "MEDIOS DE PAGO > INGRESO DE CHEQUES")
            txtNumero_cheque.Focus()
            Exit Sub
        End If

        ' The chosen treasury account must be in PESOS.
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO_MONEDA(txtCodigo_cuenta.SelectedValue) <> TiposMonedaENUM.PESOS Then
            oMessageBox.MostrarError("La cuenta no está en moneda local.", "MEDIOS DE PAGO > INGRESO DE CHEQUES")
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        ' The account must also be of type CAJA_Y_BANCOS; both lookups use the combo's CODIGO
        ' value.
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(txtCodigo_cuenta.SelectedValue) <> TiposCuentaTesoreriaENUM.CAJA_Y_BANCOS Then
            oMessageBox.MostrarError("El tipo de la cuenta incompatible con la operación.", "MOVIMIENTOS > PAGO > INGRESO DE CHEQUES > Aceptar.")
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        cancelado = False

        ' The form is hidden rather than closed, so the instance and its control values stay
        ' available to whoever showed it.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        cancelado = True

        Me.Hide()

    End Sub

    Private Sub txtImporte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte.KeyPress

        ' KeyPressed filters keystrokes as the enum argument requests; here only digits and a
        ' point reach the amount box.
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_Y_PUNTO)

    End Sub

    Private Sub txtImporte_LostFocus(sender As Object, e As EventArgs) Handles txtImporte.LostFocus

        Dim importe As Decimal
        If Decimal.TryParse(txtImporte.Text, importe) Then
            ' The amount is reformatted only when it parses; otherwise the text is left for
            ' Aceptar to reject. For example, 1234.5 displays with two decimals and grouping, as
            ' "1,234.50" in a culture using comma grouping.
            txtImporte.Text = Format(importe, "#,###,###,##0.00")
        End If

    End Sub

    Private Sub txtNumero_cheque_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cheque.KeyPress

        KeyPressed(e, KeyPressedENUM.SIN_COMILLA_SIMPLE)

    End Sub

    Private Sub txtNumero_cheque_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_cheque.LostFocus

        ' Trimming here means the duplicate checks in Aceptar compare the number without
        ' surrounding spaces.
        txtNumero_cheque.Text = txtNumero_cheque.Text.Trim

    End Sub

    Private Sub txtBanco_KeyPress(sender As Object, e As KeyPressEventArgs)

        KeyPressed(e, KeyPressedENUM.SIN_COMILLA_SIMPLE)

    End Sub

    Private Sub txtFecha_cobro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_cobro.KeyPress

        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_BARRA)

    End Sub

    Private Sub txtFecha_emision_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_emision.KeyPress

        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_BARRA)

    End Sub

    Private Sub txtCuenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress

        KeyPressed(e, KeyPressedENUM.TODO)

    End Sub

    Private Sub chkHabilitado_para_pago_KeyPress(sender As Object, e As KeyPressEventArgs) Handles chkHabilitado_para_pago.KeyPress

        KeyPressed(e, KeyPressedENUM.TODO)

    End Sub

    Private Sub txtTipo_clausula_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_clausula.KeyPress

        KeyPressed(e, KeyPressedENUM.TODO)

    End Sub

    Private Sub cmdBuscar_codigo_banco_Click(sender As Object, e As EventArgs) Handles cmdBuscar_codigo_banco.Click

        oBuscar_tabla_bancos.Buscar()

        ' A nonzero CODIGO is treated as a selection made in the search dialog. The TAB keystroke
        ' then moves focus past the bank combo to the next control.
        If oBuscar_tabla_bancos.CODIGO Then
            txtCodigo_banco.SelectedValue = oBuscar_tabla_bancos.CODIGO
            txtCodigo_banco.Focus()
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub txtCodigo_banco_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_banco.KeyPress

        KeyPressed(e, KeyPressedENUM.SIN_COMILLA_SIMPLE)

    End Sub

    Private Sub txtCodigo_sucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_sucursal.KeyPress

        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_BARRA)

    End Sub

    Private Sub txtNumero_cuenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cuenta.KeyPress

        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS_BARRA)

    End Sub

    Private Sub txtFecha_cobro_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_cobro.GotFocus

        ' Selecting everything on focus makes typing replace the whole masked date instead of
        ' inserting into it.
        txtFecha_cobro.SelectAll()

    End Sub

    Private Sub txtFecha_emision_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_emision.GotFocus

        txtFecha_emision.SelectAll()

    End Sub

End Class
