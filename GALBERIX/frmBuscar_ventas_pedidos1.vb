' Presents a search dialog for sales orders and turns what the user enters into a SQL filter over
' VENTAS_PEDIDOS. The constructor fills the document-type, IVA-condition and vendor combos from
' the database, and gives each one an extra blank row, selected first, that means "no filter". On
' accept, the numeric and date boxes are validated first, and any failure shows a message and
' returns without changing the public results. Otherwise SQL_WHERE is rebuilt, CANCELADO is
' cleared and the form is hidden, so the caller reads both fields afterwards; Cancel only sets
' CANCELADO and hides.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mCONSTANTES

Imports Fenix_Datos_GT.mDB

Imports System.Data.SqlClient

Imports Fenix_Mensajes_Pantalla.mFM


Public Class frmBuscar_ventas_pedidos1

    ''' <summary>
    ''' Starts as True, so a dialog hidden or closed without a successful accept reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the filter with no leading "AND", or CONST_FILTRO_NULO when no criterion was given;
    ''' only cmdAceptar_Click rebuilds it.
    ''' </summary>
    Public SQL_WHERE As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using cnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)

            ' One connection, opened here, serves all three combo loads and is disposed when the
            ' outer Using ends.
            cnn.Open()

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", cnn)

                Dim dt As New DataTable

                da.Fill(dt)

                ' The added row has every column null and becomes the "any" choice;
                ' cmdAceptar_Click recognises it by its DBNull SelectedValue.
                Dim dr As DataRow = dt.NewRow()

                dt.Rows.Add(dr)

                Dim bs As New BindingSource
                bs.DataSource = dt

                ' With an ascending DataView sort, a null key comes before every value, so index 0
                ' below selects the blank row.
                bs.Sort = "TIPO"

                txtTipo_documento.DataSource = bs
                txtTipo_documento.ValueMember = "TIPO"
                txtTipo_documento.DisplayMember = "DESCRIPCION"

                txtTipo_documento.SelectedIndex = 0

            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", cnn)

                Dim dt As New DataTable

                da.Fill(dt)

                Dim dr As DataRow = dt.NewRow()

                dt.Rows.Add(dr)

                Dim bs As New BindingSource
                bs.DataSource = dt

                bs.Sort = "TIPO"

                txtCondicion_iva.DataSource = bs
                txtCondicion_iva.ValueMember = "TIPO"
                txtCondicion_iva.DisplayMember = "DESCRIPCION"

                txtCondicion_iva.SelectedIndex = 0

            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT NUMERO, NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cnn)

                ' Only vendors whose REGISTRO_CUIT matches the shared REGISTRO_CUIT value are
                ' listed.
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)

                Dim dt As New DataTable

                da.Fill(dt)

                Dim dr As DataRow = dt.NewRow()

                ' NUMERO stays null so the vendor filter is skipped. NOMBRE is set to an empty
                ' string so the blank entry displays as empty.
                dr("numero") = DBNull.Value
                dr("nombre") = ""

                dt.Rows.Add(dr)

                Dim bs As New BindingSource
                bs.DataSource = dt

                bs.Sort = "NUMERO"

                txtNumero_vendedor.DataSource = bs
                txtNumero_vendedor.ValueMember = "NUMERO"
                txtNumero_vendedor.DisplayMember = "NOMBRE"

                txtNumero_vendedor.SelectedIndex = 0

            End Using

        End Using

    End Sub

    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    Private Sub txtCondicion_iva_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_LETRA)
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtNumero_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown

        ' F3 in the client box opens the same client lookup as the search button.
        If e.KeyCode = Keys.F3 Then cmdBuscarCliente_Click(sender, e)

    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    ''' <summary>
    ''' Validates every entry before building anything. An early Exit Sub therefore leaves SQL_WHERE
    ''' and CANCELADO exactly as they were.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        Dim fecha_desde As Date
        Dim fecha_hasta As Date
        Dim numero_cliente As Int32
        Dim numero_documento As Int64
        Dim pdv As Int32
        Dim numero As Int32

        ' Empty boxes are allowed and simply add no criterion. A non-empty box must parse, because
        ' its text is later put straight into the SQL.
        If txtNumero1.Text <> "" Then

            If Int32.TryParse(txtNumero1.Text, pdv) = False Then

                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                txtNumero1.Focus()

                Exit Sub

            End If

        End If

        If txtNumero2.Text <> "" Then

            If Int32.TryParse(txtNumero2.Text, numero) = False Then

                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                txtNumero2.Focus()

                Exit Sub

            End If

        End If

        If txtNumero_cliente.Text <> "" Then

            If Int32.TryParse(txtNumero_cliente.Text, numero_cliente) = False Then

                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                txtNumero_cliente.Focus()

                Exit Sub

            End If

        End If

        If txtNumero_documento.Text <> "" Then

            ' Int64 is used because a document number can exceed the Int32 range.
            If Int64.TryParse(txtNumero_documento.Text, numero_documento) = False Then

                MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                txtNumero_documento.Focus()
                Exit Sub

            End If

        End If

        ' "  /  /" is what the date box holds when nothing is typed, so that text counts as blank
        ' rather than as an invalid date.
        If txtFecha_desde.Text <> "  /  /" Then

            If Date.TryParse(txtFecha_desde.Text, fecha_desde) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                txtFecha_desde.Focus()

                Exit Sub

            End If

        End If

        If txtFecha_hasta.Text <> "  /  /" Then

            If Date.TryParse(txtFecha_hasta.Text, fecha_hasta) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

                txtFecha_hasta.Focus()

                Exit Sub

            End If

        End If

        ' Each criterion is appended with a leading " AND ". For example, point of sale 3 and
        ' client 15 give " AND VENTAS_PEDIDOS.NUMERO1 = 3 AND VENTAS_PEDIDOS.NUMERO_CLIENTE = 15".
        SQL_WHERE = ""

        ' Dates are written as yyyyMMdd literals, a form SQL Server reads the same way under any
        ' language setting.
        If IsDate(txtFecha_desde.Text) = True Then SQL_WHERE += " AND VENTAS_PEDIDOS.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"

        If IsDate(txtFecha_hasta.Text) = True Then SQL_WHERE += " AND VENTAS_PEDIDOS.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"

        If txtNumero1.Text <> "" Then SQL_WHERE += " AND VENTAS_PEDIDOS.NUMERO1 = " & txtNumero1.Text

        If txtNumero2.Text <> "" Then SQL_WHERE += " AND VENTAS_PEDIDOS.NUMERO2 = " & txtNumero2.Text

        If txtNumero_cliente.Text <> "" Then SQL_WHERE += " AND VENTAS_PEDIDOS.NUMERO_CLIENTE = " & txtNumero_cliente.Text

        ' The blank combo row has a DBNull value, so choosing it adds no document-type criterion.
        If txtTipo_documento.SelectedValue IsNot DBNull.Value Then SQL_WHERE += " AND VENTAS_PEDIDOS.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString

        ' The document number is compared as a quoted string, unlike the other numbers.
        If txtNumero_documento.Text <> "" Then SQL_WHERE += " AND VENTAS_PEDIDOS.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text & "'"

        If txtCondicion_iva.SelectedValue IsNot DBNull.Value Then SQL_WHERE += " AND VENTAS_PEDIDOS.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString

        ' Single quotes are doubled, and spaces become wildcards. "caja roja" becomes LIKE
        ' '%caja%roja%', which matches both words in that order with anything between them.
        If txtDescripcion.Text <> "" Then SQL_WHERE += " AND VENTAS_PEDIDOS.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"

        ' No clause is added when both boxes are ticked. With only Anulado ticked, the test is
        ' (ANULADO = 1 AND 1 = 1 OR ANULADO = 0 AND 1 = 0), so only annulled orders match. With
        ' neither ticked, both branches are false and nothing matches. The clause relies on AND
        ' binding tighter than OR.
        If chkAnulado.Checked = False Or chkNoanulados.Checked = False Then SQL_WHERE += " AND (VENTAS_PEDIDOS.ANULADO = 1 AND " & (IIf(chkAnulado.Checked, "1 = 1", "1 = 0")).ToString & " OR VENTAS_PEDIDOS.ANULADO = 0 AND " & (IIf(chkNoanulados.Checked, "1 = 1", "1 = 0")).ToString & ")"

        ' The vendor check also rejects Nothing, which the other combo checks do not.
        If Not (txtNumero_vendedor.SelectedValue Is Nothing Or txtNumero_vendedor.SelectedValue Is DBNull.Value) Then SQL_WHERE += " AND VENTAS_PEDIDOS.NUMERO_VENDEDOR = " & txtNumero_vendedor.SelectedValue.ToString

        ' Substring(5) removes exactly the five characters of the first " AND ". In the example
        ' above, the result starts at "VENTAS_PEDIDOS.NUMERO1 = 3".
        If SQL_WHERE <> "" Then SQL_WHERE = SQL_WHERE.Substring(5) Else SQL_WHERE = CONST_FILTRO_NULO 'Quito el " AND "

        txtNumero_cliente.Focus()

        CANCELADO = False

        ' The form is hidden, not closed, so the caller can still read CANCELADO and SQL_WHERE on
        ' this instance.
        Me.Hide()

    End Sub

    Private Sub cmdBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim numero As Int32

        ' A return of 0 means no client was chosen, and in that case both client boxes are left as
        ' they are.
        numero = oBuscar_cliente.Buscar

        If numero <> 0 Then

            txtNumero_cliente.Text = numero.ToString
            ' The name box is filled only here. Typing a number by hand does not update it.
            txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(numero)

        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtTipo_regimen_facturacion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    Private Sub txtTipo_tipo_forma_emision_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_NUMERO)
    End Sub

    Private Sub txtFecha_hasta_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub txtFecha_hasta_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_FECHA)
    End Sub

    Private Sub frmBuscar_ventas_factura1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation and filter build as the accept button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)

    End Sub

    Private Sub txtLetra_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SOLO_LETRA)
    End Sub

    Private Sub txtNumero_vendedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        ' The vendor combo uses the letters-only key filter, unlike the numeric filter used on the
        ' other two combos.
        KeyPressed(e, KeyPressedENUM.SOLO_LETRA)
    End Sub
End Class
