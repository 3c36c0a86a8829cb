' Builds a search filter for treasury entries (ASIENTOS_TESORERIA) from a dialog of optional
' criteria. The constructor fills the lookup combos from the database. Accept validates the typed
' numbers and dates, then joins one condition per filled field into the public WHERE text, and
' clears cancelado. Both Accept and Cancel only hide the form, so the caller can read cancelado
' and WHERE afterwards. The key handlers pass each keystroke to the shared KeyPressed filter, F3
' opens the customer or supplier lookups, and F12 runs Accept.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Public Class frmBuscar_asientos_tesoreria1

    ''' <summary>
    ''' Starts True, so closing the dialog any way other than Accept reports a cancellation; only
    ''' cmdAceptar_Click sets it to False.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' After a successful Accept, holds either conditions joined by AND (without the WHERE keyword)
    ''' or CONST_FILTRO_NULO when no criteria were given.
    ''' </summary>
    Public WHERE As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Cargamos el combo de tipos de movimiento.  
        Using dataAdapter As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_MOVIMIENTO_TESORERIA", CADENA_CONEXION_SQLSERVER)
            Dim dataTable As New DataTable
            dataAdapter.Fill(dataTable)
            ' Adds an empty row whose TIPO is DBNull; after sorting by TIPO the null sorts first,
            ' so SelectedIndex 0 picks it and cmdAceptar_Click treats it as "no movement type
            ' filter".
            Dim rowFila As DataRow = dataTable.NewRow
            dataTable.Rows.Add(rowFila)
            Dim BindingSource1 As New BindingSource()
            BindingSource1.DataSource = dataTable
            BindingSource1.Sort = "TIPO"
            txtTipo_movimiento.DataSource = BindingSource1
            txtTipo_movimiento.ValueMember = "TIPO"
            txtTipo_movimiento.DisplayMember = "DESCRIPCION"
            txtTipo_movimiento.SelectedIndex = 0
        End Using

        'Cargamos el combo de tipos de comprobante de ASIENTOS_TESORERIA
        Using dataAdapter As New SqlDataAdapter("SELECT COMPROBANTE_TIPO FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " GROUP BY COMPROBANTE_TIPO ORDER BY COMPROBANTE_TIPO", CADENA_CONEXION_SQLSERVER)
            ' Lists only the voucher types already used for the current REGISTRO_CUIT, grouped so
            ' each appears once. There is no blank row; SelectedIndex -1 leaves the text empty,
            ' which adds no filter.
            Dim dataTable As New DataTable
            dataAdapter.Fill(dataTable)
            Dim BindingSource1 As New BindingSource()
            BindingSource1.DataSource = dataTable
            BindingSource1.Sort = "COMPROBANTE_TIPO"
            txtTipo_comprobante.DataSource = BindingSource1
            txtTipo_comprobante.ValueMember = "COMPROBANTE_TIPO"
            txtTipo_comprobante.DisplayMember = "COMPROBANTE_TIPO"
            txtTipo_comprobante.SelectedIndex = -1
        End Using

        ' Document type combo, same pattern as the movement types: the blank DBNull row at index 0
        ' means "any document type".
        Using dataAdapter As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", CADENA_CONEXION_SQLSERVER)
            Dim dataTable As New DataTable
            dataAdapter.Fill(dataTable)
            Dim rowFila As DataRow = dataTable.NewRow
            dataTable.Rows.Add(rowFila)
            Dim BindingSource1 As New BindingSource()
            BindingSource1.DataSource = dataTable
            BindingSource1.Sort = "TIPO"
            txtTipo_documento.DataSource = BindingSource1
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            txtTipo_documento.SelectedIndex = 0
        End Using

        ' Repeats the previous block on the same combo; the data source bound here replaces the
        ' earlier one and is the one txtTipo_documento keeps.
        Using dataAdapter As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", CADENA_CONEXION_SQLSERVER)
            Dim dataTable As New DataTable
            dataAdapter.Fill(dataTable)
            Dim rowFila As DataRow = dataTable.NewRow
            dataTable.Rows.Add(rowFila)
            Dim BindingSource1 As New BindingSource()
            BindingSource1.DataSource = dataTable

            BindingSource1.Sort = "TIPO"
            txtTipo_documento.DataSource = BindingSource1
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            txtTipo_documento.SelectedIndex = 0
        End Using
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.NormalNoMayusculas)
    End Sub

    Private Sub txtNumero_comprobante_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Validates each field in turn; the first failure shows a message, focuses that field and
    ''' returns, leaving cancelado and WHERE untouched so the dialog stays open.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        Dim fecha As Date

        ' Validamos los datos.
        If Not txtFecha_desde.Text = "  /  /" Then
            ' A text equal to "  /  /" is treated as an empty date and skipped; any other text
            ' must parse as a date.
            If Not Date.TryParse(txtFecha_desde.Text, fecha) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Return
            End If
        End If

        If Not txtFecha_hasta.Text = "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, fecha) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Return
            End If
        End If

        ' The parsed numbers are only used to check the input and are then discarded; the SQL
        ' below concatenates the raw text of each field.
        Dim numero As Integer
        Dim numero1 As Integer
        Dim numero2 As Integer

        If Not (txtComprobante_numero1.Text = "") Then
            If Not Integer.TryParse(txtComprobante_numero1.Text, numero2) Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtComprobante_numero1.Focus()
                Return
            End If
        End If

        If Not (txtComprobante_numero2.Text = "") Then
            If Not Integer.TryParse(txtComprobante_numero2.Text, numero1) Then
                MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtComprobante_numero2.Focus()
                Return
            End If
        End If


        If Not (txtNumero_cliente.Text = "") Then
            If Not Integer.TryParse(txtNumero_cliente.Text, numero) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Return
            End If
        End If

        If Not (txtNumero_proveedor.Text = "") Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero) Then
                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_proveedor.Focus()
                Return
            End If
        End If


        ' Cleared first so that a second Accept on the same hidden instance does not append to the
        ' previous filter.
        WHERE = ""

        ' The dates are written as yyyyMMdd text literals, so the comparison does not depend on
        ' the server's date format.
        If IsDate(txtFecha_desde.Text) Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta.Text) Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        ' The blank row's DBNull value means no filter; any other value is written unquoted as a
        ' number.
        If Not (txtTipo_movimiento.SelectedValue Is DBNull.Value) Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " & txtTipo_movimiento.SelectedValue.ToString
        End If

        If Not (txtNumero_cliente.Text = "") Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        End If

        If Not (txtNumero_proveedor.Text = "") Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.NUMERO_PROVEEDOR = " & txtNumero_proveedor.Text
        End If

        If Not (txtNumero_documento.Text = "") Then
            ' Doubling single quotes keeps a typed apostrophe from ending the SQL string literal.
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text.Replace("'", "''") & "'"
        End If

        If Not (txtTipo_documento.SelectedValue Is DBNull.Value) Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString
        End If

        If Not (txtComprobante_letra.Text = "") Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.COMPROBANTE_LETRA = '" & txtComprobante_letra.Text.Replace("'", "''") & "'"
        End If

        If Not (txtComprobante_numero1.Text = "") Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1 = " & txtComprobante_numero1.Text
        End If

        If Not (txtComprobante_numero2.Text = "") Then
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2= " & txtComprobante_numero2.Text
        End If

        If Not (txtNombre.Text = "") Then
            ' A contains match: the name may appear anywhere in NOMBRE.
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.NOMBRE LIKE '%" & txtNombre.Text.Replace("'", "''") & "%'"
        End If

        If Not (txtDescripcion.Text = "") Then
            ' Spaces become wildcards, so the words must appear in order with anything in between:
            ' "caja chica" becomes LIKE '%caja%chica%'.
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace(" ", "%").Replace("'", "''") & "%'"
        End If

        If Not (txtTipo_comprobante.Text = "") Then
            ' Uses the combo's Text rather than SelectedValue, so a partially typed voucher type
            ' also filters, with the same space-to-wildcard rule.
            WHERE = WHERE & " AND ASIENTOS_TESORERIA.COMPROBANTE_TIPO LIKE '%" & txtTipo_comprobante.Text.Replace(" ", "%").Replace("'", "''") & "%'"
        End If

        ' Every condition begins with " AND " (five characters), so Substring(5) removes only the
        ' leading one: " AND A = 1 AND B = 2" becomes "A = 1 AND B = 2".
        If WHERE <> "" Then
            WHERE = WHERE.Substring(5)
        Else
            WHERE = CONST_FILTRO_NULO
        End If

        ' Hide rather than Close keeps the instance alive, so the caller can read cancelado and
        ' WHERE.
        cancelado = False
        Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtNombre_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.NormalNoMayusculas)
    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.NormalNoMayusculas)
    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloTexto)
    End Sub

    Private Sub txtTipo_movimiento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_movimiento.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloTexto)
    End Sub

    Private Sub cmdBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCliente.Click
        ' Buscar returns an Integer, and comparing it with Nothing compares it with 0, so a result
        ' of 0 counts as no selection and leaves both fields unchanged.
        Dim numero_cliente As Integer = oBuscar_cliente.Buscar
        If Not numero_cliente = Nothing Then
            txtNumero_cliente.Text = numero_cliente.ToString
            txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(numero_cliente)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' F3 in the customer number box opens the same lookup as the search button.
        If e.KeyCode = Keys.F3 Then cmdBuscarCliente_Click(sender, e)
    End Sub

    Private Sub cmdBuscarProveedor_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarProveedor.Click
        ' Same lookup flow as for customers: a result of 0 leaves the supplier fields unchanged.
        Dim numero_texto As Integer = oBuscar_proveedor.Buscar
        If Not numero_texto = Nothing Then
            txtNumero_proveedor.Text = numero_texto.ToString
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero_texto)
        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtComprobante_letra_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtComprobante_letra.KeyPress
        KeyPressed(e, KeyPressedENUM.NormalNoMayusculas)
    End Sub

    Private Sub txtComprobante_numero_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtComprobante_numero1.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtComprobante_numero2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtComprobante_numero2.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub frmBuscar_asientos_tesoreria_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 runs the same validation and filter building as the Accept button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        ' Buscamos el nombre del proveedor..
        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim
        Dim numero_proveedor As Integer
        ' The name is refreshed only when the trimmed text is a whole number; otherwise the
        ' previous name stays displayed.
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero_proveedor)
        End If
    End Sub

    Private Sub txtTipo_comprobante_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtTipo_comprobante.GotFocus
        ' Selecting all on entry lets a new typed value replace the current one instead of being
        ' appended to it.
        txtTipo_comprobante.SelectAll()
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.NormalNoMayusculas)
    End Sub
End Class
