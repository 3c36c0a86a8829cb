''' <summary>
''' Collects search criteria for weighbridge tickets (TIQUES_BASCULA) and their purchase settlements
''' (COMPRAS_FACTURAS) and turns them into a SQL condition for the code that opened the form. The
''' constructor fills the producer-type and document-type combos from lookup tables, each with an
''' extra blank row that means "no filter". Accepting checks every typed value, builds SQL_WHERE
''' from one " AND ..." clause per filled criterion, removes the leading " AND ", clears CANCELADO
''' and hides the form. Cancelling sets CANCELADO and hides the form, so the caller reads both
''' public fields afterwards. Lookup buttons and focus handlers fill and pad the input fields along
''' the way.
''' </summary>
Public Class frmBuscar_tiquets_bascula1
    ''' <summary>
    ''' Starts True, and only cmdAceptar_Click sets it False, after every check has passed;
    ''' cmdCancelar_Click sets it back to True.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the condition text with no leading WHERE or AND, or CONST_FILTRO_NULO when no
    ''' criterion was given; it is rebuilt from empty on each accept.
    ''' </summary>
    Public SQL_WHERE As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim STR_SQL As String
        Dim TABLA As DataTable
        Dim oSource As BindingSource

        ' The display column joins the trimmed number and the description: STR pads the number to
        ' a fixed width and LTRIM strips the padding, so type 3 shows as "3 - " followed by its
        ' description.
        STR_SQL = "SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION" & _
                  " FROM TIPOS_PRODUCTOR_MATERIA_PRIMA"
        ' The adapter opens the connection for Fill and closes it again, so no explicit Open or
        ' Close is needed.
        Using oData As New SqlClient.SqlDataAdapter(STR_SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            TABLA = New DataTable
            oData.Fill(TABLA)
            ' The appended empty row has DBNull in TIPO, and the ascending sort on TIPO puts it
            ' first, so index 0 selects it; the accept and provider-lookup handlers treat a DBNull
            ' SelectedValue as "no producer type".
            TABLA.Rows.Add(TABLA.NewRow)
            oSource = New BindingSource
            oSource.DataSource = TABLA
            oSource.Sort = "TIPO"
            txtTipo_productor.DataSource = oSource
            txtTipo_productor.DisplayMember = "DESCRIPCION"
            txtTipo_productor.ValueMember = "TIPO"
            txtTipo_productor.SelectedIndex = 0
        End Using

        ' cargamos los tipos de documento
        STR_SQL = "SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO"
        ' The query already orders by TIPO, but the blank row is appended after Fill, so the Sort
        ' applied below is still needed to move it to index 0 before that index is selected.
        Using oData As New SqlClient.SqlDataAdapter(STR_SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            TABLA = New DataTable
            oData.Fill(TABLA)
            TABLA.Rows.Add(TABLA.NewRow)
            oSource = New BindingSource
            oSource.DataSource = TABLA
            txtTipo_documento.DataSource = oSource
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            oSource.Sort = "TIPO"
            txtTipo_documento.SelectedIndex = 0
        End Using

    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_tique.KeyPress
        ' The TryParse in cmdAceptar_Click still runs on this field, because text can arrive
        ' without any KeyPress, for example by pasting.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        ' F3 in the provider number field opens the same lookup as the search button; the key
        ' arguments are passed on as plain EventArgs, which that handler does not read.
        If e.KeyCode = Keys.F3 Then
            Call cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtNumero_bascula_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_bascula.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_letras)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim fecha_desde As Date
        Dim fecha_hasta As Date
        Dim fecha_liquidacion_compra_desde As Date
        Dim fecha_liquidacion_compra_hasta As Date
        Dim numero_proveedor As Integer
        Dim numero_bascula As Int16
        Dim numero_tique As Integer
        Dim numero_liquidacion_compra_numero1 As Integer
        Dim numero_liquidacion_compra_numero2 As Integer

        ' comprobamos los valores
        If txtNumero_bascula.Text <> "" Then
            If Not Int16.TryParse(txtNumero_bascula.Text, numero_bascula) Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_bascula.Focus()
                Exit Sub
            End If
        End If
        If txtNumero_tique.Text <> "" Then
            If Not Integer.TryParse(txtNumero_tique.Text, numero_tique) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_tique.Focus()
                Exit Sub
            End If
        End If
        If txtNumero_proveedor.Text <> "" Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If
        ' The text "  /  /" counts as an empty date field and is skipped; any other text, such as
        ' a partly typed date, must parse as a date or the handler stops with focus on that field.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_liquidacion_compra_desde.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_liquidacion_compra_desde.Text, fecha_liquidacion_compra_desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_liquidacion_compra_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_liquidacion_compra_hasta.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_liquidacion_compra_hasta.Text, fecha_liquidacion_compra_hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_liquidacion_compra_hasta.Focus()
                Exit Sub
            End If
        End If
        If txtNumero_liquidacion_compra_numero1.Text <> "" Then
            If Not Integer.TryParse(txtNumero_liquidacion_compra_numero1.Text, numero_liquidacion_compra_numero1) Then
                MessageBox.Show("Número de liquidación de compra incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_liquidacion_compra_numero1.Focus()
                Exit Sub
            End If
        End If
        If txtNumero_liquidacion_compra_numero2.Text <> "" Then
            If Not Integer.TryParse(txtNumero_liquidacion_compra_numero2.Text, numero_liquidacion_compra_numero2) Then
                MessageBox.Show("Número de liquidación de compra incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_liquidacion_compra_numero2.Focus()
                Exit Sub
            End If
        End If
        ' Cleared first so a second accept does not append to the previous result; every clause
        ' below begins with " AND ", five characters, which the end of the method strips from the
        ' first one.
        SQL_WHERE = ""
        If txtCodigo_materia_prima.Text <> "" Then
            ' Single quotes are doubled inside the string literal, so a code typed as AB'C is sent
            ' as 'AB''C'.
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = '" & txtCodigo_materia_prima.Text.Replace("'", "''") & "'"
        End If
        ' The blank row gives DBNull and adds no clause; any other row inserts its TIPO value as
        ' an unquoted number.
        If Not txtTipo_productor.SelectedValue Is DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & txtTipo_productor.SelectedValue.ToString
        End If
        If txtNumero_proveedor.Text <> "" Then
            ' The text is inserted as typed after the TryParse above succeeded, so "0042" is sent
            ' as 0042, which SQL Server reads as the number 42.
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & txtNumero_proveedor.Text
        End If
        ' The ticket date range is re-checked with IsDate and parsed again here, and the date is
        ' written as yyyyMMdd, an unseparated form that SQL Server reads the same way under any
        ' language setting.
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If
        If txtNumero_bascula.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.NUMERO_BASCULA = " & txtNumero_bascula.Text
        End If
        If txtNumero_tique.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.NUMERO_TIQUE = " & txtNumero_tique.Text
        End If
        ' Same DBNull rule as the producer type: the blank row at index 0 leaves the document type
        ' unfiltered.
        If Not txtTipo_documento.SelectedValue Is DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString
        End If
        If txtNumero_documento.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND TIQUES_BASCULA.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text.Replace("'", "''") & "'"
        End If

        ' estado
        If Not chkAnulado.Checked Or Not chkActivo.Checked Then
            SQL_WHERE = SQL_WHERE & " AND (TIQUES_BASCULA.ANULADO = 1 AND " & IIf(chkAnulado.Checked, "1 = 1", "1 = 0").ToString & _
                                      " OR TIQUES_BASCULA.ANULADO = 0 AND " & IIf(chkActivo.Checked, "1 = 1", "1 = 0").ToString & ")"
        End If

        ' Clauses on COMPRAS_FACTURAS columns only work if the query that uses SQL_WHERE has that
        ' table in its FROM clause.
        If txtNumero_liquidacion_compra_numero1.Text <> "" Then
            ' The LostFocus handler may already have zero-padded this text, for example to 00012,
            ' which still reads as the number 12.
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_FACTURAS.NUMERO1 = " & txtNumero_liquidacion_compra_numero1.Text
        End If
        If txtNumero_liquidacion_compra_numero2.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_FACTURAS.NUMERO2 = " & txtNumero_liquidacion_compra_numero2.Text
        End If
        If txtNumero_liquidacion_compra_letra.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_FACTURAS.LETRA = '" & txtNumero_liquidacion_compra_letra.Text.Replace("'", "''") & "'"
        End If
        ' Unlike the ticket dates, the settlement dates reuse the values parsed during validation
        ' instead of parsing the text again.
        If txtFecha_liquidacion_compra_desde.Text <> "  /  /" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_FACTURAS.FECHA >= '" & Format(fecha_liquidacion_compra_desde, "yyyyMMdd") & "'"
        End If
        If txtFecha_liquidacion_compra_hasta.Text <> "  /  /" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_FACTURAS.FECHA <= '" & Format(fecha_liquidacion_compra_hasta, "yyyyMMdd") & "'"
        End If

        ' Substring(5) removes the leading " AND ", so " AND TIQUES_BASCULA.NUMERO_TIQUE = 7"
        ' becomes "TIQUES_BASCULA.NUMERO_TIQUE = 7"; with no criteria at all the constant
        ' CONST_FILTRO_NULO is used instead.
        If SQL_WHERE <> "" Then
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = CONST_FILTRO_NULO
        End If

        CANCELADO = False
        ' Hiding instead of closing keeps the instance and its public fields available to the
        ' caller.
        Me.Hide()
    End Sub

    ' buscamos un proveedor
    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim NUM_PROV As Integer

        ' The lookup depends on the selected producer type: with the blank row selected, or with a
        ' type not listed below, the button does nothing.
        If Not txtTipo_productor.SelectedValue Is DBNull.Value Then
            Select Case CType(txtTipo_productor.SelectedValue, Fenix_Datos_GT.Module2.TiposProductorMateriaPrimaENUM)
                Case Fenix_Datos_GT.Module2.TiposProductorMateriaPrimaENUM.COMERCIANTES
                    ' A result of 0 means nothing was chosen, and the current number and name are
                    ' left unchanged.
                    NUM_PROV = oBuscar_proveedor.Buscar()
                    If NUM_PROV = 0 Then
                        Return
                    End If
                    txtNumero_proveedor.Text = NUM_PROV.ToString
                    txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUM_PROV)

                ' productores
                Case Fenix_Datos_GT.Module2.TiposProductorMateriaPrimaENUM.PRODUCTORES
                    Dim NUM_PROD As Integer
                    ' Producers are looked up through the chacra search, and the chosen number
                    ' goes into the same provider field, so the NUMERO_PROVEEDOR filter then
                    ' compares against that number.
                    NUM_PROD = mBuscar_chacra.BuscarChacra()
                    If NUM_PROD <> 0 Then
                        txtNumero_proveedor.Text = NUM_PROD.ToString
                        txtNombre.Text = oTABLA_CHACRAS.SELECT_NOMBRE(NUM_PROD)
                    End If
            End Select
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' SQL_WHERE is not cleared here, so it may still hold the text from an earlier accept; the
        ' caller has to check CANCELADO before using it.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub frmBuscar_ventas_factura1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the accept logic, including all its checks; key presses from child controls
        ' reach this form-level handler only when the form's KeyPreview is enabled.
        If e.KeyCode = Keys.F12 Then
            Call cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtConductor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConductor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.mayusculas)
    End Sub

    Private Sub txtDominio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDominio.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.mayusculas)
    End Sub

    Private Sub txtDominio_acoplado_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDominio_acoplado.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.mayusculas)
    End Sub

    Private Sub txtTipo_proveedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_productor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_letras)
    End Sub

    Private Sub txtNumero_liquidacion_compra_letra_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_liquidacion_compra_letra.GotFocus
        ' Selecting the whole text on entry lets the user overwrite the previous value by typing.
        txtNumero_liquidacion_compra_letra.SelectAll()
    End Sub

    Private Sub txtNumero_liquidacion_compra_letra_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_liquidacion_compra_letra.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.mayusculas)
    End Sub

    Private Sub txtNumero_liquidacion_compra_numero1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_liquidacion_compra_numero1.GotFocus
        txtNumero_liquidacion_compra_numero1.SelectAll()
    End Sub

    Private Sub txtNumero_liquidacion_compra_numero1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_liquidacion_compra_numero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtNumero_liquidacion_compra_numero1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_liquidacion_compra_numero1.LostFocus
        Dim NUMERO As Integer

        If Integer.TryParse(txtNumero_liquidacion_compra_numero1.Text, NUMERO) Then
            ' Pads to five digits, so "12" becomes "00012"; text that does not parse is left as it
            ' is, and cmdAceptar_Click rejects it later.
            txtNumero_liquidacion_compra_numero1.Text = Format(NUMERO, "00000")
        End If
    End Sub

    Private Sub txtNumero_liquidacion_compra_numero2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_liquidacion_compra_numero2.GotFocus
        txtNumero_liquidacion_compra_numero2.SelectAll()
    End Sub

    Private Sub txtNumero_liquidacion_compra_numero2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_liquidacion_compra_numero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtNumero_liquidacion_compra_numero2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_liquidacion_compra_numero2.LostFocus
        Dim NUMERO As Integer

        If Integer.TryParse(txtNumero_liquidacion_compra_numero2.Text, NUMERO) Then
            ' Pads to eight digits, so "345" becomes "00000345"; unparseable text is left for
            ' cmdAceptar_Click to reject.
            txtNumero_liquidacion_compra_numero2.Text = Format(NUMERO, "00000000")
        End If
    End Sub

    Private Sub txtFecha_liquidacion_compra_desde_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_liquidacion_compra_desde.GotFocus
        txtFecha_liquidacion_compra_desde.SelectAll()
    End Sub

    Private Sub txtFecha_liquidacion_compra_desde_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_liquidacion_compra_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtFecha_liquidacion_compra_hasta_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_liquidacion_compra_hasta.GotFocus
        txtFecha_liquidacion_compra_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_liquidacion_compra_hasta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_liquidacion_compra_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub cmdBuscarMateriaPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarMateriaPrima.Click
        Dim codigo_materia_prima As String
        codigo_materia_prima = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)
        ' An empty result means the lookup was closed without a choice, and the fields keep their
        ' values.
        If codigo_materia_prima <> "" Then
            txtCodigo_materia_prima.Text = codigo_materia_prima
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo_materia_prima, Nothing)
            txtCodigo_materia_prima.Focus()
            ' Focusing the code field and sending Tab moves focus onward, which raises the code
            ' field's LostFocus handler, so the description is checked against the table once
            ' more.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_materia_prima_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.GotFocus
        txtCodigo_materia_prima.SelectAll()
    End Sub

    Private Sub txtCodigo_materia_prima_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.mayusculas)
    End Sub

    Private Sub txtCodigo_materia_prima_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_materia_prima.LostFocus
        ' A code not found in the table clears only the description; the code text stays and is
        ' still added to SQL_WHERE when the form is accepted.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) Then
            txtDescripcion.Text = ""
            Exit Sub
        End If
        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo_materia_prima.Text, Nothing)
    End Sub

End Class
