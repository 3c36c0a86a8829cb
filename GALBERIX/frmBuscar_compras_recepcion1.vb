' Collects optional search filters for purchase receptions and turns them into a SQL condition
' string that has no WHERE keyword. The constructor fills the IVA condition list and adds a blank
' choice. Accepting validates the numeric and date fields first, then appends one " AND ..."
' clause per filled field and strips the first " AND ". Both buttons hide the form rather than
' close it, so the caller reads CANCELADO and SQL_WHERE from the same instance afterwards.
Imports Fenix_Datos_GT

Public Class frmBuscar_compras_recepcion1

    ''' <summary>
    ''' Starts True and only cmdAceptar_Click sets it False, so any exit other than a completed
    ''' accept reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Rebuilt from empty on each accept; ends as conditions joined by AND, or CONST_FILTRO_NULO
    ''' when no field is filled.
    ''' </summary>
    Public SQL_WHERE As String = ""


    Public Sub New()

        MyBase.New()
        InitializeComponent()


        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", cn)
                Dim dt As New DataTable
                da.Fill(dt)

                ' The added row has DBNull in TIPO. Selecting it means "no IVA filter", which
                ' cmdAceptar_Click tests with its DBNull check.
                Dim fila_vacia As DataRow
                fila_vacia = dt.NewRow()
                dt.Rows.Add(fila_vacia)

                Dim bs As New BindingSource
                bs.DataSource = dt
                ' An ascending DataView sort puts the null-TIPO row first, so SelectedIndex 0
                ' below starts the combo on the blank choice.
                bs.Sort = "TIPO"

                txtCondicion_iva.DataSource = bs
                txtCondicion_iva.ValueMember = "TIPO"
                txtCondicion_iva.DisplayMember = "DESCRIPCION"
                txtCondicion_iva.SelectedIndex = 0
            End Using
        End Using


    End Sub

    Private Sub txtCondicion_iva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.LETRAS)
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.CODIGO)
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        ' F3 in the supplier number box opens the same lookup as the search button.
        If (e.KeyCode = Keys.F3) Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub


    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.LETRAS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim punto_de_venta As Integer
        Dim numero As Integer
        Dim cliente As Integer
        Dim documento As Long
        Dim fecha As DateTime
        Dim fecha2 As DateTime

        ' Each numeric filter is checked with TryParse before any SQL is built, because the raw
        ' text is appended later. The first bad field gets focus and the method returns with
        ' CANCELADO and SQL_WHERE unchanged.
        If txtNumero1.Text <> "" Then
            If Integer.TryParse(txtNumero1.Text, punto_de_venta) = False Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Exit Sub
            End If
        End If

        If txtNumero2.Text <> "" Then
            If Integer.TryParse(txtNumero2.Text, numero) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Exit Sub
            End If
        End If

        If txtNumero_proveedor.Text <> "" Then
            If Integer.TryParse(txtNumero_proveedor.Text, cliente) = False Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If

        If txtNumero_documento.Text <> "" Then
            If Long.TryParse(txtNumero_documento.Text, documento) = False Then
                MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Exit Sub
            End If
        End If


        ' "  /  /" is the text of an empty masked date box. Anything else typed there must parse
        ' as a date.
        If txtFecha_desde.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_desde.Text, fecha) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If DateTime.TryParse(txtFecha_hasta.Text, fecha2) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        SQL_WHERE = ""
        ' Dates are written as an eight-digit year-month-day literal, a form SQL Server reads the
        ' same under any language setting.
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.FECHA >= '" & DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.FECHA <= '" & DateTime.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        If txtLetra.Text <> "" Then
            ' Single quotes are doubled so the typed letter stays inside the string literal.
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.LETRA = '" & txtLetra.Text.Replace("'", "''") & "'"
        End If

        If txtNumero1.Text <> "" Then
            ' Appended as typed, relying on the Integer.TryParse check above.
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.NUMERO1 = " & txtNumero1.Text
        End If

        If txtNumero2.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.NUMERO2 = " & txtNumero2.Text
        End If

        If txtNumero_proveedor.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.NUMERO_CLIENTE = " & txtNumero_proveedor.Text
        End If

        If txtNumero_documento.Text <> "" Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text.Replace("'", "''") & "'"
        End If

        ' The blank row yields DBNull and adds nothing. Any other row appends its TIPO value.
        If txtCondicion_iva.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString()
        End If

        If txtDescripcion.Text <> "" Then
            ' Quotes are doubled and spaces become % wildcards. For example, "caja roja" becomes
            ' LIKE '%caja%roja%', which matches both words in that order with anything between
            ' them.
            SQL_WHERE = SQL_WHERE & " AND COMPRAS_RECEPCION.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If

        If SQL_WHERE <> "" Then
            ' Every clause starts with " AND ", so Substring(5) removes those five characters. For
            ' example, " AND X = 1 AND Y = 2" becomes "X = 1 AND Y = 2".
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = CONST_FILTRO_NULO
        End If


        ' Hide keeps the form alive so the caller can still read CANCELADO and SQL_WHERE after the
        ' dialog returns.
        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        Dim numero As Integer
        ' A return of 0 is treated as no selection, which leaves the number and name boxes as they
        ' were.
        numero = oBuscar_cliente.Buscar()
        If numero <> 0 Then
            txtNumero_proveedor.Text = numero.ToString()
            ' The name box is filled from the chosen number, so it shows who the numeric filter
            ' refers to.
            txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(numero)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' The previous SQL_WHERE is left as it was, so the caller must check CANCELADO before
        ' using it.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub frmBuscar_compras_recepcion1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation and filter building as the accept button.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtLetra_GotFocus(sender As Object, e As EventArgs) Handles txtLetra.GotFocus
        ' Selecting the whole text means a typed letter replaces the old one instead of being
        ' added to it.
        txtLetra.SelectAll()
    End Sub

    Private Sub txtLetra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, KeyPressedENUM.CODIGO)
    End Sub

End Class
