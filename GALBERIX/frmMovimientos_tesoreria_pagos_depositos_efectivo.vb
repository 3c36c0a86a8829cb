' Collects the details of a cash payment or deposit (amount, bank, branch, account number and
' treasury account) in a dialog that the caller shows and then reads. The constructor loads the
' bank and treasury-account combos from SQL Server, filtering accounts by mDB.REGISTRO_CUIT.
' Aceptar runs its checks in order and stops at the first failure. Only when every check passes
' does it clear cancelado and hide the form, so the caller should read the fields only when
' cancelado is False.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_pagos_depositos_efectivo

    ''' <summary>
    ''' Starts True, so a form hidden any other way reads as cancelled; only a fully validated
    ''' Aceptar sets it to False.
    ''' </summary>
    Public cancelado As Boolean = True
    Public signo As Integer

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using oDAbanco As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_BANCOS ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER)
            oDAbanco.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim odtbanco As New DataTable
            oDAbanco.Fill(odtbanco)
            Dim oBSbanco As New BindingSource()
            oBSbanco.DataSource = odtbanco
            oBSbanco.Sort = "NOMBRE"
            txtCodigo_banco.DataSource = oBSbanco
            txtCodigo_banco.ValueMember = "CODIGO"
            txtCodigo_banco.DisplayMember = "NOMBRE"
            ' Clears the shown text so no bank looks chosen until the user picks one.
            txtCodigo_banco.Text = ""
        End Using

        ' The display column joins code and description, so code 12 with description "Caja" shows
        ' as "12 - Caja", while SelectedValue stays the numeric CODIGO.
        Using Da As New SqlClient.SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.CODIGO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION FROM TABLA_CUENTAS_TESORERIA WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO", mDB.CADENA_CONEXION_SQLSERVER)
            Da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim Dt As New DataTable
            Da.Fill(Dt)
            txtCodigo_cuenta.DataSource = Dt
            txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
            txtCodigo_cuenta.ValueMember = "CODIGO"
            ' A single account is preselected; otherwise nothing is, and the check in Aceptar then
            ' requires the user to choose.
            If Dt.Rows.Count = 1 Then
                txtCodigo_cuenta.SelectedIndex = 0
            Else
                txtCodigo_cuenta.SelectedIndex = -1
            End If
        End Using

    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        Dim l_importe_cobro As Decimal
        If Decimal.TryParse(txtImporte.Text, l_importe_cobro) = True Then
            ' Uses current-culture separators; with comma grouping, 1234.5 becomes "1,234.50".
            ' Text that does not parse is left as typed, and Aceptar rejects it.
            txtImporte.Text = Format(l_importe_cobro, "#,###,###,##0.00")
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim l_importe_cobro As Decimal
        ' Every failed check shows a message, focuses the offending control and exits, so
        ' cancelado keeps its previous value.
        If Decimal.TryParse(txtImporte.Text, l_importe_cobro) = False Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte.Focus()
            Exit Sub
        End If


        ' This catches an empty box; the later SelectedValue check catches typed text that matches
        ' no bank in the list.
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

        ' The chosen account must be of the cash type; CShort assumes CODIGO fits in a Short.
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(CShort(txtCodigo_cuenta.SelectedValue)) <> mTiposGeneral.TiposCuentaTesoreriaENUM.Efectivo Then
            oMessageBox.MostrarError("El tipo de la cuenta incompatible con la operación.",
                                     "MOVIMIENTOS > PAGO > INGRESO O EGRESO DE OTROS VALORES > Aceptar.", "", Nothing)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        If txtCodigo_banco.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de banco inválido.",
                                     "MOVIMIENTOS > PAGO > INGRESO O EGRESO DE OTROS VALORES > Aceptar.", "", Nothing)
            txtCodigo_banco.Focus()
            Exit Sub
        End If

        cancelado = False

        ' Hide rather than Close keeps the controls alive so the caller can still read their
        ' values.
        Me.Hide()
    End Sub

    Private Sub txtDetalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DESCRIPCION_STRING)
    End Sub

    Private Sub txtCuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtCodigo_cuenta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NuevoItem)
    End Sub

    Private Sub txtBanco_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_banco.GotFocus
        ' Selecting all text on focus lets typing replace the current value instead of appending
        ' to it.
        txtCodigo_banco.SelectAll()
    End Sub

    Private Sub txtBanco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtCodigo_banco.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DESCRIPCION_STRING)
    End Sub

    Private Sub txtCodigo_sucursal_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_sucursal.GotFocus
        txtCodigo_sucursal.SelectAll()
    End Sub

    Private Sub txtCodigo_sucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtCodigo_sucursal.KeyPress
        ' Branch and account number are filtered with the same IMPORTE_SIN_DECIMALES key mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.IMPORTE_SIN_DECIMALES)
    End Sub

    Private Sub txtNumero_cuenta_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cuenta.GotFocus
        txtNumero_cuenta.SelectAll()
    End Sub

    Private Sub txtNumero_cuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtNumero_cuenta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.IMPORTE_SIN_DECIMALES)
    End Sub

    Private Sub cmdBuscar_codigo_banco_Click_1(ByVal sender As Object, ByVal e As EventArgs) _
   Handles cmdBuscar_codigo_banco.Click
        oBuscar_tabla_bancos.Buscar()
        ' A CODIGO of 0 is treated as no selection. Otherwise the bank is selected by code, and
        ' the sent TAB moves focus on to the next control.
        If oBuscar_tabla_bancos.CODIGO <> 0 Then
            txtCodigo_banco.SelectedValue = oBuscar_tabla_bancos.CODIGO
            txtCodigo_banco.Focus()
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
