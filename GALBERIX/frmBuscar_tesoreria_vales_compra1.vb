''' <summary>
''' Collects search criteria for purchase vouchers in a dialog and turns them into a SQL WHERE
''' fragment over VALES_COMPRA. The caller shows the form, and once it is hidden reads CANCELADO and
''' PARAMETRO_WHERE. Aceptar checks each filled field, builds the filter and clears CANCELADO, while
''' Cancelar sets CANCELADO back to True. Key handlers limit typing through KeyPressed. F3 in the
''' client number box opens the client lookup, and F12 in the form's KeyDown runs Aceptar.
''' </summary>
Public Class frmBuscar_tesoreria_vales_compra1

    ''' <summary>
    ''' Starts as True, so the dialog counts as cancelled until an Aceptar run gets through every
    ''' check.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the filter built by Aceptar with its leading AND removed, or CONST_FILTRO_NULO when no
    ''' criterion was given.
    ''' </summary>
    Public PARAMETRO_WHERE As String = ""

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.INTEGER)
    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            Call cmdBuscarCliente_Click(sender, e)
        End If
    End Sub


    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.INTEGER)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click


        ' Each filled box is parsed in order, and the first failure shows a message, puts focus on
        ' that box and stops without touching PARAMETRO_WHERE or CANCELADO.
        Dim nNUMERO As Integer
        If txtNumero.Text <> "" Then
            If Not Integer.TryParse(txtNumero.Text, nNUMERO) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero.Focus()
                Exit Sub
            End If
        End If

        Dim nNUMERO_hasta As Integer
        If txtNumero_hasta.Text <> "" Then
            If Not Integer.TryParse(txtNumero_hasta.Text, nNUMERO_hasta) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_hasta.Focus()
                Exit Sub
            End If
        End If

        Dim nNUMERO_CLIENTE As Integer
        If txtNumero_cliente.Text <> "" Then
            If Not Integer.TryParse(txtNumero_cliente.Text, nNUMERO_CLIENTE) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Exit Sub
            End If
        End If

        Dim dFECHA_desde As Date
        ' An unfilled date box reads "  /  /", so only a typed date is parsed, and an unparseable
        ' one stops the whole accept.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_desde.Text, dFECHA_desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If

        Dim dFECHA_hasta As Date
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, dFECHA_hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        ' An upper number is only accepted together with both a serie and a lower number, so the
        ' range branch below always has all three values.
        If txtNumero_hasta.Text <> "" And (txtSerie.Text = "" Or txtNumero.Text = "") Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Si va a establecer un numero desde y un numero hasta deberá indicar todos los campos: serie y numero desde y numero hasta que desea buscar.", "BUSCAR > REMITOS", "", Nothing)
            Exit Sub
        End If



        PARAMETRO_WHERE = ""

        ' Dates are written as eight-digit yyyyMMdd literals, and a bound is added only when its
        ' box holds a valid date.
        If IsDate(txtFecha_desde.Text) Then
            PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.FECHA >= '" & CDate(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(txtFecha_hasta.Text) Then
            PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.FECHA <= '" & CDate(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If


        If txtSerie.Text <> "" Then
            ' Apostrophes in the serie are doubled so the text stays inside its quoted literal.
            PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.LETRA = '" & txtSerie.Text.Replace("'", "''") & "'"
        End If

        If txtNumero.Text <> "" Then
            ' All three boxes filled gives an inclusive range. With serie A, 10 and 20 the filter
            ' gets NUMERO >= 10 AND NUMERO <= 20. Otherwise the lower number is matched exactly.
            If txtSerie.Text <> "" And txtNumero.Text <> "" And txtNumero_hasta.Text <> "" Then
                PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.NUMERO >= " & txtNumero.Text
                PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.NUMERO <= " & txtNumero_hasta.Text
            Else
                PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.NUMERO = " & txtNumero.Text
            End If
        End If


        If txtNumero_cliente.Text <> "" Then
            PARAMETRO_WHERE = PARAMETRO_WHERE & " AND VALES_COMPRA.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        End If

        ' No clause is added when both boxes are checked. With only chkAnulado checked, the clause
        ' reads ANULADO AND 1 = 1 OR NOT ANULADO AND 1 = 0, which keeps only annulled rows. With
        ' neither box checked, no row matches.
        If Not chkAnulado.Checked Or Not chkNoanulados.Checked Then
            PARAMETRO_WHERE = PARAMETRO_WHERE & " AND (VALES_COMPRA.ANULADO AND " & IIf(chkAnulado.Checked, "1 = 1", "1 = 0").ToString() & " OR NOT VALES_COMPRA.ANULADO AND " & IIf(chkNoanulados.Checked, "1 = 1", "1 = 0").ToString() & ")"
        End If


        ' Every clause begins with " AND ", which is five characters, so Substring(5) turns " AND
        ' VALES_COMPRA.LETRA = 'A'" into "VALES_COMPRA.LETRA = 'A'".
        If PARAMETRO_WHERE <> "" Then
            PARAMETRO_WHERE = PARAMETRO_WHERE.Substring(5)
        Else
            PARAMETRO_WHERE = Fenix_Datos_GT.mCONSTANTES.CONST_FILTRO_NULO
        End If

        ' This is the only place CANCELADO becomes False, and it happens after the filter is
        ' complete.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click


        Dim nCodigo As Integer = oBuscar_cliente.Buscar()
        ' A returned code of 0 leaves both client boxes as they were. Otherwise the box gets the
        ' code and the name box gets the client's name.
        If nCodigo <> 0 Then
            txtNumero_cliente.Text = nCodigo.ToString
            txtNombre_cliente.Text = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NOMBRE(nCodigo)
        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' The previous PARAMETRO_WHERE is kept, so callers must check CANCELADO before using it.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' The date boxes use the same INTEGER key filter as the number boxes.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.INTEGER)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.INTEGER)
    End Sub

    Private Sub frmBuscar_ventas_remitos1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 goes through the same checks and filter building as the Aceptar button.
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtLetra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSerie.KeyPress, txtSerie.KeyPress
        ' The serie box uses the NOUTF filter rather than INTEGER.
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NOUTF)
    End Sub


    Private Sub frmBuscar_ventas_remitos1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tooltips are on only when the local TOOLTIP setting equals 1, and any other value turns
        ' them off.
        If ZenlaNix.oConfiguracionLocal.TOOLTIP = 1 Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If

    End Sub

    Private Sub txtNumero2_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_hasta.GotFocus
        ' Selecting all on focus lets new typing replace the previous upper number.
        txtNumero_hasta.SelectAll()
    End Sub

    Private Sub txtNumero2_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.INTEGER)
    End Sub


End Class
