' Collects search criteria for sales invoices and turns them into one SQL condition, left in the
' public SQL_WHERE field. The constructor fills each drop-down list from a lookup table and adds a
' blank row that means "no filter" for that field. cmdAceptar_Click checks every typed field
' first, then appends one " AND ..." clause per filled criterion, cuts the first " AND " and sets
' CANCELADO to False. Both buttons hide the form instead of closing it, so the instance and these
' two public fields can still be read after it is dismissed.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmBuscar_ventas_factura1

    ''' <summary>
    ''' Starts True and becomes False only at the end of cmdAceptar_Click, after every check has
    ''' passed. A failed validation therefore leaves whatever value an earlier accept or cancel left
    ''' here.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the condition text without the WHERE keyword and without a leading AND. It is rebuilt
    ''' from empty on each accept, and cancelling does not clear it.
    ''' </summary>
    Public SQL_WHERE As String = ""

    ''' <summary>
    ''' InitializeComponent must run before the blocks below, because they bind data to combo boxes
    ''' that it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Each lookup block follows the same steps: load TIPO and DESCRIPCION, add one new row
        ' whose columns are all DBNull, and bind through a sorted BindingSource. In an ascending
        ' DataView sort, DBNull comes before every value, so the blank row is item 0.
        ' cmdAceptar_Click adds a filter only when SelectedValue is not DBNull.Value, so this row
        ' means "any value".
        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            ' This list is ordered by description text, while the other type lists are ordered by
            ' code. The blank row's DESCRIPCION is DBNull, so it still sorts first.
            oBS.Sort = "DESCRIPCION"
            txtTipo_comprobante.DataSource = oBS
            txtTipo_comprobante.ValueMember = "TIPO"
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            ' Setting index 0 after binding selects the blank row, so a new form starts with no
            ' comprobante filter.
            txtTipo_comprobante.SelectedIndex = 0
        End Using

        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            ' Same pattern as above, but sorted by TIPO code. The blank row's TIPO is DBNull, so
            ' it stays at index 0.
            oBS.Sort = "TIPO"
            txtTipo_documento.DataSource = oBS
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            txtTipo_documento.SelectedIndex = 0
        End Using

        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "TIPO"
            txtCondicion_iva.DataSource = oBS
            txtCondicion_iva.ValueMember = "TIPO"
            txtCondicion_iva.DisplayMember = "DESCRIPCION"
            txtCondicion_iva.SelectedIndex = 0
        End Using

        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "TIPO"
            txtCondicion_venta.DataSource = oBS
            txtCondicion_venta.ValueMember = "TIPO"
            txtCondicion_venta.DisplayMember = "DESCRIPCION"
            txtCondicion_venta.SelectedIndex = 0
        End Using

        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONCEPTO_FE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "TIPO"
            txtConcepto.DataSource = oBS
            txtConcepto.ValueMember = "TIPO"
            txtConcepto.DisplayMember = "DESCRIPCION"
            txtConcepto.SelectedIndex = 0
        End Using

        ' The BindingSource sort on TIPO decides the order shown, so the ORDER BY in the query
        ' does not change which row index 0 is.
        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_FORMA_EMISION_FACTURA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "TIPO"
            txtTipo_forma_emision.DataSource = oBS
            txtTipo_forma_emision.ValueMember = "TIPO"
            txtTipo_forma_emision.DisplayMember = "DESCRIPCION"
            txtTipo_forma_emision.SelectedIndex = 0
        End Using

        Using oDA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_REGIMEN_FACTURACION ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "TIPO"
            txtTipo_regimen_facturacion.DataSource = oBS
            txtTipo_regimen_facturacion.ValueMember = "TIPO"
            txtTipo_regimen_facturacion.DisplayMember = "DESCRIPCION"
            txtTipo_regimen_facturacion.SelectedIndex = 0
        End Using

        ' Sellers are limited by a parameter to the current mDB.REGISTRO_CUIT. The value goes in
        ' as a parameter, not as text in the query.
        Using oDA As New SqlClient.SqlDataAdapter("SELECT NUMERO, NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            Dim oNROW As DataRow
            oNROW = oDT.NewRow
            ' NUMERO is left as DBNull so the row sorts first and cmdAceptar_Click's
            ' Nothing/DBNull test skips the seller filter. NOMBRE is an empty string so the list
            ' shows a blank entry.
            oNROW.Item("numero") = DBNull.Value
            oNROW.Item("nombre") = ""
            oDT.Rows.Add(oNROW)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "NUMERO"
            txtNumero_vendedor.DataSource = oBS
            txtNumero_vendedor.ValueMember = "NUMERO"
            txtNumero_vendedor.DisplayMember = "NOMBRE"
            txtNumero_vendedor.SelectedIndex = 0
        End Using

        Using oDA As New SqlClient.SqlDataAdapter("SELECT NUMERO, DESCRIPCION FROM TABLA_LOCALES", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            ' Same blank-row pattern in one statement: the new row is added with every column
            ' DBNull.
            oDT.Rows.Add(oDT.NewRow)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "NUMERO"
            ' Here the value and display members are set before DataSource, so the list binds once
            ' with both columns already chosen. The blank row is still index 0, which the local
            ' filter in cmdAceptar_Click relies on.
            txtNumero_local.ValueMember = "NUMERO"
            txtNumero_local.DisplayMember = "DESCRIPCION"
            txtNumero_local.DataSource = oBS
            txtNumero_local.SelectedIndex = 0
        End Using

        ' The display text is built in SQL. STR pads the number to a fixed width, and LTRIM
        ' removes that padding. For example, NUMERO 3 with DESCRIPCION "Norte" shows as "3 -
        ' Norte".
        Using oDA As New SqlClient.SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            oDT.Rows.Add(oDT.NewRow)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "NUMERO"
            txtNumero_caja.ValueMember = "NUMERO"
            txtNumero_caja.DisplayMember = "DESCRIPCION"
            txtNumero_caja.DataSource = oBS
            txtNumero_caja.SelectedIndex = 0
        End Using

        ' Same code-plus-description display as the cajas list, but also limited to the current
        ' mDB.REGISTRO_CUIT through a parameter.
        Using oDA As New SqlClient.SqlDataAdapter("SELECT CODIGO, LTRIM(STR(CODIGO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_ESTADOS_VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim oDT As New DataTable
            oDA.Fill(oDT)
            oDT.Rows.Add(oDT.NewRow)
            Dim oBS As New BindingSource
            oBS.DataSource = oDT
            oBS.Sort = "CODIGO"
            txtCodigo_estado.ValueMember = "CODIGO"
            txtCodigo_estado.DisplayMember = "DESCRIPCION"
            txtCodigo_estado.DataSource = oBS
            txtCodigo_estado.SelectedIndex = 0
        End Using

    End Sub

    ''' <summary>
    ''' Combo boxes pass keystrokes to KeyPressed with no mode argument. The text boxes below pass
    ''' Mayusculas or Documento.
    ''' </summary>
    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConcepto.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e)
    End Sub
    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Mayusculas)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles txtFecha_desde_desde. txtFecha_desde itself is wired to
    ''' txtFecha_desde_KeyPress1 further down.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub
    ''' <summary>
    ''' Despite its name, this handles txtFecha_desde_hasta. txtFecha_hasta is wired to
    ''' txtFecha_hasta_KeyPress1.
    ''' </summary>
    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    ''' <summary>
    ''' Handles txtNumero2, the comprobante number used in the NUMERO2 filter.
    ''' </summary>
    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    ''' <summary>
    ''' F3 in the client number box opens the same client search as the search button.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    ''' <summary>
    ''' Handles txtNumero1, the punto de venta number used in the NUMERO1 filter.
    ''' </summary>
    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e)
    End Sub

    ''' <summary>
    ''' Works in two phases. First it validates each field in screen order: the first failure shows
    ''' a message, focuses the field and exits with SQL_WHERE and CANCELADO unchanged. Then it
    ''' builds the filter. Several numeric texts are put into the SQL as typed, so the integer
    ''' checks here must stay ahead of the building phase.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Controlar los datos
        Dim vFecha_desde_desde As Date
        Dim vFecha_desde_hasta As Date
        Dim vFecha_hasta_desde As Date
        Dim vFecha_hasta_hasta As Date
        Dim vFECHA_DESDE, vFECHA_HASTA As Date
        Dim vNumero_cliente As Integer
        Dim vDOCUMENTO As Long
        Dim vFecha_orden_pago_desde As Date
        Dim vFecha_orden_pago_hasta As Date
        Dim vNumero_numero1 As Integer
        Dim vNumero_numero2 As Integer
        Dim vNumero_cierre_caja As Integer

        ' Passing Nothing as the out argument only tests the text. The raw text, not a parsed
        ' value, is what later goes into the NUMERO1 clause. An empty box skips both the check and
        ' the filter.
        If txtNumero1.Text <> "" AndAlso Not Integer.TryParse(txtNumero1.Text, Nothing) Then
            MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If

        If txtNumero2.Text <> "" AndAlso Not Integer.TryParse(txtNumero2.Text, Nothing) Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If

        ' This check guarantees that the text put into the NUMERO_CLIENTE clause is a whole
        ' number.
        If txtNumero_cliente.Text <> "" AndAlso Not Integer.TryParse(txtNumero_cliente.Text, vNumero_cliente) Then
            MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        ' Long is used because document numbers can be longer than Integer allows. For example, an
        ' 11-digit value such as 20123456789 is above Integer.MaxValue (2147483647) but parses as
        ' Long.
        If txtNumero_documento.Text <> "" AndAlso Not Long.TryParse(txtNumero_documento.Text, vDOCUMENTO) Then
            MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            Exit Sub
        End If

        ' A date box whose text is exactly "  /  /" is treated as blank. Any other text must parse
        ' as a date under the current culture, or the search stops here.
        If txtFecha_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde.Text, vFECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        If txtFecha_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta.Text, vFECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If
        If txtFecha_desde_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde_desde.Text, vFecha_desde_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde_desde.Focus()
            Exit Sub
        End If
        If txtFecha_desde_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde_hasta.Text, vFecha_desde_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde_hasta.Focus()
            Exit Sub
        End If
        If txtFecha_hasta_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta_desde.Text, vFecha_hasta_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta_hasta.Text, vFecha_hasta_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta_hasta.Focus()
            Exit Sub
        End If

        ' The receipt number boxes are checked here because their text goes directly into the
        ' EXISTS subqueries built further down.
        If txtNumero_recibo_numero1.Text <> "" AndAlso Not Integer.TryParse(txtNumero_recibo_numero1.Text, vNumero_numero1) Then
            MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_recibo_numero1.Focus()
            Exit Sub
        End If

        If txtNumero_recibo_numero2.Text <> "" AndAlso Not Integer.TryParse(txtNumero_recibo_numero2.Text, vNumero_numero2) Then
            MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_recibo_numero2.Focus()
            Exit Sub
        End If

        ' These parsed receipt dates are used directly when building the subqueries. That is safe
        ' because any non-blank text that reaches the building phase has already parsed.
        If txtFecha_recibo_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_recibo_desde.Text, vFecha_orden_pago_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_recibo_desde.Focus()
            Exit Sub
        End If
        If txtFecha_recibo_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_recibo_hasta.Text, vFecha_orden_pago_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_recibo_hasta.Focus()
            Exit Sub
        End If

        ' The cierre de caja number is also put into SQL as typed, so it must be a valid Integer
        ' first.
        If txtNumero_cierre_caja.Text <> "" AndAlso Not Integer.TryParse(txtNumero_cierre_caja.Text, vNumero_cierre_caja) Then
            MessageBox.Show("Nº de cierre de caja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cierre_caja.Focus()
            Exit Sub
        End If

        ' Both cierre Z numbers become numeric literals inside EXISTS subqueries, so both are
        ' checked here.
        If txtNumero1_cierrez.Text <> "" AndAlso Not Integer.TryParse(txtNumero1_cierrez.Text, Nothing) Then
            MessageBox.Show("Nº de cierre Z inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1_cierrez.Focus()
            Exit Sub
        End If

        If txtNumero2_cierrez.Text <> "" AndAlso Not Integer.TryParse(txtNumero2_cierrez.Text, Nothing) Then
            MessageBox.Show("Nº de cierre Z inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2_cierrez.Focus()
            Exit Sub
        End If

        ' The payment clause further down is always added. If both boxes were unchecked, both of
        ' its branches would be "1 = 0" and no row could match. The tab at index 1 is selected
        ' first so chkCobrado can receive focus.
        If Not (chkCobrado.Checked Or chkFalta_cobrar.Checked) Then
            TabControl1.SelectedIndex = 1
            oMessageBox.MostrarError("Indique al menos una de las opciones de pago.", "ATENCION", "BUSCAR > VENTAS > FACTURAS", Nothing)
            chkCobrado.Focus()
            Exit Sub
        End If

        ' Reset so clauses from an earlier accept do not pile up. Every clause below starts with "
        ' AND ", which the Substring(5) at the end relies on.
        SQL_WHERE = ""
        If txtTipo_comprobante.SelectedValue IsNot DBNull.Value Then
            ' The selected code is inserted as a numeric literal. The blank row (DBNull) adds
            ' nothing.
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & txtTipo_comprobante.SelectedValue.ToString
        End If
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") + "'"
        End If
        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") + "'"
        End If
        If txtLetra.Text <> "" Then
            ' Doubling apostrophes keeps a quote typed in the letter from ending the SQL string
            ' literal.
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.LETRA = '" & txtLetra.Text.Replace("'", "''") + "'"
        End If
        If txtNumero1.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.NUMERO1 = " & txtNumero1.Text
        End If
        If txtNumero2.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.NUMERO2 = " & txtNumero2.Text
        End If
        If txtNumero_cliente.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        End If
        If txtTipo_documento.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString
        End If
        If txtNumero_documento.Text <> "" Then
            ' The document number is wrapped in quotes, so NUMERO_DOCUMENTO is compared as text,
            ' not as a number.
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text & "'"
        End If
        If txtCondicion_iva.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString
        End If
        If txtCondicion_venta.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.CONDICION_VENTA = " & txtCondicion_venta.SelectedValue.ToString
        End If
        If txtConcepto.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.TIPO_CONCEPTO_FE = " & txtConcepto.SelectedValue.ToString
        End If
        ' FECHA_DESDE and FECHA_HASTA each get their own from/to range, built the same way as the
        ' invoice date range above.
        If IsDate(txtFecha_desde_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(VENTAS_FACTURAS.FECHA_DESDE AS DATE) >= '" & Date.Parse(txtFecha_desde_desde.Text).ToString("yyyyMMdd") + "'"
        End If
        If IsDate(txtFecha_desde_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND CAST(VENTAS_FACTURAS.FECHA_DESDE AS DATE) <= '" & Date.Parse(txtFecha_desde_hasta.Text).ToString("yyyyMMdd") + "'"
        End If
        If IsDate(txtFecha_hasta_desde.Text) Then
            SQL_WHERE = SQL_WHERE + " AND CAST(VENTAS_FACTURAS.FECHA_HASTA AS DATE) >= '" & Date.Parse(txtFecha_hasta_desde.Text).ToString("yyyyMMdd") + "'"
        End If
        If IsDate(txtFecha_hasta_hasta.Text) Then
            SQL_WHERE = SQL_WHERE + " AND CAST(VENTAS_FACTURAS.FECHA_HASTA AS DATE) <= '" & Date.Parse(txtFecha_hasta_hasta.Text).ToString("yyyyMMdd") + "'"
        End If
        If txtDescripcion.Text <> "" Then
            ' Spaces become % so the words must appear in that order with anything between them.
            ' For example, "CAJA AZUL" becomes LIKE '%CAJA%AZUL%', which matches "CAJA GRANDE
            ' AZUL" but not "AZUL CAJA".
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If
        If txtTipo_forma_emision.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.TIPO_FORMA_EMISION = " & txtTipo_forma_emision.SelectedValue.ToString
        End If
        If txtTipo_regimen_facturacion.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND VENTAS_FACTURAS.TIPO_REGIMEN_FACTURACION = " & txtTipo_regimen_facturacion.SelectedValue.ToString
        End If
        ' When both boxes are checked, no clause is added. Otherwise each branch is switched on or
        ' off with 1 = 1 or 1 = 0, and AND binds tighter than OR. With only chkAnulado checked,
        ' the clause is (ANULADO = 1 AND 1 = 1 OR ANULADO = 0 AND 1 = 0), which keeps only
        ' annulled invoices.
        If Not chkAnulado.Checked Or Not chkNoanulados.Checked Then
            SQL_WHERE = SQL_WHERE + " AND (VENTAS_FACTURAS.ANULADO = 1 AND " + CStr(IIf(chkAnulado.Checked, "1 = 1", "1 = 0")) + " OR VENTAS_FACTURAS.ANULADO = 0 AND " + CStr(IIf(chkNoanulados.Checked, "1 = 1", "1 = 0")) + ")"
        End If
        ' Both Nothing and DBNull mean "no seller". DBNull comes from the blank row added in the
        ' constructor.
        If Not (txtNumero_vendedor.SelectedValue Is Nothing Or txtNumero_vendedor.SelectedValue Is DBNull.Value) Then
            SQL_WHERE = SQL_WHERE + " AND VENTAS_FACTURAS.NUMERO_VENDEDOR = " & txtNumero_vendedor.SelectedValue.ToString
        End If
        ' Always added. "Cobrado" means IMPORTE_PAGADO equals IMPORTE_TOTAL. With both boxes
        ' checked, both branches are true and every row passes. With only chkFalta_cobrar checked,
        ' only rows where the two amounts differ pass.
        SQL_WHERE = SQL_WHERE + " AND (VENTAS_FACTURAS.IMPORTE_PAGADO = VENTAS_FACTURAS.IMPORTE_TOTAL AND " + CStr(IIf(chkCobrado.Checked, "1 = 1", "1 = 0")) + " OR VENTAS_FACTURAS.IMPORTE_PAGADO <> VENTAS_FACTURAS.IMPORTE_TOTAL AND " + CStr(IIf(chkFalta_cobrar.Checked, "1 = 1", "1 = 0")) + ")"
        Dim vSQLE As String

        If txtNumero_recibo_numero1.Text <> "" Then
            ' The subquery is correlated to the outer VENTAS_FACTURAS row through REGISTRO_CUIT
            ' and REGISTRO_FACTURA. The number was padded with zeros on LostFocus, but as a
            ' numeric literal "00012" still means 12.
            vSQLE = "SELECT * FROM RECIBOS INNER JOIN RECIBOS_FACTURAS ON RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO WHERE RECIBOS.NUMERO1 = " & txtNumero_recibo_numero1.Text
            ' Each receipt criterion gets its own EXISTS. So when several are filled, each one can
            ' be met by a different receipt linked to the same invoice.
            SQL_WHERE = SQL_WHERE & " AND EXISTS (" & vSQLE & ")"
        End If

        If txtNumero_recibo_numero2.Text <> "" Then
            vSQLE = "SELECT * FROM RECIBOS INNER JOIN RECIBOS_FACTURAS ON RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO WHERE RECIBOS.NUMERO2 = " & txtNumero_recibo_numero2.Text
            SQL_WHERE = SQL_WHERE & " AND EXISTS (" & vSQLE & ")"
        End If

        If txtFecha_recibo_desde.Text <> "  /  /" Then
            ' Uses the date parsed during validation, formatted as yyyyMMdd like the invoice date
            ' filters.
            vSQLE = "SELECT * FROM RECIBOS INNER JOIN RECIBOS_FACTURAS ON RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO WHERE RECIBOS.FECHA >= '" & Format(vFecha_orden_pago_desde, "yyyyMMdd") & "'"
            SQL_WHERE = SQL_WHERE & " AND EXISTS (" & vSQLE & ")"
        End If

        If txtFecha_recibo_hasta.Text <> "  /  /" Then
            vSQLE = "SELECT * FROM RECIBOS INNER JOIN RECIBOS_FACTURAS ON RECIBOS_FACTURAS.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO WHERE RECIBOS.FECHA <= '" & Format(vFecha_orden_pago_hasta, "yyyyMMdd") & "'"
            SQL_WHERE = SQL_WHERE & " AND EXISTS (" & vSQLE & ")"
        End If

        If txtNumero1_cierrez.Text <> "" Then
            ' Finds a Z closure with the same REGISTRO_CUIT, local and punto de venta whose record
            ' range includes this invoice. The range is open at ANTERIOR_ULTIMO_REGISTRO and
            ' closed at ULTIMO_REGISTRO: for 100 and 250, invoices with REGISTRO from 101 to 250
            ' match. Closures with TIPO_COMPROBANTE 1001 are excluded. Because the closure's
            ' NUMERO1 must already equal the invoice's NUMERO1, the typed value also has to match
            ' the invoice's punto de venta.
            vSQLE = "SELECT TOP 1 
             NUMERO2 
             FROM PUNTOS_VENTAS_CIERRES_Z 
             WHERE 
             PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND 
             PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND 
             PUNTOS_VENTAS_CIERRES_Z.NUMERO1 = VENTAS_FACTURAS.NUMERO1 AND 
             PUNTOS_VENTAS_CIERRES_Z.ANTERIOR_ULTIMO_REGISTRO < VENTAS_FACTURAS.REGISTRO AND 
             PUNTOS_VENTAS_CIERRES_Z.ULTIMO_REGISTRO >= VENTAS_FACTURAS.REGISTRO AND 
             PUNTOS_VENTAS_CIERRES_Z.TIPO_COMPROBANTE <> 1001 AND
             PUNTOS_VENTAS_CIERRES_Z.NUMERO1 = " & txtNumero1_cierrez.Text
            ' EXISTS only checks whether a row exists, so the NUMERO2 column and TOP 1 inside the
            ' subquery do not change the result.
            SQL_WHERE = SQL_WHERE & " AND EXISTS (" & vSQLE & ")"
        End If

        If txtNumero2_cierrez.Text <> "" Then
            ' Same closure matching as above, but filtered by the closure's own NUMERO2 instead of
            ' NUMERO1.
            vSQLE = "SELECT TOP 1 
             NUMERO2 
             FROM PUNTOS_VENTAS_CIERRES_Z 
             WHERE 
             PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND 
             PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND 
             PUNTOS_VENTAS_CIERRES_Z.NUMERO1 = VENTAS_FACTURAS.NUMERO1 AND 
             PUNTOS_VENTAS_CIERRES_Z.ANTERIOR_ULTIMO_REGISTRO < VENTAS_FACTURAS.REGISTRO AND 
             PUNTOS_VENTAS_CIERRES_Z.ULTIMO_REGISTRO >= VENTAS_FACTURAS.REGISTRO AND 
             PUNTOS_VENTAS_CIERRES_Z.TIPO_COMPROBANTE <> 1001 AND
             PUNTOS_VENTAS_CIERRES_Z.NUMERO2 = " & txtNumero2_cierrez.Text
            SQL_WHERE = SQL_WHERE & " AND EXISTS (" & vSQLE & ")"
        End If

        ' For the local list, the test is the blank row's position (index 0) after sorting, not a
        ' DBNull test as for the other lists.
        If txtNumero_local.SelectedIndex <> 0 Then
            SQL_WHERE = SQL_WHERE + " AND VENTAS_FACTURAS.NUMERO_LOCAL = " + txtNumero_local.SelectedValue.ToString
        End If
        If txtNumero_cierre_caja.Text <> "" Then
            ' The cierre de caja number was checked to be an Integer and is inserted as typed.
            SQL_WHERE = SQL_WHERE + " AND VENTAS_FACTURAS.NUMERO_CIERRE_CAJA = " + txtNumero_cierre_caja.Text
        End If
        If txtNumero_caja.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE + " AND VENTAS_FACTURAS.NUMERO_CAJA = " + txtNumero_caja.SelectedValue.ToString
        End If
        If txtCodigo_estado.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE + " AND VENTAS_FACTURAS.CODIGO_ESTADO = " + txtCodigo_estado.SelectedValue.ToString
        End If
        ' Rows with TIPO_MONEDA 1 pass only when chkMoneda_local is checked, and all other rows
        ' pass only when chkMoneda_extranjera is checked. With both boxes checked, no clause is
        ' added.
        If Not chkMoneda_extranjera.Checked Or Not chkMoneda_local.Checked Then
            SQL_WHERE = SQL_WHERE & " AND (VENTAS_FACTURAS.TIPO_MONEDA = 1 And (1 = " & CStr(IIf(chkMoneda_local.Checked, "1", "0")) & ") Or VENTAS_FACTURAS.TIPO_MONEDA <> 1 AND (1 = " & CStr(IIf(chkMoneda_extranjera.Checked, "1", "0")) & "))"
        End If
        ' Substring(5) removes the leading " AND " (five characters). For example, " AND A = 1 AND
        ' B = 2" becomes "A = 1 AND B = 2". CONST_FILTRO_NULO is used only when no clause was
        ' built.
        If SQL_WHERE <> "" Then
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = Fenix_Datos_GT.mCONSTANTES.CONST_FILTRO_NULO
        End If

        ' The form is hidden, not closed, so its instance and its public fields stay readable
        ' after the accept.
        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' A result of 0 is treated as "no client chosen" and leaves both boxes unchanged. Otherwise
    ''' the number and its name from oTABLA_CLIENTES are shown.
    ''' </summary>
    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim vNumero_cliente As Integer = oBuscar_cliente.Buscar
        If vNumero_cliente <> 0 Then
            txtNumero_cliente.Text = vNumero_cliente.ToString
            txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(vNumero_cliente)
        End If
    End Sub

    ''' <summary>
    ''' Only the flag changes. SQL_WHERE keeps whatever an earlier accept built.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' This is the handler for txtFecha_desde itself, the invoice date lower bound.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub
    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtTipo_regimen_facturacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_regimen_facturacion.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_tipo_forma_emision_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_forma_emision.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtFecha_hasta_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtFecha_hasta_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    ''' <summary>
    ''' F12 runs the same validation and filter building as the Aceptar button.
    ''' </summary>
    Private Sub frmBuscar_ventas_factura1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Selecting all on focus means typing replaces the previous letter instead of adding to it.
    ''' </summary>
    Private Sub txtLetra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLetra.GotFocus
        txtLetra.SelectAll()
    End Sub

    Private Sub txtLetra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Mayusculas)
    End Sub

    ''' <summary>
    ''' Unlike the other combo boxes, the seller list passes Mayusculas to KeyPressed.
    ''' </summary>
    Private Sub txtNumero_vendedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Mayusculas)
    End Sub

    ''' <summary>
    ''' Despite the orden_pago names, these handlers are wired to the recibo number and date boxes.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_recibo_numero1.GotFocus
        txtNumero_recibo_numero1.SelectAll()
    End Sub

    Private Sub txtNumero_orden_pago_numero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_recibo_numero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtNumero_orden_pago_numero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_recibo_numero2.GotFocus
        txtNumero_recibo_numero2.SelectAll()
    End Sub

    Private Sub txtNumero_orden_pago_numero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_recibo_numero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtFecha_orden_pago_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_recibo_desde.GotFocus
        txtFecha_recibo_desde.SelectAll()
    End Sub

    Private Sub txtFecha_orden_pago_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_recibo_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtFecha_orden_pago_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_recibo_hasta.GotFocus
        txtFecha_recibo_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_orden_pago_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_recibo_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    ''' <summary>
    ''' Pads the first receipt number to five digits, so 12 becomes "00012". Text that does not
    ''' parse is left as typed, so the check in cmdAceptar_Click reports it.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_recibo_numero1.LostFocus
        Dim vNumero As Integer
        If Integer.TryParse(txtNumero_recibo_numero1.Text, vNumero) Then
            txtNumero_recibo_numero1.Text = Format(vNumero, "00000")
        End If
    End Sub

    ''' <summary>
    ''' Pads the second receipt number to eight digits, so 345 becomes "00000345". The numeric value
    ''' used in the SQL does not change.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_recibo_numero2.LostFocus
        Dim vNumero As Integer
        If Integer.TryParse(txtNumero_recibo_numero2.Text, vNumero) Then
            txtNumero_recibo_numero2.Text = Format(vNumero, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' Select-all on focus, as for the other numeric boxes, so a new value replaces the old one.
    ''' </summary>
    Private Sub txtNumero_cierre_caja_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cierre_caja.GotFocus
        txtNumero_cierre_caja.SelectAll()
    End Sub

    Private Sub txtNumero_cierre_caja_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cierre_caja.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtNumero_caja_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_caja.KeyPress
        KeyPressed(e)
    End Sub

    ''' <summary>
    ''' The estado combo passes Documento to KeyPressed, while most other lists pass no mode.
    ''' </summary>
    Private Sub txtCodigo_estado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_estado.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    ''' <summary>
    ''' Both cierre Z boxes select their content on focus, so typing replaces the previous number.
    ''' </summary>
    Private Sub txtNumero1_cierrez_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1_cierrez.GotFocus
        txtNumero1_cierrez.SelectAll()
    End Sub

    Private Sub txtNumero1_cierrez_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1_cierrez.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

    Private Sub txtNumero2_cierrez_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2_cierrez.GotFocus
        txtNumero2_cierrez.SelectAll()
    End Sub

    Private Sub txtNumero2_cierrez_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2_cierrez.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Documento)
    End Sub

End Class
