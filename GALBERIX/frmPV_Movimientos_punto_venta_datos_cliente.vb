' Collects the customer data for a sale: customer number, name, document type and number, VAT
' condition and mail. The constructor fills the document-type and VAT-condition combos from lookup
' tables. Typing or searching a customer number loads that customer's row into the fields and may
' show the account balance in the status bar. Accept checks the selections, clears CANCELADO and
' hides the form; Cancel sets CANCELADO and hides it. Hiding rather than closing keeps the
' instance, so its field values stay readable afterwards.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmPV_Movimientos_punto_venta_datos_cliente
    ''' <summary>
    ''' Starts True so that any way of leaving the form other than a successful accept counts as
    ''' cancelled; only cmdAceptar_Click sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public Sub New()


        InitializeComponent()

        ' Lookup rows are read once, at construction. Fill opens and closes the connection itself,
        ' so no explicit Open is needed.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable

            da.Fill(dt)
            Dim bs As New BindingSource


            bs.DataSource = dt

            txtTipo_documento.DataSource = bs

            txtTipo_documento.ValueMember = "TIPO"

            txtTipo_documento.DisplayMember = "DESCRIPCION"
            ' The BindingSource sorts the items by code, and the -1 index leaves nothing selected.
            ' The user or the customer lookup must then pick a value, and cmdAceptar_Click rejects
            ' a Nothing SelectedValue.
            bs.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = -1
        End Using

        ' This query has no ORDER BY, so the ordering comes only from the BindingSource sort
        ' below.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable

            da.Fill(dt)
            Dim bs As New BindingSource


            bs.DataSource = dt

            txtTipo_condicion_iva.DataSource = bs

            txtTipo_condicion_iva.ValueMember = "TIPO"

            txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            txtTipo_condicion_iva.SelectedIndex = -1
        End Using


    End Sub

    Private Sub frmPV_Movimientos_punto_venta_datos_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 works as an accept shortcut; marking it handled keeps the key from also reaching the
        ' focused control.
        If e.KeyCode = Keys.F12 Then
            e.Handled = True
            cmdAceptar_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumero_cliente_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub
    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call cmdBuscarCliente_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosSeparadores)
    End Sub
    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_cliente.LostFocus
        ' The balance label is cleared first so a previous customer's balance never stays next to
        ' a different number.
        ResumenCuentaToolStripStatusLabel2.Text = ""

        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim


        Dim numero As Integer

        ' A non-numeric or unknown number leaves the other fields as they were; nothing is
        ' cleared.
        If Integer.TryParse(txtNumero_cliente.Text, numero) Then

            If oTABLA_CLIENTES.EXISTE(numero) Then

                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    ' The query is also filtered by REGISTRO_CUIT, so a customer with the same
                    ' number under another registration is not read.
                    Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                        cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cm.Parameters.AddWithValue("@NUMERO", numero)
                        Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                        If dr.Read Then
                            txtNombre_cliente.Text = dr("NOMBRE").ToString

                            ' SelectedValue is matched against the combo's ValueMember (TIPO),
                            ' which links the stored code to the loaded lookup item.
                            txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                            txtNumero_documento.Text = dr("NUMERO_DOCUMENTO").ToString
                            txtNombre.Text = dr("NOMBRE").ToString
                            txtTipo_condicion_iva.SelectedValue = dr("CONDICION_IVA")
                            txtMail.Text = dr("MAIL").ToString


                        End If
                        dr.Close()
                    End Using
                End Using

                ' A configuration flag controls whether the balance is queried. When it is off,
                ' the placeholder "XXXXXXXX" is shown, and a failed query shows "########", so the
                ' two cases look different.
                If oConfiguracionLocalEmpresa.LEER_SALDO_CUENTA_CORRIENTE_EN_CADA_VENTA Then

                    Me.Cursor = Cursors.WaitCursor

                    Try

                        ' For example, a balance of 1234567.5 is shown as 1,234,567.50, using the
                        ' current culture's separators.
                        ResumenCuentaToolStripStatusLabel2.Text = Format(oTABLA_CLIENTES.SELECT_CTACTE_SALDO(numero, Nothing, Nothing, True, True, mTiposGeneral.TiposMonedaENUM.Pesos), "###,###,##0.00")

                    Catch ex As Exception

                        ResumenCuentaToolStripStatusLabel2.Text = "########"

                    End Try

                    ' This runs after a caught exception too, so the wait cursor is always
                    ' restored.
                    Me.Cursor = Cursors.Default
                Else
                    ResumenCuentaToolStripStatusLabel2.Text = "XXXXXXXX"
                End If

            End If

        End If
    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        Dim cliente_elegido As Integer

        cliente_elegido = oBuscar_cliente.Buscar

        ' A result of 0 is treated as "no customer chosen", and the fields are left unchanged.
        If cliente_elegido <> 0 Then
            txtNumero_cliente.Text = cliente_elegido.ToString
            ' The LostFocus handler is called directly so the customer data loads immediately.
            ' Focus plus TAB then moves the caret to the next control in tab order.
            txtNumero_cliente_LostFocus(sender, e)
            txtNumero_cliente.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtTipo_condicion_iva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosEnterosAfip)
    End Sub
    Private Sub txtNumero_documento_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub
    Private Sub txtNumero_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosEnterosAfip)
    End Sub
    Private Sub txtTipo_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosEnterosAfip)
    End Sub
    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloNumerosEnterosAfip)
    End Sub
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim numero_cliente As Integer

        ' An empty customer number is allowed; only text that is present but not an integer is
        ' rejected.
        If txtNumero_cliente.Text <> "" Then
            If Not Integer.TryParse(txtNumero_cliente.Text, numero_cliente) Then
                oMessageBox.MostrarError("Número cliente inválido.", "MOVIMIENTOS > PUNTO DE VENTA > Cliente para factura B", "", Nothing)
                Exit Sub
            End If
        Else
            numero_cliente = Integer.MinValue
        End If


        If txtTipo_documento.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Tipo de documento inválido.", "MOVIMIENTOS > PUNTO DE VENTA > Cliente para factura B", "", Nothing)
            Exit Sub
        End If
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Tipo de condición en IVA inválido.", "MOVIMIENTOS > PUNTO DE VENTA > Cliente para factura B", "", Nothing)
            Exit Sub
        End If
        ' Every document type except code 99 needs a document number; with code 99 the number
        ' field may stay empty.
        If CShort(txtTipo_documento.SelectedValue) <> 99 Then
            If txtNumero_documento.Text = "" Then
                oMessageBox.MostrarError("Número de documento inválido.", "MOVIMIENTOS > PUNTO DE VENTA > Cliente para factura B", "", Nothing)
                Exit Sub
            End If
        End If

        ' The flag is cleared before hiding so it already reads False when the form stops showing.
        Me.CANCELADO = False
        Me.Hide()
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosPuntuacion)

    End Sub

    Private Sub txtNombre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtNombre.SelectedIndexChanged
        ' Choosing "CONSUMIDOR FINAL" presets the document type to SinCalificador, clears the
        ' document number and sets the VAT condition to ConsumidorFinal.
        If txtNombre.Text = "CONSUMIDOR FINAL" Then
            txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.SinCalificador
            txtNumero_documento.Text = ""
            txtTipo_condicion_iva.SelectedValue = CInt(mTiposGeneral.TiposCondicionIVAClientesENUM.ConsumidorFinal)
        End If
    End Sub

    Private Sub txtMail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMail.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.LetrasNumerosPuntuacion)
    End Sub
End Class
