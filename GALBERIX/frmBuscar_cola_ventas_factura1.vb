' Collects search criteria for the sales invoice queue and turns them into a SQL WHERE fragment
' over COLA_VENTAS_FACTURAS. The constructor fills every drop-down from its lookup table, each
' with an extra blank row that stays selected to mean "no filter". KeyPress handlers pass each box
' to the shared KeyPressed helper, and the F3 and F12 keys start the client search and the accept
' button. cmdAceptar_Click validates the typed fields, builds SQL_WHERE clause by clause, sets
' CANCELADO to False and hides the form, while cmdCancelar_Click only sets CANCELADO to True and
' hides it. SQL_WHERE is rebuilt only on a successful accept, so after a cancel it still holds
' whatever the previous accept left.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Imports GALBERIX.Module1

Public Class frmBuscar_cola_ventas_factura1

    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled until cmdAceptar_Click gets through every
    ''' check; only the accept and cancel buttons change it afterwards.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the chosen conditions joined by AND, with no WHERE keyword and no leading connector,
    ''' or CONST_FILTRO_NULO when nothing was chosen.
    ''' </summary>
    Public SQL_WHERE As String = ""

    ''' <summary>
    ''' Each block below loads one lookup table into one combo box in the same way: fill, append a
    ''' blank row, wrap in a sorted BindingSource, bind, then select item 0.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().


        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            ' The new row has every column DBNull. DataView sorting places DBNull ahead of all
            ' other values, so after the sort below it becomes item 0. That is why SelectedIndex =
            ' 0 selects it and why cmdAceptar_Click reads a DBNull SelectedValue as no filter.
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            ' Voucher types are listed alphabetically by description, while the other lookups are
            ' ordered by their TIPO code.
            bs.Sort = "DESCRIPCION"

            txtTipo_comprobante.DataSource = bs
            txtTipo_comprobante.ValueMember = "TIPO"
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            txtTipo_comprobante.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtTipo_documento.DataSource = bs
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            txtTipo_documento.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtCondicion_iva.DataSource = bs
            txtCondicion_iva.ValueMember = "TIPO"
            txtCondicion_iva.DisplayMember = "DESCRIPCION"
            txtCondicion_iva.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtCondicion_venta.DataSource = bs
            txtCondicion_venta.ValueMember = "TIPO"
            txtCondicion_venta.DisplayMember = "DESCRIPCION"
            txtCondicion_venta.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONCEPTO_FE", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtConcepto.DataSource = bs
            txtConcepto.ValueMember = "TIPO"
            txtConcepto.DisplayMember = "DESCRIPCION"
            txtConcepto.SelectedIndex = 0
        End Using


        ' The ORDER BY only shapes the filled table; the BindingSource sort decides the order the
        ' user sees.
        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_FORMA_EMISION_FACTURA ORDER BY TIPO", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtTipo_forma_emision.DataSource = bs
            txtTipo_forma_emision.ValueMember = "TIPO"
            txtTipo_forma_emision.DisplayMember = "DESCRIPCION"
            txtTipo_forma_emision.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_REGIMEN_FACTURACION ORDER BY TIPO", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "TIPO"

            txtTipo_regimen_facturacion.DataSource = bs
            txtTipo_regimen_facturacion.ValueMember = "TIPO"
            txtTipo_regimen_facturacion.DisplayMember = "DESCRIPCION"
            txtTipo_regimen_facturacion.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT NUMERO, NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", CADENA_CONEXION_SQLSERVER())
            ' Only sellers whose REGISTRO_CUIT matches the module-level REGISTRO_CUIT value are
            ' offered.
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim newRow = dt.NewRow
            ' NUMERO is set to DBNull explicitly so the blank row's SelectedValue is DBNull, and
            ' NOMBRE is an empty string so it shows as an empty entry.
            newRow.Item("numero") = DBNull.Value
            newRow.Item("nombre") = ""
            dt.Rows.Add(newRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "NUMERO"

            txtNumero_vendedor.DataSource = bs
            txtNumero_vendedor.ValueMember = "NUMERO"
            txtNumero_vendedor.DisplayMember = "NOMBRE"
            txtNumero_vendedor.SelectedIndex = 0
        End Using

        Using da = New SqlDataAdapter("SELECT NUMERO, DESCRIPCION FROM TABLA_LOCALES", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            dt.Rows.Add(dt.NewRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "NUMERO"

            ' Here ValueMember and DisplayMember are set before DataSource, unlike the blocks
            ' above; both orders end with the same bindings.
            txtNumero_local.ValueMember = "NUMERO"
            txtNumero_local.DisplayMember = "DESCRIPCION"
            txtNumero_local.DataSource = bs
            ' Item 0 is the blank row; cmdAceptar_Click tests this box by SelectedIndex rather
            ' than by SelectedValue.
            txtNumero_local.SelectedIndex = 0
        End Using

        ' STR right-justifies the number in ten characters and LTRIM removes that padding. For
        ' example, NUMERO 3 with DESCRIPCION "Central" is shown as "3 - Central".
        Using da = New SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS", CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            dt.Rows.Add(dt.NewRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "NUMERO"

            txtNumero_caja.ValueMember = "NUMERO"
            txtNumero_caja.DisplayMember = "DESCRIPCION"
            txtNumero_caja.DataSource = bs
            txtNumero_caja.SelectedIndex = 0
        End Using

        ' Sale states are limited to the current REGISTRO_CUIT and shown as "code - description",
        ' the same way as the cash registers.
        Using da = New SqlDataAdapter("SELECT CODIGO, LTRIM(STR(CODIGO)) + ' - ' + DESCRIPCION AS DESCRIPCION " &
                                      "FROM TABLA_ESTADOS_VENTAS_FACTURAS " &
                                      "WHERE REGISTRO_CUIT = @REGISTRO_CUIT", CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dt As New DataTable
            da.Fill(dt)
            dt.Rows.Add(dt.NewRow)

            Dim bs = New BindingSource
            bs.DataSource = dt
            bs.Sort = "CODIGO"

            txtCodigo_estado.ValueMember = "CODIGO"
            txtCodigo_estado.DisplayMember = "DESCRIPCION"
            txtCodigo_estado.DataSource = bs
            txtCodigo_estado.SelectedIndex = 0
        End Using

    End Sub

    ''' <summary>
    ''' Each KeyPress handler hands the event to the shared KeyPressed helper, together with the
    ''' character class chosen for that box.
    ''' </summary>
    Private Sub txtConcepto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConcepto.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    Private Sub txtCondicion_iva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumericos)
    End Sub

    ''' <summary>
    ''' Despite the method name, this handles txtFecha_desde_desde, and the next one handles
    ''' txtFecha_desde_hasta.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    ''' <summary>
    ''' Wired to txtNumero2, which the error messages in cmdAceptar_Click call the voucher number.
    ''' </summary>
    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 in the client number box runs the same search as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    ''' <summary>
    ''' Wired to txtNumero1, which the error messages in cmdAceptar_Click call the point-of-sale
    ''' number.
    ''' </summary>
    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub


    ''' <summary>
    ''' Every typed field is validated before any clause is built. The first bad field shows a
    ''' message, gets the focus and ends the method, which leaves the form open and leaves CANCELADO
    ''' and SQL_WHERE as they were.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim i As Integer

        ' Empty boxes are optional. Only whether the parse succeeds matters here, and i is just a
        ' discard target.
        If txtNumero1.Text <> "" AndAlso Not Integer.TryParse(txtNumero1.Text, i) Then
            MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If

        If txtNumero2.Text <> "" AndAlso Not Integer.TryParse(txtNumero2.Text, i) Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If


        If txtNumero_cliente.Text <> "" AndAlso Not Integer.TryParse(txtNumero_cliente.Text, i) Then
            MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        Dim l As Long
        ' Document numbers are parsed as Long because eleven-digit values such as 30000000000
        ' exceed Integer's maximum of 2,147,483,647.
        If txtNumero_documento.Text <> "" AndAlso Not Long.TryParse(txtNumero_documento.Text, l) Then
            MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            Exit Sub
        End If

        Dim dt As Date

        ' Text equal to "  /  /" counts as no date entered. Anything else must parse under the
        ' current culture's date rules.
        If txtFecha_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde.Text, dt) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta.Text, dt) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' The next four checks cover the FECHA_DESDE and FECHA_HASTA ranges, each with its own
        ' from and to box.
        If txtFecha_desde_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde_desde.Text, dt) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde_desde.Focus()
            Exit Sub
        End If

        If txtFecha_desde_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde_hasta.Text, dt) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde_hasta.Focus()
            Exit Sub
        End If


        If txtFecha_hasta_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta_desde.Text, dt) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta_hasta.Text, dt) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta_hasta.Focus()
            Exit Sub
        End If

        If txtNumero_cierre_caja.Text <> "" AndAlso Not Integer.TryParse(txtNumero_cierre_caja.Text, i) Then
            MessageBox.Show("Nº de cierre de caja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cierre_caja.Focus()
            Exit Sub
        End If

        ' Cleared first so clauses from an earlier accept are not carried over.
        SQL_WHERE = ""

        ' Every clause begins with a five-character connector, " AND " or " And ", which is
        ' stripped once at the end. Lookup codes are pasted into the SQL unquoted.
        If txtTipo_comprobante.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.TIPO_COMPROBANTE = " & txtTipo_comprobante.SelectedValue.ToString
        End If

        ' Once validation has passed, IsDate is false only for a blank box. CAST AS DATE drops the
        ' time of day, so a bound includes the whole day. SQL Server reads the yyyyMMdd literal
        ' the same way under any language setting.
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(COLA_VENTAS_FACTURAS.FECHA AS DATE) >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(COLA_VENTAS_FACTURAS.FECHA AS DATE) <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        If txtLetra.Text <> "" Then
            ' Single quotes are doubled so the text stays inside its SQL string literal.
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.LETRA = '" & txtLetra.Text.Replace("'", "''") & "'"
        End If

        If txtNumero1.Text <> "" Then
            ' The raw text is pasted in here, so the Integer.TryParse check above is what keeps
            ' this clause numeric.
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.NUMERO1 = " & txtNumero1.Text
        End If

        If txtNumero2.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.NUMERO2 = " & txtNumero2.Text
        End If

        If txtNumero_cliente.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        End If

        If txtTipo_documento.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString
        End If

        If txtNumero_documento.Text <> "" Then
            ' The document number is compared as a quoted string, unlike the other numeric fields.
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text & "'"
        End If

        If txtCondicion_iva.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString
        End If

        If txtCondicion_venta.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.CONDICION_VENTA = " & txtCondicion_venta.SelectedValue.ToString
        End If

        If txtConcepto.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.TIPO_CONCEPTO_FE = " & txtConcepto.SelectedValue.ToString
        End If

        If IsDate(txtFecha_desde_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(COLA_VENTAS_FACTURAS.FECHA_DESDE AS DATE) >= '" & Date.Parse(txtFecha_desde_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_desde_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(COLA_VENTAS_FACTURAS.FECHA_DESDE AS DATE) <= '" & Date.Parse(txtFecha_desde_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(COLA_VENTAS_FACTURAS.FECHA_HASTA AS DATE) >= '" & Date.Parse(txtFecha_hasta_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(COLA_VENTAS_FACTURAS.FECHA_HASTA AS DATE) <= '" & Date.Parse(txtFecha_hasta_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        If txtDescripcion.Text <> "" Then
            ' Single quotes are doubled, and every space becomes a % wildcard. For example, "ab
            ' cd" becomes LIKE '%ab%cd%', which matches ab followed anywhere later by cd.
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If

        If txtTipo_forma_emision.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = " & txtTipo_forma_emision.SelectedValue.ToString
        End If

        If txtTipo_regimen_facturacion.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.TIPO_REGIMEN_FACTURACION = " & txtTipo_regimen_facturacion.SelectedValue.ToString
        End If

        ' This check also accepts Nothing as no seller, besides the DBNull of the blank row.
        If Not (txtNumero_vendedor.SelectedValue Is Nothing Or txtNumero_vendedor.SelectedValue Is DBNull.Value) Then
            SQL_WHERE = SQL_WHERE & " AND COLA_VENTAS_FACTURAS.NUMERO_VENDEDOR = " & txtNumero_vendedor.SelectedValue.ToString
        End If

        ' This relies on the blank row sorting to index 0; any other index adds the local's
        ' number.
        If txtNumero_local.SelectedIndex <> 0 Then
            SQL_WHERE = SQL_WHERE + " And COLA_VENTAS_FACTURAS.NUMERO_LOCAL = " & txtNumero_local.SelectedValue.ToString
        End If

        If txtNumero_cierre_caja.Text <> "" Then
            ' The text was checked with Integer.TryParse above before being pasted here.
            SQL_WHERE = SQL_WHERE + " And COLA_VENTAS_FACTURAS.NUMERO_CIERRE_CAJA = " + txtNumero_cierre_caja.Text
        End If

        If txtNumero_caja.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " And COLA_VENTAS_FACTURAS.NUMERO_CAJA = " & txtNumero_caja.SelectedValue.ToString
        End If

        If txtCodigo_estado.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE + " And COLA_VENTAS_FACTURAS.CODIGO_ESTADO = " + txtCodigo_estado.SelectedValue.ToString
        End If

        ' The clause is added only when at least one box is unchecked. AND binds tighter than OR,
        ' so with local checked and foreign unchecked the clause keeps only TIPO_MONEDA = 1 rows.
        ' With both boxes unchecked, both branches compare 1 = 0 and no row matches.
        If Not chkMoneda_extranjera.Checked Or Not chkMoneda_local.Checked Then
            SQL_WHERE = SQL_WHERE & " And (COLA_VENTAS_FACTURAS.TIPO_MONEDA = 1 And (1 = " & IIf(chkMoneda_local.Checked, "1", "0").ToString + ")" &
                                   " Or COLA_VENTAS_FACTURAS.TIPO_MONEDA <> 1 And (1 = " & IIf(chkMoneda_extranjera.Checked, "1", "0").ToString & "))"
        End If

        If SQL_WHERE <> "" Then
            ' This drops the leading five-character connector. For example, " AND LETRA = 'A' AND
            ' NUMERO1 = 2" becomes "LETRA = 'A' AND NUMERO1 = 2".
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            ' With no criteria chosen, the filter falls back to CONST_FILTRO_NULO.
            SQL_WHERE = CONST_FILTRO_NULO
        End If

        CANCELADO = False

        ' The form is hidden, not closed, so CANCELADO and SQL_WHERE can still be read from the
        ' instance.
        Me.Hide()

    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        ' A result of 0 is treated as no client chosen, and the boxes are left untouched.
        ' Otherwise both the client number and its name are filled in.
        Dim numero As Int32 = oBuscar_cliente.Buscar()

        If numero <> 0 Then
            txtNumero_cliente.Text = numero.ToString
            txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(numero)
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' SQL_WHERE is not touched here, so it keeps the value from the last successful accept.
        CANCELADO = True

        Me.Hide()
    End Sub

    ''' <summary>
    ''' This and the next handler serve the main FECHA range boxes, txtFecha_desde and
    ''' txtFecha_hasta.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtTipo_regimen_facturacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_regimen_facturacion.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    Private Sub txtTipo_tipo_forma_emision_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_forma_emision.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    Private Sub txtFecha_hasta_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub


    Private Sub txtFecha_hasta_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub frmBuscar_ventas_factura1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the whole accept path, validation included, just as clicking the button does.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' All the text is selected on focus, so typing replaces the current letter.
    ''' </summary>
    Private Sub txtLetra_GotFocus(sender As Object, e As EventArgs) Handles txtLetra.GotFocus
        txtLetra.SelectAll()
    End Sub

    Private Sub txtLetra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumericos)
    End Sub

    ''' <summary>
    ''' The seller box uses the AlfaNumericos class, unlike the other lookup boxes, which use
    ''' LetrasNumerosYEspacio.
    ''' </summary>
    Private Sub txtNumero_vendedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumericos)
    End Sub

    ''' <summary>
    ''' All the text is selected on focus, so a new closing number replaces the old one.
    ''' </summary>
    Private Sub txtNumero_cierre_caja_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cierre_caja.GotFocus
        txtNumero_cierre_caja.SelectAll()
    End Sub

    Private Sub txtNumero_cierre_caja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cierre_caja.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtNumero_caja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_caja.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosYEspacio)
    End Sub

    ''' <summary>
    ''' The state box accepts only digits, matching the numeric code that starts each entry's
    ''' display text.
    ''' </summary>
    Private Sub txtCodigo_estado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_estado.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub
End Class
