''' <summary>
''' Lets the user set search criteria for receipts and turns them into a SQL WHERE fragment over the
''' RECIBOS columns. The constructor fills the document type and cash box combos from the database.
''' The accept button validates each filled field, stopping at the first bad one, then appends one "
''' AND ..." clause per criterion to SQL_WHERE. It sets cancelado to False and hides the form. The
''' public fields stay readable after Hide, and cancel leaves cancelado True.
''' </summary>
Public Class frmBuscar_reciboX1

    ''' <summary>
    ''' Starts True so that hiding the form any way other than through accept counts as a cancel.
    ''' Only cmdAceptar_Click sets it to False.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds the condition text without the leading "WHERE" keyword. It is only rewritten after
    ''' every field passes validation, so a failed accept leaves the previous value in place.
    ''' </summary>
    Public SQL_WHERE As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Document types are bound sorted by TIPO with no row selected. An unset combo means no
        ' document type filter when the query is built.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable

            da.Fill(dt)

            Dim bs As New BindingSource

            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtTipo_documento.DataSource = bs
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            txtTipo_documento.SelectedIndex = -1

        End Using

        Using da As New SqlClient.SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim dt As New DataTable

            da.Fill(dt)
            ' Appends a blank row whose NUMERO is DBNull. The DataView sort puts that null first,
            ' so index 0 is the empty "any cash box" entry that cmdAceptar_Click detects through
            ' DBNull.Value.
            dt.Rows.Add(dt.NewRow)

            Dim bs As New BindingSource

            bs.DataSource = dt
            bs.Sort = "NUMERO"

            txtNumero_caja.ValueMember = "NUMERO"
            txtNumero_caja.DisplayMember = "DESCRIPCION"
            txtNumero_caja.DataSource = bs
            ' Starts on the blank row, so by default no cash box filter is applied.
            txtNumero_caja.SelectedIndex = 0

        End Using

    End Sub

    Private Sub frmBuscar_reciboX1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Cleared again once the handles exist, since creating them resyncs the combo to the first row.
        txtTipo_documento.SelectedIndex = -1

    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        KeyPressed(e, 3)

    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_recibo.KeyPress

        KeyPressed(e, 2)

    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown

        ' F3 in the client number box opens the same client search as the search button.
        If e.KeyCode = Keys.F3 Then

            cmdBuscarCliente_Click(sender, e)

        End If

    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress

        KeyPressed(e, 2)

    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress

        KeyPressed(e, 2)

    End Sub

    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_punto_de_venta.KeyPress

        KeyPressed(e, 2)

    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress

        KeyPressed(e, 0)

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim f_desde As DateTime
        Dim f_hasta As DateTime
        Dim numero_cliente As Integer
        Dim numero_documento As Long
        Dim punto_de_venta As Integer
        Dim recibo As Integer
        Dim n_cierre As Integer

        ' "  /  /" is the text of the date box when nothing has been typed, so it counts as blank.
        ' Any other text must parse as a date.
        If Me.txtFecha_desde.Text <> "  /  /" Then

            If Not DateTime.TryParse(Me.txtFecha_desde.Text, f_desde) Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_desde.Focus()
                Exit Sub

            End If

        End If

        If Me.txtFecha_hasta.Text <> "  /  /" Then

            If Not DateTime.TryParse(Me.txtFecha_hasta.Text, f_hasta) Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_hasta.Focus()
                Exit Sub

            End If

        End If

        If Me.txtNumero_punto_de_venta.Text <> "" Then

            If Not Integer.TryParse(Me.txtNumero_punto_de_venta.Text, punto_de_venta) Then

                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_punto_de_venta.Focus()
                Exit Sub

            End If

        End If

        If Me.txtNumero_recibo.Text <> "" Then

            If Not Integer.TryParse(Me.txtNumero_recibo.Text, recibo) Then

                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_recibo.Focus()
                Exit Sub

            End If

        End If

        If Me.txtNumero_cliente.Text <> "" Then

            If Not Integer.TryParse(Me.txtNumero_cliente.Text, numero_cliente) Then

                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_cliente.Focus()
                Exit Sub

            End If

        End If

        If Me.txtNumero_documento.Text <> "" Then

            If Not Long.TryParse(Me.txtNumero_documento.Text, numero_documento) Then

                MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_documento.Focus()
                Exit Sub

            End If

        End If

        ' Each numeric field is only checked when non-empty. The first failure shows a message,
        ' moves focus to that field and leaves the form open.
        If Me.txtNumero_cierre_caja.Text <> "" Then
            If Not Integer.TryParse(Me.txtNumero_cierre_caja.Text, n_cierre) Then
                MessageBox.Show("Nº de cierre de caja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_cierre_caja.Focus()
                Exit Sub
            End If
        End If

        SQL_WHERE = ""

        ' Dates are written as yyyyMMdd string literals. For example, 5/3/2024 typed in the from
        ' box gives "AND RECIBOS.FECHA >= '20240305'" when the culture is day-first.
        If IsDate(Me.txtFecha_desde.Text) Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.FECHA >= '" & DateTime.Parse(Me.txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        If IsDate(Me.txtFecha_hasta.Text) Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.FECHA <= '" & DateTime.Parse(Me.txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        If Me.txtNumero_punto_de_venta.Text <> "" Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.NUMERO1 = " & Me.txtNumero_punto_de_venta.Text
        If Me.txtNumero_recibo.Text <> "" Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.NUMERO2 = " & Me.txtNumero_recibo.Text
        If Me.txtNumero_cliente.Text <> "" Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.NUMERO_CLIENTE = " & Me.txtNumero_cliente.Text
        If Me.txtTipo_documento.SelectedValue IsNot Nothing Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.TIPO_DOCUMENTO = " & Me.txtTipo_documento.SelectedValue.ToString
        If Me.txtNumero_documento.Text <> "" Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.NUMERO_DOCUMENTO = '" & Me.txtNumero_documento.Text & "'"
        ' Single quotes are doubled and spaces become wildcards. For example, "pago luz" becomes
        ' LIKE '%pago%luz%', which matches both words in that order with anything between them.
        If Me.txtDescripcion.Text <> "" Then SQL_WHERE = SQL_WHERE & " AND RECIBOS.DESCRIPCION LIKE '%" & Me.txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"

        ' No clause is added when both boxes are checked. With only chkAnulado checked, the clause
        ' is (ANULADO = 1 AND 1 = 1 OR ANULADO = 0 AND 1 = 0), which keeps only annulled receipts.
        ' With neither checked, both branches are false and no receipt matches. AND binds tighter
        ' than OR, and the outer parentheses isolate the OR from the other criteria.
        If Not Me.chkAnulado.Checked Or Not Me.chkNoanulados.Checked Then SQL_WHERE = SQL_WHERE & " AND (RECIBOS.ANULADO = 1 AND " & IIf(Me.chkAnulado.Checked, "1 = 1", "1 = 0").ToString & " OR RECIBOS.ANULADO = 0 AND " & IIf(Me.chkNoanulados.Checked, "1 = 1", "1 = 0").ToString & ")"
        If Me.txtNumero_cierre_caja.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND RECIBOS.NUMERO_CIERRE_CAJA = " & Me.txtNumero_cierre_caja.Text
        End If

        ' The blank entry added in the constructor yields DBNull.Value here, which means every
        ' cash box.
        If Me.txtNumero_caja.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND RECIBOS.NUMERO_CAJA = " & Me.txtNumero_caja.SelectedValue.ToString
        End If

        If Me.SQL_WHERE <> "" Then

            ' Drops the first five characters, the leading " AND ". For example, " AND
            ' RECIBOS.NUMERO2 = 7" becomes "RECIBOS.NUMERO2 = 7".
            SQL_WHERE = SQL_WHERE.Substring(5)

        Else

            ' When no criterion was given, the library's no-filter constant is used instead of an
            ' empty string.
            SQL_WHERE = Fenix_Datos_Gt.mCONSTANTES.CONST_FILTRO_NULO

        End If

        Me.cancelado = False

        ' Hides rather than closes, so the instance and its cancelado and SQL_WHERE fields stay
        ' available after the form goes away.
        Me.Hide()

    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click

        Dim numero_cliente As Integer = oBuscar_cliente.Buscar()

        ' The Integer is tested as a Boolean, so a zero result from the search leaves both client
        ' boxes unchanged.
        If numero_cliente Then

            Me.txtNumero_cliente.Text = numero_cliente.ToString

            ' The name box is filled by looking up the chosen number in the clients table.
            Me.txtNombre_cliente.Text = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NOMBRE(numero_cliente)

        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Me.cancelado = True

        ' Resets cancelado to True even if an earlier accept had set it to False.
        Me.Hide()

    End Sub

    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress

        KeyPressed(e, 2)

    End Sub
    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress

        KeyPressed(e, 2)

    End Sub

    Private Sub chkAnulado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkAnulado.KeyPress

        KeyPressed(e, 0)

    End Sub

    Private Sub chkNoanulados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkNoanulados.KeyPress

        KeyPressed(e, 0)

    End Sub

    Private Sub frmBuscar_reciboX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F12 anywhere on the form runs the same validation and filter building as the accept
        ' button.
        If e.KeyCode = Keys.F12 Then Call Me.cmdAceptar_Click(sender, e)

    End Sub

End Class
