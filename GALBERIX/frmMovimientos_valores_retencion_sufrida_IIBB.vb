' Dialog that captures one retention entry: date, amount, branch and certificate numbers,
' jurisdiction and treasury account. The constructor fills both combo boxes from the database,
' Load preselects a jurisdiction if the caller set codigo_jurisdiccion beforehand, and Aceptar
' checks every field in turn before hiding the form. Because the form only hides, the caller reads
' CANCELADO and then the control values once it returns.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmMovimientos_valores_retencion_sufrida_IIBB
    Public signo As Integer
    ''' <summary>
    ''' Starts True, so the result stays cancelled unless Aceptar passes every check.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Short.MinValue marks "no preselected jurisdiction"; a caller must assign a real code before
    ''' the form loads for Load to apply it.
    ''' </summary>
    Public codigo_jurisdiccion As Short = Short.MinValue
    Sub New()
        InitializeComponent()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlDataAdapter("SELECT * FROM TIPOS_PROVINCIA", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                Dim Source As New BindingSource
                Source.DataSource = dt
                ' The BindingSource sorts provinces alphabetically by NOMBRE, whatever order the
                ' query returns them in.
                Source.Sort = "NOMBRE"
                Me.txtJurisdiccion.DataSource = Source
                Me.txtJurisdiccion.DisplayMember = "NOMBRE"
                Me.txtJurisdiccion.ValueMember = "CODIGO"
                ' No initial selection, so SelectedValue stays Nothing until the user picks one,
                ' which is what the jurisdiction check in Aceptar relies on.
                Me.txtJurisdiccion.SelectedIndex = -1
            End Using
            ' Only accounts for the current REGISTRO_CUIT are listed. LTRIM strips the padding STR
            ' adds, so code 12 with description "Caja" displays as "12 - Caja".
            Using da As New SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.CODIGO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION FROM TABLA_CUENTAS_TESORERIA WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim dt As New DataTable
                da.Fill(dt)
                Me.txtCodigo_cuenta.DataSource = dt
                Me.txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
                Me.txtCodigo_cuenta.ValueMember = "CODIGO"
                ' When exactly one account exists it is selected automatically; with zero or
                ' several the user must choose.
                If dt.Rows.Count = 1 Then
                    Me.txtCodigo_cuenta.SelectedIndex = 0
                Else
                    Me.txtCodigo_cuenta.SelectedIndex = -1
                End If
            End Using
        End Using
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub


    Private Sub txtJurisdiccion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJurisdiccion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)
    End Sub

    Private Sub txtNumero_constancia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_constancia.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero)
    End Sub

    Private Sub txtNumero_sucursal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_sucursal.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero)
    End Sub

    ''' <summary>
    ''' Reformats a parsed amount with group separators and two decimals, e.g. 1234.5 becomes
    ''' 1,234.50 under a culture using comma groups and a point decimal. Decimal.TryParse in Aceptar
    ''' accepts group separators, so the formatted text still parses. Unparseable text is left as
    ''' typed.
    ''' </summary>
    Private Sub txtImporte_LostFocus(sender As Object, e As EventArgs) Handles txtImporte.LostFocus
        Dim i As Decimal
        If Decimal.TryParse(Me.txtImporte.Text, i) Then
            txtImporte.Text = Strings.Format(i, "#,###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order. The first failure shows a message, focuses the offending control and
    ''' leaves the form open.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        If Not Date.TryParse(Me.txtFecha.Text, fecha) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtFecha.Focus()
            Exit Sub
        End If
        Dim importe As Decimal
        If Not Decimal.TryParse(Me.txtImporte.Text, importe) Then
            MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtImporte.Focus()
            Exit Sub
        End If
        Dim numero_sucursal As Integer
        If Not Integer.TryParse(Me.txtNumero_sucursal.Text, numero_sucursal) Then
            MessageBox.Show("El número de sucursal debe ser numérico.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_sucursal.Focus()
            Exit Sub
        End If
        Dim numero_constancia As Integer
        If Not Integer.TryParse(Me.txtNumero_constancia.Text, numero_constancia) Then
            MessageBox.Show("El número de constancia debe ser numérico.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNumero_constancia.Focus()
            Exit Sub
        End If
        If Me.txtJurisdiccion.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indiciar la jurisdicción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtJurisdiccion.Focus()
            Exit Sub
        End If
        If Me.txtCodigo_cuenta.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        ' The selected account must be of the retention type. Otherwise the entry is rejected even
        ' though every field parsed.
        If oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(CShort(Me.txtCodigo_cuenta.SelectedValue)) <> mTiposGeneral.TiposCuentaTesoreriaENUM.RETENCION_SUFRIDA_IIBB Then
            oMessageBox.MostrarError("El tipo de la cuenta incompatible con la operación.", "MOVIMIENTOS > PAGO > RETENCION SUFRIDA > Aceptar.", "", Nothing)
            Me.txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        ' Hide rather than Close keeps the form and its control values available to the caller
        ' after the dialog returns.
        Me.CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Cancelling also only hides the form, so the caller must check CANCELADO before using any
        ' field.
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtCuenta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)
    End Sub

    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        ' Copies the picked date into the text box as dd/MM/yyyy. The TAB keystroke then moves
        ' focus on to the next control.
        txtFecha.Text = Format(Me.dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        ' Selecting all text on focus lets typing replace the whole date instead of inserting into
        ' it.
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero)
    End Sub

    Private Sub frmMovimientos_valores_retencion_pagada_IIBB_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' This runs after the constructor has bound the province list, so assigning SelectedValue
        ' here can match a CODIGO row. A code with no matching row leaves nothing selected.
        If Me.codigo_jurisdiccion <> Short.MinValue Then
            Me.txtJurisdiccion.SelectedValue = Me.codigo_jurisdiccion
        End If
    End Sub
End Class
