' Collects the bank where an own cheque was deposited. The constructor binds every bank row to the
' bank combo, and the search button can fill it too. Accept requires a bank that matches a bound
' row. Both Accept and Cancel only hide the form, so the caller reads the public cancelado flag
' and the deposit fields after the dialog returns.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_pagos_cheque_propio_depositado
    ''' <summary>
    ''' Starts True so any exit other than a successful Accept reads as cancelled; only
    ''' cmdAceptar_Click sets it False.
    ''' </summary>
    Public cancelado As Boolean = True
    Public signo As Integer

    Public Sub New()
        InitializeComponent()

        ' The whole bank table is read once, when the form is built; banks added later are not
        ' listed until a new instance is created.
        Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_BANCOS ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New Data.DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"

            txtDeposito_codigo_banco.DataSource = bs
            txtDeposito_codigo_banco.ValueMember = "CODIGO"
            txtDeposito_codigo_banco.DisplayMember = "NOMBRE"
            ' Blanks the displayed text after binding so the combo opens empty instead of showing
            ' the first bank.
            txtDeposito_codigo_banco.Text = ""
        End Using
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' SelectedValue is Nothing when the typed text matches no bound row, so typing an unknown
        ' bank name keeps the dialog open.
        If txtDeposito_codigo_banco.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Código de banco inválido.", "MOVIMIENTOS > PAGO > DEPOSITO DE CHEQUE PROPIO > Aceptar.", "", Nothing)
            txtDeposito_codigo_banco.Focus()
            Exit Sub
        End If

        cancelado = False
        ' Hiding instead of closing keeps the instance alive for the caller to read its fields.
        Me.Hide()
    End Sub

    Private Sub txtBanco_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDeposito_codigo_banco.GotFocus
        txtDeposito_codigo_banco.SelectAll()
    End Sub

    Private Sub txtBanco_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeposito_codigo_banco.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)
    End Sub

    Private Sub txtCodigo_sucursal_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDeposito_codigo_sucursal.GotFocus
        txtDeposito_codigo_sucursal.SelectAll()
    End Sub

    Private Sub txtCodigo_sucursal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeposito_codigo_sucursal.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)
    End Sub

    Private Sub txtNumero_cuenta_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDeposito_numero_cuenta.GotFocus
        txtDeposito_numero_cuenta.SelectAll()
    End Sub

    Private Sub txtNumero_cuenta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeposito_numero_cuenta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)
    End Sub

    Private Sub cmdBuscar_codigo_banco_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar_codigo_banco.Click
        oBuscar_tabla_bancos.Buscar()
        ' A zero CODIGO is treated as no pick from the search; otherwise focus is set and TAB is
        ' sent so focus leaves the combo as if the user confirmed it.
        If oBuscar_tabla_bancos.CODIGO <> 0 Then
            txtDeposito_codigo_banco.SelectedValue = oBuscar_tabla_bancos.CODIGO
            txtDeposito_codigo_banco.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
