' Edits one purchase voucher in a dialog. The caller sets PARAMETRO_REGISTRO, and Load copies the
' matching VALES_COMPRA row of the current REGISTRO_CUIT into the text boxes. Key, focus and
' search handlers filter and reformat the client number and amounts as the user types and leaves
' each box. Accept checks the client and the three amounts in screen order, then hides the form
' with CANCELADO False, and Cancel hides it with CANCELADO True. Nothing is written to the
' database here, and because the form is only hidden, its fields and controls stay readable
' afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_vales_compra_modificar

    ''' <summary>
    ''' Only cmdCancelar sets this to True. Accept resets it to False, so after the dialog is hidden
    ''' it tells which button ended it.
    ''' </summary>
    Public CANCELADO As Boolean = False
    ''' <summary>
    ''' Must be set before the form loads, because Load reads it only once.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer = 0


#Region "CARGA DEL FORMULARIO"

    Private Sub frmMovimientos_tesoreria_vales_compra_modificar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Zero means no voucher was passed, so the form keeps its designer placeholders (00000000,
        ' A, __/__/____). They stay too when no row of the current REGISTRO_CUIT has that record.
        If PARAMETRO_REGISTRO = 0 Then Exit Sub

        ' Both Using blocks dispose the command and connection even when Load leaves early after
        ' an empty read.
        Using SQLConexion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLConexion.Open()

            Using SQLComando As New SqlCommand("SELECT * FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", SQLConexion)
                SQLComando.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                SQLComando.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                ' The reader is not in a Using block, so it is closed by hand on both exits.
                ' Disposing the connection also ends it if a later line throws.
                Dim SQLRegistro As SqlDataReader = SQLComando.ExecuteReader()

                If Not SQLRegistro.Read() Then SQLRegistro.Close() : Exit Sub
                'CONSTRUCCION DEL FORMULARIO

                txtFecha.Text = Format(SQLRegistro("FECHA"), "dd/MM/yyyy")
                ' Pads the voucher number to eight digits, so 125 becomes 00000125.
                txtNumero.Text = Format(SQLRegistro("NUMERO"), "00000000")
                txtSerie.Text = SQLRegistro("SERIE").ToString

                txtNumero_cliente.Text = SQLRegistro("NUMERO_CLIENTE").ToString
                ' The name comes from a separate client lookup. CInt needs NUMERO_CLIENTE to hold
                ' a value, since converting DBNull throws.
                txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(CInt(SQLRegistro("NUMERO_CLIENTE")))


                ' Loads as plain "0.00", so 1234.5 shows as 1234.50. After the user leaves the
                ' box, txtImporte_LostFocus regroups it as 1,234.50 in the current culture, and
                ' Decimal.TryParse still accepts that grouped text on Accept.
                txtImporte.Text = Format(SQLRegistro("IMPORTE"), "0.00")

                txtImporte_pagado.Text = Format(SQLRegistro("IMPORTE_PAGADO"), "0.00")
                txtImporte_usado.Text = Format(SQLRegistro("IMPORTE_USADO"), "0.00")

                SQLRegistro.Close() : SQLRegistro = Nothing

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' F12 acts as Accept, but the form only sees this key when KeyPreview is enabled on it.
    ''' </summary>
    Private Sub frmMovimientos_tesoreria_vales_compra_modificar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then Call cmdAceptar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' F3 in the client box opens the same search as the button.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then Call cmdBuscar_Click(sender, e)
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Solo_numeros)
    End Sub

    ''' <summary>
    ''' The name is cleared first and filled in only for a number that parses and exists. A blank
    ''' name therefore flags a bad client before Accept checks it again.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim()
        txtNombre.Text = ""

        Dim _Codigo As Integer
        If Integer.TryParse(txtNumero_cliente.Text, _Codigo) Then
            If oTABLA_CLIENTES.EXISTE(_Codigo) Then
                txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(_Codigo)
            End If
        End If
    End Sub

    Private Sub cmdBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar.Click
        Dim _Codigo As Integer = oBuscar_cliente.Buscar
        ' A zero result from the search counts as no selection and leaves both boxes untouched.
        If Not _Codigo = 0 Then
            txtNumero_cliente.Text = _Codigo.ToString
            txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(_Codigo)

            ' Focusing the box and sending TAB moves on as if the user had tabbed out. Leaving the
            ' box also runs LostFocus, which checks the chosen number again.
            txtNumero_cliente.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Numerico)
    End Sub

    Private Sub txtImporte_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.GotFocus
        txtImporte.SelectAll()
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Numerico)
    End Sub

    ''' <summary>
    ''' Regroups the amount with thousands separators, for example 1234.5 becomes 1,234.50. Text
    ''' that does not parse is left as typed.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        Dim _Codigo As Decimal

        If Decimal.TryParse(txtImporte.Text, _Codigo) Then
            txtImporte.Text = Format(_Codigo, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Checks run in screen order. The first failure shows a message, focuses the bad field and
    ''' keeps the dialog open, so CANCELADO and visibility change only when every check passes.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim _Numero_cliente As Integer
        Dim _Importe As Decimal
        Dim _Importe_pagado As Decimal
        Dim _Importe_usado As Decimal

        If Not Integer.TryParse(txtNumero_cliente.Text, _Numero_cliente) Then
            oMessageBox.MostrarError("Número de cliente inválido.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Nuevo", "", Nothing)
            txtNumero_cliente.Focus() : Exit Sub
        End If

        'Si el número de cliente NO existe...
        If Not oTABLA_CLIENTES.EXISTE(_Numero_cliente) Then
            oMessageBox.MostrarError("Número de cliente inexistente.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Nuevo", "", Nothing)
            txtNumero_cliente.Focus() : Exit Sub
        End If

        If Not Decimal.TryParse(txtImporte.Text, _Importe) Then
            oMessageBox.MostrarError("Importe inválido.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Nuevo", "", Nothing)
            txtImporte.Focus() : Exit Sub
        End If

        If Not Decimal.TryParse(txtImporte_pagado.Text, _Importe_pagado) Then
            oMessageBox.MostrarError("Importe pagado inválido.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Nuevo", "", Nothing)
            txtImporte_pagado.Focus() : Exit Sub
        End If

        If Not Decimal.TryParse(txtImporte_usado.Text, _Importe_usado) Then
            oMessageBox.MostrarError("Importe usado inválido.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Nuevo", "", Nothing)
            txtImporte_usado.Focus() : Exit Sub
        End If

        CANCELADO = False
        ' Hide rather than Close keeps this instance and its entered values alive.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

