''' <summary>
''' A search dialog for purchase orders that turns the user's filter fields into a SQL condition
''' string for whoever opens it. The constructor loads the VAT-condition list with an extra blank
''' row. The KeyPress handlers pass each keystroke through the shared KeyPressed helper, with a mode
''' per field. Accept (button or F12) validates each numeric and date field, builds SQL_WHERE from
''' the non-empty fields, sets CANCELADO to False and hides the form. Cancel only sets CANCELADO to
''' True and hides the form. Conditions on COMPRAS_FACTURAS only work if the caller's query joins
''' that table.
''' </summary>
Public Class frmBuscar_compras_ordenes_compra1

    Public CANCELADO As Boolean = True
    Public SQL_WHERE As String = ""

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The table gets both columns so TIPO can serve as the stored value and DESCRIPCION as
            ' the visible text.
            Dim miDaTiposCondicionIvaEmpresa As New DataTable
            oAdapter.Fill(miDaTiposCondicionIvaEmpresa)
            ' The new row is left empty, so TIPO and DESCRIPCION are DBNull. Under the ascending
            ' TIPO sort that null row comes first, and index 0 becomes the "no condition" choice
            ' that the accept handler skips.
            Dim filaTotal As DataRow = miDaTiposCondicionIvaEmpresa.NewRow
            miDaTiposCondicionIvaEmpresa.Rows.Add(filaTotal)
            Dim vbs As New BindingSource
            vbs.DataSource = miDaTiposCondicionIvaEmpresa
            vbs.Sort = "TIPO"

            txtCondicion_iva.DataSource = vbs
            txtCondicion_iva.ValueMember = "TIPO"
            txtCondicion_iva.DisplayMember = "DESCRIPCION"
            txtCondicion_iva.SelectedIndex = 0
        End Using

    End Sub

    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.LISTAS)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.TEXTO)
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    ''' <summary>
    ''' F3 in the supplier number box opens the same supplier lookup as the search button.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    ''' <summary>
    ''' Every check runs before SQL_WHERE is touched. On the first bad field it shows a message,
    ''' moves focus there and exits, so CANCELADO and the previous SQL_WHERE stay unchanged.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim FECHA_DESDE As Date
        Dim FECHA_HASTA As Date
        If txtNumero1.Text <> "" Then
            Dim numero As Integer
            ' The parsed number is discarded. The parse only confirms that the raw text, which is
            ' later pasted into the SQL unquoted, reads as a number.
            If Integer.TryParse(txtNumero1.Text, numero) = False Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Exit Sub
            End If
        End If
        If txtNumero2.Text <> "" Then
            Dim numero As Integer
            If Integer.TryParse(txtNumero2.Text, numero) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Exit Sub
            End If
        End If
        If txtNumero_proveedor.Text <> "" Then
            Dim numero As Integer
            If Integer.TryParse(txtNumero_proveedor.Text, numero) = False Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If
        If txtNumero_documento.Text <> "" Then
            ' The document number is checked as a 64-bit integer, so values too long for Integer
            ' still pass; it is later compared as a quoted string.
            Dim numero As Int64
            If Int64.TryParse(txtNumero_documento.Text, numero) = False Then
                MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Exit Sub
            End If
        End If
        ' The date boxes show this mask text when left blank, so an untouched box is treated as
        ' "no date" instead of an invalid one.
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If


        If txtNumero1_factura.Text <> "" Then
            ' The invoice point of sale is checked as a Short, so a value above 32767 is rejected
            ' here.
            Dim numero As Short
            If Short.TryParse(txtNumero1_factura.Text, numero) = False Then
                MessageBox.Show("Número de punto de venta de factura.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1_factura.Focus()
                Exit Sub
            End If
        End If
        If txtNumero2_factura.Text <> "" Then
            Dim numero As Integer
            If Integer.TryParse(txtNumero2_factura.Text, numero) = False Then
                MessageBox.Show("Número de factura.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2_factura.Focus()
                Exit Sub
            End If
        End If


        ' Each condition is added with a leading " AND " so they can be chained in any combination
        ' without tracking which one comes first.
        SQL_WHERE = ""
        If IsDate(txtFecha_desde.Text) Then
            ' Dates are written as yyyyMMdd text, for example 03/07/2024 read as day/month becomes
            ' '20240703', which does not depend on the server's date format.
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If
        If txtNumero1.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.NUMERO1 = " & txtNumero1.Text
        End If
        If txtNumero2.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.NUMERO2 = " & txtNumero2.Text
        End If
        If txtNumero_proveedor.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.NUMERO_PROVEEDOR = " & txtNumero_proveedor.Text
        End If
        If txtNumero_documento.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text & "'"
        End If
        ' The blank row added in the constructor yields DBNull here, so choosing it adds no VAT
        ' condition.
        If txtCondicion_iva.SelectedValue Is DBNull.Value = False Then
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString
        End If


        If txtDescripcion.Text <> "" Then
            ' Quotes are doubled, and spaces become wildcards so the words must appear in that
            ' order with anything between them. For example "tornillo acero" becomes LIKE
            ' '%tornillo%acero%'.
            SQL_WHERE &= " AND COMPRAS_ORDENES_COMPRA.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If

        If txtLetra_factura.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_FACTURAS.LETRA = '" & txtLetra_factura.Text.Replace("'", "''") & "'"
        End If
        If txtNumero1_factura.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO1 = " & txtNumero1_factura.Text
        End If
        If txtNumero2_factura.Text <> "" Then
            SQL_WHERE &= " AND COMPRAS_FACTURAS.NUMERO2 = " & txtNumero2_factura.Text
        End If

        ' Substring(5) removes the first " AND ", which is five characters. For example " AND X =
        ' 1 AND Y = 2" becomes "X = 1 AND Y = 2". With no filters the shared null-filter constant
        ' is used instead of an empty string.
        If SQL_WHERE <> "" Then
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = Fenix_Datos_GT.mCONSTANTES.CONST_FILTRO_NULO
        End If

        ' CANCELADO starts as True and only becomes False here, so closing the dialog any other
        ' way reads as a cancel. Hide keeps the instance alive, so the caller can still read
        ' SQL_WHERE.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdBuscarCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim NUMERO_CLIENTE As Integer
        ' An Integer compared with Nothing is compared with 0, so a lookup result of 0 leaves both
        ' supplier boxes unchanged.
        NUMERO_CLIENTE = oBuscar_proveedor.Buscar
        If NUMERO_CLIENTE <> Nothing Then
            txtNumero_proveedor.Text = NUMERO_CLIENTE.ToString
            ' The supplier name is only displayed; it never enters SQL_WHERE, which filters by
            ' number alone.
            txtNombre_proveedor.Text = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_CLIENTE)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMEROS)
    End Sub

    ''' <summary>
    ''' F12 runs the same validation and filter building as the Accept button.
    ''' </summary>
    Private Sub frmBuscar_compras_recepcion1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets a new value replace the old one without deleting it
    ''' first.
    ''' </summary>
    Private Sub txtLetra_factura_letra_GotFocus(sender As Object, e As EventArgs) Handles txtLetra_factura.GotFocus
        txtLetra_factura.SelectAll()
    End Sub

    Private Sub txtNumero1_factura_GotFocus(sender As Object, e As EventArgs) Handles txtNumero1_factura.GotFocus
        txtNumero1_factura.SelectAll()
    End Sub

    Private Sub txtNumero2_factura_GotFocus(sender As Object, e As EventArgs) Handles txtNumero2_factura.GotFocus
        txtNumero2_factura.SelectAll()
    End Sub
End Class
