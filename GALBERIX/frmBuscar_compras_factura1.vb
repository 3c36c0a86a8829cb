' Collects search criteria for purchase invoices in COMPRAS_FACTURAS and turns them into a SQL
' condition string for a caller to use. The constructor fills three lookup combos from the
' database, each with an extra blank row that means no filter. cmdAceptar_Click first validates
' every optional numeric and date field, stopping at the first bad one, then rebuilds SQL_WHERE
' from scratch and sets CANCELADO to False; cmdCancelar_Click only sets CANCELADO. Both hide the
' form instead of closing it, so the caller reads the two public fields from the same instance
' afterwards. The other handlers filter keystrokes, select text on focus, pad payment-order
' numbers and fill in the provider name.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmBuscar_compras_factura1
    ''' <summary>
    ''' Starts True. Only a fully validated accept sets it to False, and cancel sets it back to
    ''' True, so the caller must check it before using SQL_WHERE.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the conditions joined by AND with no leading WHERE keyword, written against
    ''' COMPRAS_FACTURAS columns, so the caller can splice it into its own query.
    ''' </summary>
    Public SQL_WHERE As String = ""
    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.String)
    End Sub
    ''' <summary>
    ''' The combo keystrokes go through the shared KeyPressed filter in String mode, the same as the
    ''' other free-text fields.
    ''' </summary>
    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.String)
    End Sub
    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.String)
    End Sub
    ''' <summary>
    ''' CharUpperOrNumber mode is used here and for txtLetra, unlike the Unsigned mode of the
    ''' numeric and date boxes.
    ''' </summary>
    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CharUpperOrNumber)
    End Sub
    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    ''' <summary>
    ''' txtNumero2 and txtNumero1 accept only Unsigned keystrokes, so their text can later be
    ''' concatenated into the SQL as a bare number.
    ''' </summary>
    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    ''' <summary>
    ''' F3 in the provider number box opens the same provider search as the button, so the user
    ''' never has to leave the keyboard.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cuit.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.String)
    End Sub
    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.String)
    End Sub
    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using dbConn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' One connection is opened once and shared by the three adapters below. The outer
            ' Using closes it after the last combo is filled.
            dbConn.Open()
            Using dbComand As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE", dbConn)
                Dim tabla As New DataTable
                ' Each lookup repeats the same steps: fill the table, append one empty row whose
                ' columns are all DBNull, sort, bind and select index 0.
                dbComand.Fill(tabla)
                Dim row As DataRow
                row = tabla.NewRow
                ' The empty row is the "no filter" choice. cmdAceptar_Click tests SelectedValue
                ' against DBNull.Value to skip the condition when this row is picked.
                tabla.Rows.Add(row)
                Dim bindingSource As New BindingSource
                bindingSource.DataSource = tabla
                ' In a DataView sort, DBNull orders before every value, so after sorting by
                ' DESCRIPCION the blank row lands at index 0.
                bindingSource.Sort = "DESCRIPCION"
                Me.txtTipo_comprobante.DataSource = bindingSource
                Me.txtTipo_comprobante.ValueMember = "TIPO"
                Me.txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                ' ValueMember and DisplayMember are set before the index, so SelectedValue reads
                ' TIPO of the blank row, which is DBNull.
                Me.txtTipo_comprobante.SelectedIndex = 0
            End Using
            Using dbComand As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA", dbConn)
                Dim tabla As New DataTable
                dbComand.Fill(tabla)
                Dim row As DataRow
                row = tabla.NewRow
                tabla.Rows.Add(row)
                Dim bindingSource As New BindingSource
                bindingSource.DataSource = tabla
                ' This combo and the next are sorted by TIPO, not by DESCRIPCION, but the blank
                ' row still sorts first.
                bindingSource.Sort = "TIPO"
                Me.txtCondicion_iva.DataSource = bindingSource
                Me.txtCondicion_iva.ValueMember = "TIPO"
                Me.txtCondicion_iva.DisplayMember = "DESCRIPCION"
                Me.txtCondicion_iva.SelectedIndex = 0
            End Using
            Using dbComand As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", dbConn)
                Dim tabla As New DataTable
                dbComand.Fill(tabla)
                Dim row As DataRow
                row = tabla.NewRow
                tabla.Rows.Add(row)
                Dim bindingSource As New BindingSource
                bindingSource.DataSource = tabla
                bindingSource.Sort = "TIPO"
                Me.txtCondicion_venta.DataSource = bindingSource
                Me.txtCondicion_venta.ValueMember = "TIPO"
                Me.txtCondicion_venta.DisplayMember = "DESCRIPCION"
                Me.txtCondicion_venta.SelectedIndex = 0
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Phase one parses every filled field only to validate it. The first failure shows a message,
    ''' focuses that control and leaves SQL_WHERE and CANCELADO as they were.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim numero_punto_de_venta As Integer
        ' Empty boxes are optional and skip parsing, so an empty field adds no condition later.
        If Me.txtNumero1.Text <> "" Then
            If Integer.TryParse(Me.txtNumero1.Text, numero_punto_de_venta) = False Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero1.Focus()
                Exit Sub
            End If
        End If
        Dim numero_de_comprobante As Integer
        If Me.txtNumero2.Text <> "" Then
            If Integer.TryParse(Me.txtNumero2.Text, numero_de_comprobante) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero2.Focus()
                Exit Sub
            End If
        End If
        Dim numero_de_proveedor As Integer
        If Me.txtNumero_proveedor.Text <> "" Then
            If Integer.TryParse(Me.txtNumero_proveedor.Text, numero_de_proveedor) = False Then
                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If
        ' The document number is parsed as Int64 because an 11-digit value such as 20123456789 is
        ' larger than Integer.MaxValue (2147483647).
        Dim numero_documento As Int64
        If Me.txtNumero_cuit.Text <> "" Then
            If Int64.TryParse(Me.txtNumero_cuit.Text, numero_documento) = False Then
                MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_cuit.Focus()
                Exit Sub
            End If
        End If
        Dim fecha_contable_desde As DateTime
        ' "  /  /" is the text of an untouched date mask and is treated as empty. Any other text
        ' must parse as a date.
        If Me.txtFecha_contable_desde.Text <> "  /  /" Then
            If DateTime.TryParse(Me.txtFecha_contable_desde.Text, fecha_contable_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_contable_desde.Focus()
                Exit Sub
            End If
        End If
        Dim fecha_contable_hasta As DateTime
        If Me.txtFecha_contable_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(Me.txtFecha_contable_hasta.Text, fecha_contable_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_contable_hasta.Focus()
                Exit Sub
            End If
        End If
        Dim fecha_emision_desde As DateTime
        If Me.txtFecha_desde.Text <> "  /  /" Then
            If DateTime.TryParse(Me.txtFecha_desde.Text, fecha_emision_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_desde.Focus()
                Exit Sub
            End If
        End If
        Dim fecha_emision_hasta As DateTime
        If Me.txtFecha_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(Me.txtFecha_hasta.Text, fecha_emision_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If
        Dim numero_punto_de_venta_order_pagp As Integer
        If Me.txtNumero_orden_pago_numero1.Text <> "" Then
            If Integer.TryParse(Me.txtNumero_orden_pago_numero1.Text, numero_punto_de_venta_order_pagp) = False Then
                MessageBox.Show("Número de punto de venta de órden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_orden_pago_numero1.Focus()
                Exit Sub
            End If
        End If
        Dim numero_de_comprobante_order_padgo As Integer
        If Me.txtNumero_orden_pago_numero2.Text <> "" Then
            If Integer.TryParse(Me.txtNumero_orden_pago_numero2.Text, numero_de_comprobante_order_padgo) = False Then
                MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_orden_pago_numero2.Focus()
                Exit Sub
            End If
        End If
        ' fecha_desde and fecha_hasta are reused when the payment-order EXISTS clauses are built,
        ' so this parse has to stay ahead of those clauses.
        Dim fecha_desde As DateTime
        If Me.txtFecha_orden_pago_desde.Text <> "  /  /" Then
            If DateTime.TryParse(Me.txtFecha_orden_pago_desde.Text, fecha_desde) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_orden_pago_desde.Focus()
                Exit Sub
            End If
        End If
        Dim fecha_hasta As DateTime
        If Me.txtFecha_orden_pago_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(Me.txtFecha_orden_pago_hasta.Text, fecha_hasta) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtFecha_orden_pago_hasta.Focus()
                Exit Sub
            End If
        End If
        ' The string is reset on every accept so that pressing Aceptar (or F12) again does not
        ' stack conditions from an earlier attempt.
        Me.SQL_WHERE = ""
        If Me.txtTipo_comprobante.SelectedValue IsNot DBNull.Value Then
            ' TIPO is concatenated without quotes, so the condition expects the value to be
            ' numeric.
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.TIPO_COMPROBANTE = " & Me.txtTipo_comprobante.SelectedValue.ToString
        End If
        ' Validation already rejected bad dates, so IsDate here only separates a blank mask from a
        ' real date.
        If IsDate(Me.txtFecha_contable_desde.Text) Then
            ' yyyyMMdd literals are read by SQL Server the same way whatever its language setting.
            ' CAST AS DATE drops the time, so a row stamped 18:30 on the limit day still passes
            ' the <= bound.
            Me.SQL_WHERE &= " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Date.Parse(Me.txtFecha_contable_desde.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(Me.txtFecha_contable_hasta.Text) Then
            Me.SQL_WHERE &= " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Date.Parse(Me.txtFecha_contable_hasta.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(Me.txtFecha_desde.Text) Then
            Me.SQL_WHERE &= " AND CAST(COMPRAS_FACTURAS.FECHA AS DATE) >= '" & Date.Parse(Me.txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(Me.txtFecha_hasta.Text) Then
            Me.SQL_WHERE &= " AND CAST(COMPRAS_FACTURAS.FECHA AS DATE) <= '" & Date.Parse(Me.txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If
        If Me.txtLetra.Text <> "" Then
            ' Single quotes are doubled so a typed apostrophe stays inside the string literal.
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.LETRA = '" & Me.txtLetra.Text.Replace("'", "''") & "'"
        End If
        If Me.txtNumero1.Text <> "" Then
            ' The punto de venta and numero boxes go in as bare numbers. A padded value such as
            ' 00012 still compares equal to 12 in SQL.
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO1 = " & Me.txtNumero1.Text
        End If
        If Me.txtNumero2.Text <> "" Then
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO2 = " & Me.txtNumero2.Text
        End If
        If Me.txtNumero_proveedor.Text <> "" Then
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO_PROVEEDOR = " & Me.txtNumero_proveedor.Text
        End If
        If Me.txtNumero_cuit.Text <> "" Then
            ' The document number is compared as a quoted string, unlike the other numbers, so the
            ' text must match the stored value as written.
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO_DOCUMENTO = '" & Me.txtNumero_cuit.Text & "'"
        End If
        If Me.txtCondicion_iva.SelectedValue IsNot DBNull.Value Then
            ' The IVA and venta conditions are skipped when the blank row is selected, the same as
            ' the comprobante type above.
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.CONDICION_IVA = " & Me.txtCondicion_iva.SelectedValue.ToString
        End If
        If Me.txtCondicion_venta.SelectedValue IsNot DBNull.Value Then
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.CONDICION_VENTA = " & Me.txtCondicion_venta.SelectedValue.ToString
        End If
        If Me.txtDescripcion.Text <> "" Then
            ' Spaces become % wildcards, so words must appear in order with anything between them.
            ' "TORNILLO ACERO" becomes LIKE '%TORNILLO%ACERO%'.
            Me.SQL_WHERE &= " AND COMPRAS_FACTURAS.DESCRIPCION LIKE '%" & Me.txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If
        If Me.txtNumero_orden_pago_numero1.Text <> "" Then
            ' The subquery is correlated with the outer COMPRAS_FACTURAS row through REGISTRO_CUIT
            ' and REGISTRO_FACTURA. An invoice passes only if at least one payment order linked
            ' through ORDENES_PAGO_FACTURAS has this NUMERO1.
            Dim SQL_exists As String = "SELECT * FROM ORDENES_PAGO INNER JOIN ORDENES_PAGO_FACTURAS ON ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO AND ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO WHERE ORDENES_PAGO.NUMERO1 = " & Me.txtNumero_orden_pago_numero1.Text
            Me.SQL_WHERE &= " AND EXISTS (" & SQL_exists & ")"
        End If
        ' Each payment-order criterion gets its own EXISTS, so NUMERO1, NUMERO2 and the two dates
        ' may each be met by a different payment order of the same invoice.
        If Me.txtNumero_orden_pago_numero2.Text <> "" Then
            Dim SQL_exists As String = "SELECT * FROM ORDENES_PAGO INNER JOIN ORDENES_PAGO_FACTURAS ON ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO AND ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO WHERE ORDENES_PAGO.NUMERO2 = " & Me.txtNumero_orden_pago_numero2.Text
            Me.SQL_WHERE &= " AND EXISTS (" & SQL_exists & ")"
        End If
        If Me.txtFecha_orden_pago_desde.Text <> "  /  /" Then
            ' This uses fecha_desde from the validation pass. ORDENES_PAGO.FECHA is compared
            ' without CAST, unlike the invoice dates.
            Dim SQL_exists As String = "SELECT * FROM ORDENES_PAGO INNER JOIN ORDENES_PAGO_FACTURAS ON ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO AND ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO WHERE ORDENES_PAGO.FECHA >= '" & Format(fecha_desde, "yyyyMMdd") & "'"
            Me.SQL_WHERE &= " AND EXISTS (" & SQL_exists & ")"
        End If
        If Me.txtFecha_orden_pago_hasta.Text <> "  /  /" Then
            Dim SQL_exists As String = "SELECT * FROM ORDENES_PAGO INNER JOIN ORDENES_PAGO_FACTURAS ON ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = ORDENES_PAGO.REGISTRO AND ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA = COMPRAS_FACTURAS.REGISTRO WHERE ORDENES_PAGO.FECHA <= '" & Format(fecha_hasta, "yyyyMMdd") & "'"
            Me.SQL_WHERE &= " AND EXISTS (" & SQL_exists & ")"
        End If
        ' The clause is added only when at least one box is unchecked. With only Anulado checked
        ' it becomes (ANULADO = 1 AND 1 = 1 OR ANULADO = 0 AND 1 = 0), which keeps annulled rows.
        ' With both unchecked no row passes. AND binds tighter than OR, so each pair groups
        ' correctly.
        If Me.chkAnulado.Checked = False Or Me.chkNoanulados.Checked = False Then
            Me.SQL_WHERE &= " AND (COMPRAS_FACTURAS.ANULADO = 1 AND " & IIf(Me.chkAnulado.Checked, "1 = 1", "1 = 0").ToString & " OR COMPRAS_FACTURAS.ANULADO = 0 AND " & IIf(Me.chkNoanulados.Checked, "1 = 1", "1 = 0").ToString & ")"
        End If
        ' This condition is always added. Paid means IMPORTE_PAGADO equals IMPORTE_TOTAL. With
        ' both boxes checked every row passes, with only chkCobrado checked only fully paid rows
        ' pass, and with neither checked no row passes.
        Me.SQL_WHERE &= " AND (COMPRAS_FACTURAS.IMPORTE_PAGADO = COMPRAS_FACTURAS.IMPORTE_TOTAL AND " & IIf(Me.chkCobrado.Checked, "1 = 1", "1 = 0").ToString & " OR COMPRAS_FACTURAS.IMPORTE_PAGADO <> COMPRAS_FACTURAS.IMPORTE_TOTAL AND " & IIf(Me.chkFalta_cobrar.Checked, "1 = 1", "1 = 0").ToString & ")"

        ' Each condition starts with " AND " (five characters: space, A, N, D, space), so
        ' Substring(5) strips the first one and leaves a clean list of conditions.
        If Me.SQL_WHERE <> "" Then
            Me.SQL_WHERE = Me.SQL_WHERE.Substring(5)
        Else
            Me.SQL_WHERE = mCONSTANTES.CONST_FILTRO_NULO
        End If
        ' This is reached only after every validation passed, so a False CANCELADO always comes
        ' with a freshly built SQL_WHERE.
        Me.CANCELADO = False
        ' Hide keeps the instance and its public fields alive so the caller can read the result.
        Me.Hide()
    End Sub
    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        ' Nothing for an Integer is 0, so a search that returns 0 leaves both provider boxes
        ' unchanged. Any other result fills the number and looks up its name.
        Dim numero As Integer = oBuscar_proveedor.Buscar
        If numero <> Nothing Then
            Me.txtNumero_proveedor.Text = numero.ToString
            Me.txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(numero)
        End If
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' SQL_WHERE is left untouched, so the caller must rely on CANCELADO and not on the string.
        Me.CANCELADO = True
        Me.Hide()
    End Sub
    ''' <summary>
    ''' These are the KeyPress handlers that are actually wired to the emission date boxes, with the
    ''' same Unsigned mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub
    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    Private Sub txtFecha_contable_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.txtFecha_contable_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_contable_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    Private Sub txtFecha_contable_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.txtFecha_contable_desde.SelectAll()
    End Sub

    Private Sub txtFecha_contable_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a typed date replace the previous one instead of being inserted
    ''' into the mask.
    ''' </summary>
    Private Sub txtFecha_contable_desde_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_contable_desde.GotFocus
        Me.txtFecha_contable_desde.SelectAll()
    End Sub

    Private Sub txtFecha_contable_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_contable_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    Private Sub txtFecha_contable_hasta_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_contable_hasta.GotFocus
        Me.txtFecha_contable_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_contable_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_contable_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    ''' <summary>
    ''' F12 runs the same accept path as the button, including every validation message.
    ''' </summary>
    Private Sub frmBuscar_compras_factura1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' txtLetra keeps its text selected on focus, so the next keystroke replaces the whole letter.
    ''' </summary>
    Private Sub txtLetra_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLetra.GotFocus
        Me.txtLetra.SelectAll()
    End Sub

    Private Sub txtLetra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CharUpperOrNumber)
    End Sub

    Private Sub txtNumero_orden_pago_numero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_orden_pago_numero1.GotFocus
        Me.txtNumero_orden_pago_numero1.SelectAll()
    End Sub

    Private Sub txtNumero_orden_pago_numero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_orden_pago_numero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    Private Sub txtNumero_orden_pago_numero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_orden_pago_numero2.GotFocus
        Me.txtNumero_orden_pago_numero2.SelectAll()
    End Sub

    Private Sub txtNumero_orden_pago_numero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_orden_pago_numero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    Private Sub txtFecha_orden_pago_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_orden_pago_desde.GotFocus
        Me.txtFecha_orden_pago_desde.SelectAll()
    End Sub

    Private Sub txtFecha_orden_pago_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_orden_pago_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    Private Sub txtFecha_orden_pago_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_orden_pago_hasta.GotFocus
        Me.txtFecha_orden_pago_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_orden_pago_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_orden_pago_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Unsigned)
    End Sub

    ''' <summary>
    ''' After leaving the box, a valid number is padded to five digits, so 12 shows as 00012.
    ''' Invalid text is left as is for the accept validation to report.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_orden_pago_numero1.LostFocus
        Dim n As Integer
        If Integer.TryParse(Me.txtNumero_orden_pago_numero1.Text, n) Then
            Me.txtNumero_orden_pago_numero1.Text = Format(n, "00000")
        End If
    End Sub

    ''' <summary>
    ''' The payment-order number is padded to eight digits, so 345 becomes 00000345. The SQL still
    ''' compares it numerically.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_orden_pago_numero2.LostFocus
        Dim n As Integer
        If Integer.TryParse(Me.txtNumero_orden_pago_numero2.Text, n) Then
            Me.txtNumero_orden_pago_numero2.Text = Format(n, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' When the name box gets focus, this selects the text of the provider number box, not the name
    ''' box.
    ''' </summary>
    Private Sub txtNombre_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre_proveedor.GotFocus
        Me.txtNumero_proveedor.SelectAll()
    End Sub

    ''' <summary>
    ''' When the name box loses focus, the name is rebuilt from the trimmed provider number. If the
    ''' number parses, the name is cleared and then filled only if oTABLA_PROVEEDORES.EXISTE finds
    ''' the provider, so an unknown number leaves the name blank.
    ''' </summary>
    Private Sub txtNombre_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre_proveedor.LostFocus
        Me.txtNumero_proveedor.Text = Me.txtNumero_proveedor.Text.Trim

        Dim Numero_proveedor As Integer

        ' If the number does not parse, for example an empty box, the current name text is left as
        ' it was.
        If Integer.TryParse(Me.txtNumero_proveedor.Text, Numero_proveedor) Then
            Me.txtNombre_proveedor.Text = ""
            If oTABLA_PROVEEDORES.EXISTE(Numero_proveedor) Then
                Me.txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(Numero_proveedor)
            End If
        End If
    End Sub
End Class