#End Region

#Region "OBSERVACIONES"

    ''' <summary>
    ''' Observations accept only the characters that the shared alphabetic filter allows.
    ''' </summary>
    Private Sub txtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Alfabetico)
    End Sub

#End Region

#Region "IMPORTE PAGADO"

    Private Sub txtImporte_pagado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_pagado.GotFocus
        txtImporte_pagado.SelectAll()
    End Sub

    Private Sub txtImporte_pagado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_pagado.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Numerico)
    End Sub

    ''' <summary>
    ''' Formats as "0.00" with no grouping, unlike txtImporte, so 1500 becomes 1500.00.
    ''' </summary>
    Private Sub txtImporte_pagado_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_pagado.LostFocus
        Dim _Codigo As Decimal

        If Decimal.TryParse(txtImporte_pagado.Text, _Codigo) Then
            txtImporte_pagado.Text = Format(_Codigo, "0.00")
        End If
    End Sub


#End Region

#Region "IMPORTE USADO"

    Private Sub txtImporte_usado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_usado.GotFocus
        txtImporte_usado.SelectAll()
    End Sub

    Private Sub txtImporte_usado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_usado.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM._Numerico)
    End Sub

    ''' <summary>
    ''' Formats as "0.00" with no grouping, matching the paid amount.
    ''' </summary>
    Private Sub txtImporte_usado_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_usado.LostFocus
        Dim _Codigo As Decimal

        If Decimal.TryParse(txtImporte_usado.Text, _Codigo) Then
            txtImporte_usado.Text = Format(_Codigo, "0.00")
        End If
    End Sub
#End Region

End Class
