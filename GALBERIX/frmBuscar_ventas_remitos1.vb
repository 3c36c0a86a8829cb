' A search dialog for sales delivery notes that turns the filter controls into a SQL condition
' over VENTAS_REMITOS columns. The constructor loads six lookup combo boxes from their tables,
' each with an added blank row that means "no filter". cmdAceptar_Click first validates every
' numeric and date box, then appends one " AND ..." clause per filled control, strips the leading
' connector, stores the text in SQL_WHERE, clears CANCELADO and hides the form. cmdCancelar_Click
' only sets CANCELADO and hides, so callers must check CANCELADO before using SQL_WHERE. The
' client, store and carrier search buttons fill number and name boxes that feed the same filter.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Public Class frmBuscar_ventas_remitos1

    ''' <summary>
    ''' Starts True, and only cmdAceptar_Click sets it False, after SQL_WHERE has been fully built;
    ''' any other way out leaves the dialog reported as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the condition without a leading WHERE or AND, or CONST_FILTRO_NULO when no filter was
    ''' set; it is rebuilt from empty on each accept.
    ''' </summary>
    Public SQL_WHERE As String = ""

    '***************************************************************************
    '
    ' COMENTARIO: Construye el formulario
    ' CREACIÓN: 22/02/2022
    '
    '***************************************************************************
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        Call InitializeComponent()

        ' Each lookup follows the same pattern: fill a DataTable, add one empty row whose columns
        ' are all DBNull, and bind through a BindingSource sorted on the key. A DataView sort puts
        ' DBNull before other values, so SelectedIndex = 0 selects the blank row. Its
        ' SelectedValue is then DBNull.Value, which cmdAceptar_Click treats as "no condition".
        Using mDA As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DESTINATARIO_REMITO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            mDA.Fill(dt)
            Dim registro As DataRow = dt.NewRow()
            dt.Rows.Add(registro)
            Dim dv As New BindingSource
            dv.DataSource = dt
            dv.Sort = "TIPO"
            txtTipo_destino.DataSource = dv
            txtTipo_destino.ValueMember = "TIPO"
            txtTipo_destino.DisplayMember = "DESCRIPCION"
            txtTipo_destino.SelectedIndex = 0
        End Using

        Using mDA As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            mDA.Fill(dt)
            Dim registro As DataRow = dt.NewRow()
            dt.Rows.Add(registro)
            Dim dv As New BindingSource
            dv.DataSource = dt
            dv.Sort = "TIPO"
            txtCondicion_iva.DataSource = dv
            txtCondicion_iva.ValueMember = "TIPO"
            txtCondicion_iva.DisplayMember = "DESCRIPCION"
            txtCondicion_iva.SelectedIndex = 0
        End Using

        Using mDA As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            mDA.Fill(dt)
            Dim registro As DataRow = dt.NewRow()
            dt.Rows.Add(registro)
            Dim dv As New BindingSource
            dv.DataSource = dt
            dv.Sort = "TIPO"
            txtCondicion_venta.DataSource = dv
            txtCondicion_venta.ValueMember = "TIPO"
            txtCondicion_venta.DisplayMember = "DESCRIPCION"
            txtCondicion_venta.SelectedIndex = 0
        End Using

        Using mDA As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            mDA.Fill(dt)
            Dim registro As DataRow = dt.NewRow()
            dt.Rows.Add(registro)
            Dim dv As New BindingSource
            dv.DataSource = dt
            dv.Sort = "TIPO"
            txtTipo_documento.DataSource = dv
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            txtTipo_documento.SelectedIndex = 0
        End Using

        'FORMA DE EMISION
        Using mDA As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_FORMA_EMISION_REMITOS ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            mDA.Fill(dt)
            Dim registro As DataRow = dt.NewRow()
            dt.Rows.Add(registro)
            Dim dv As New BindingSource
            dv.DataSource = dt
            dv.Sort = "TIPO"
            txtTipo_forma_emision.DataSource = dv
            txtTipo_forma_emision.ValueMember = "TIPO"
            txtTipo_forma_emision.DisplayMember = "DESCRIPCION"
            txtTipo_forma_emision.SelectedIndex = 0
        End Using

        ' Keyed on NUMERO rather than TIPO, and ValueMember and DisplayMember are set before
        ' DataSource here, but the blank first row and the DBNull check work the same way.
        Using mDA As New SqlDataAdapter("SELECT NUMERO, DESCRIPCION FROM TABLA_UNIDADES_NEGOCIO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            mDA.Fill(dt)
            Dim registro As DataRow
            registro = dt.NewRow()
            dt.Rows.Add(registro)
            Dim dv As New BindingSource
            dv.DataSource = dt
            dv.Sort = "NUMERO"
            txtNumero_unidad_negocio.ValueMember = "NUMERO"
            txtNumero_unidad_negocio.DisplayMember = "DESCRIPCION"
            txtNumero_unidad_negocio.DataSource = dv
            txtNumero_unidad_negocio.SelectedIndex = 0
        End Using

    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Tomar el valor del ComboBox
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtCondicion_iva_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        ' Every KeyPress handler hands the event to the shared KeyPressed routine with a mode that
        ' matches the control: COMBOBOX for lists, NUMERO_ENTERO for number boxes, GENERAL for
        ' free text.
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Tomar el valor del ComboBox
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Solo admite letras, números y espacio
    ' CREACIÓN: 03/10/2014
    '
    '***************************************************************************
    Private Sub txtDescripcion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.GENERAL)
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Permite el ingreso sólo de números
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtNumero_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Buscar el cliente con F3
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 in the number box runs the same lookup as the search button, passing the
            ' KeyEventArgs through as plain EventArgs.
            Call cmdBuscarCliente_Click(sender, e)

        End If
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Permite el ingreso sólo de números
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtNumero_cliente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Permite el ingreso sólo de números
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtNumero_documento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Permite el ingreso sólo de números
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Tomar el valor del ComboBox
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtTipo_comprobante_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Tomar el valor del ComboBox
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtTipo_documento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Hacer la busqueda
    ' CREACIÓN: 23/01/18
    '
    '***************************************************************************
    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        'Comprobar los datos
        Dim l As Integer
        ' l is only scratch output for the Integer checks. l2 is a Long, so document numbers above
        ' Integer's 2,147,483,647 limit still pass.
        Dim l2 As Long

        ' Each number is checked only when its box is non-empty, and the first failure shows a
        ' message, focuses that box and stops without touching SQL_WHERE or CANCELADO. These
        ' checks are what keep the text numeric when it is later placed unquoted in the SQL.
        If txtNumero1.Text <> "" Then
            If Integer.TryParse(txtNumero1.Text, l) = False Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Exit Sub
            End If
        End If

        If txtNumero2.Text <> "" Then
            If Integer.TryParse(txtNumero2.Text, l) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Exit Sub
            End If
        End If

        If txtNumero2_hasta.Text <> "" Then
            If Integer.TryParse(txtNumero2_hasta.Text, l) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2_hasta.Focus()
                Exit Sub
            End If
        End If

        If txtNumero_cliente.Text <> "" Then
            If Integer.TryParse(txtNumero_cliente.Text, l) = False Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
                Exit Sub
            End If
        End If

        If txtNumero_documento.Text <> "" Then
            If Long.TryParse(txtNumero_documento.Text, l2) = False Then
                MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Exit Sub
            End If
        End If

        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        ' "  /  /" is the text of an empty date box, so only a partly or fully typed date is
        ' parsed, and a bad one stops the search.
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

        ' A "to" number is only valid with letter, point of sale and "from" number all filled. For
        ' example, "to" = 150 with an empty letter gets this error instead of a range filter.
        If txtNumero2_hasta.Text <> "" And (txtLetra.Text = "" Or txtNumero1.Text = "" Or txtNumero2.Text = "") Then
            Call oMessageBox.MostrarError("Si va a establecer un numero desde y un numero hasta deberá indicar todos los campos: punto de venta, letra y numero desde donde desea buscar.", "BUSCAR > REMITOS", "", Nothing)
            Exit Sub
        End If

        '--------------------
        If txtNumero_transportista.Text <> "" Then
            Dim l_numero_transportista As Integer
            ' The carrier number is checked as an Int32 here, because it is appended unquoted near
            ' the end.
            If Int32.TryParse(txtNumero_transportista.Text, l_numero_transportista) = False Then
                Call oMessageBox.MostrarError("Número de transportista inválido.", "BUSCAR > TABLA DE TRANSPORTISTA", "", Nothing)
                Call txtNumero_transportista.Focus()
                Exit Sub
            End If

        End If

        '--------------------


        SQL_WHERE = ""
        ' IsDate repeats the earlier check. The date is written as yyyyMMdd, eight digits with no
        ' separators, which SQL Server reads the same way under any language setting.
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE &= " AND VENTAS_REMITOS.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE &= " AND VENTAS_REMITOS.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        ' Doubling single quotes keeps a letter such as O'X inside the SQL string literal.
        If txtLetra.Text <> "" Then SQL_WHERE &= " AND VENTAS_REMITOS.LETRA = '" & txtLetra.Text.Replace("'", "''") & "'"
        ' Point of sale is compared as a number; the validation above guarantees the text is an
        ' integer.
        If txtNumero1.Text <> "" Then SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO1 = " & txtNumero1.Text

        If txtNumero2.Text <> "" Then
            ' A range is used only when letter, point of sale, "from" and "to" are all filled. For
            ' example, 100 and 150 give NUMERO2 >= 100 AND NUMERO2 <= 150. Otherwise the "from"
            ' box alone gives an exact NUMERO2 = 100.
            If txtLetra.Text <> "" And txtNumero1.Text <> "" And txtNumero2.Text <> "" And txtNumero2_hasta.Text <> "" Then
                If txtNumero1.Text <> "" Then
                    SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO2 >= " & txtNumero2.Text
                    SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO2 <= " & txtNumero2_hasta.Text

                End If
            Else
                SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO2 = " & txtNumero2.Text
            End If

        End If


        ' This number holds a client or a store number, depending on the destination type chosen
        ' in cmdBuscarCliente_Click, and it is filtered together with TIPO_DESTINATARIO below.
        If txtNumero_cliente.Text <> "" Then SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        ' Combo filters are added only when a real row is selected, never the blank one. The key
        ' value is inserted unquoted through ToString.
        If txtTipo_destino.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND VENTAS_REMITOS.TIPO_DESTINATARIO = " & txtTipo_destino.SelectedValue.ToString
        If txtTipo_documento.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND VENTAS_REMITOS.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString
        ' Unlike the other numbers, the document number is compared as a quoted string, although
        ' it was checked as a Long.
        If txtNumero_documento.Text <> "" Then SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text & "'"
        If txtCondicion_iva.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND VENTAS_REMITOS.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString
        If txtCondicion_venta.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND VENTAS_REMITOS.CONDICION_VENTA = " & txtCondicion_venta.SelectedValue.ToString
        ' Quotes are doubled and each space becomes %, so "caja roja" becomes LIKE '%caja%roja%',
        ' which matches both words in that order with anything between them.
        If txtDescripcion.Text <> "" Then SQL_WHERE &= " AND VENTAS_REMITOS.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        If txtTipo_forma_emision.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND TIPO_FORMA_EMISION = " + txtTipo_forma_emision.SelectedValue.ToString

        'anulado
        If Not (chkAnulado.Checked) Or Not (chkNoanulados.Checked) Then
            ' Both boxes checked adds nothing. Only chkAnulado checked gives (ANULADO AND 1 = 1 OR
            ' NOT ANULADO AND 1 = 0), so only voided notes match. Only chkNoanulados checked keeps
            ' only non-voided notes. Neither checked makes both branches 1 = 0, so no row matches.
            SQL_WHERE &= " AND (VENTAS_REMITOS.ANULADO AND " + IIf(chkAnulado.Checked, "1 = 1", "1 = 0").ToString & " OR " _
                            + "NOT VENTAS_REMITOS.ANULADO AND " + IIf(chkNoanulados.Checked, "1 = 1", "1 = 0").ToString + ")"
        End If

        If txtNumero_unidad_negocio.SelectedValue IsNot DBNull.Value Then SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO_UNIDAD_NEGOCIO = " & txtNumero_unidad_negocio.SelectedValue.ToString
        ' Inserted unquoted, which relies on the Int32 check above.
        If txtNumero_transportista.Text <> "" Then SQL_WHERE &= " AND VENTAS_REMITOS.NUMERO_TRANSPORTISTA = " & txtNumero_transportista.Text

        If SQL_WHERE <> "" Then
            ' Every clause starts with the five characters " AND ", so Substring(5) removes only
            ' the first connector. For example, " AND VENTAS_REMITOS.LETRA = 'A'" becomes
            ' "VENTAS_REMITOS.LETRA = 'A'".
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            ' An empty result is replaced by CONST_FILTRO_NULO, so SQL_WHERE is never empty after
            ' an accept.
            SQL_WHERE = CONST_FILTRO_NULO
        End If


        ' CANCELADO is cleared only after SQL_WHERE is complete. Hide rather than Close keeps the
        ' form object, and both public fields, readable by whoever opened it.
        CANCELADO = False
        Me.Hide()
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Buscar Cliente
    '
    '***************************************************************************
    Private Sub cmdBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCliente.Click

        ' A destination type is required, because it decides which search dialog runs and what
        ' kind of number goes into txtNumero_cliente.
        If txtTipo_destino.SelectedValue Is DBNull.Value Then
            Call oMessageBox.MostrarError("Seleccione el tipo de destinatario.", "BUSCAR > VENTAS > REMITOS", "", Nothing)
            Call txtTipo_destino.Focus()
            Exit Sub
        Else



            If txtTipo_destino.SelectedValue IsNot DBNull.Value Then
                ' EXTERIOR has no lookup, so it only moves focus back to the number box. CLIENTE
                ' and ALMACEN show their own search dialogs.
                Select Case CType(txtTipo_destino.SelectedValue, TiposDestinatarioRemitosVentaENUM)

                    Case TiposDestinatarioRemitosVentaENUM.EXTERIOR

                    Case TiposDestinatarioRemitosVentaENUM.CLIENTE
                        Dim l As Integer
                        l = oBuscar_cliente.Buscar()
                        ' A return value of 0 means nothing was chosen, so the boxes are left as
                        ' they were and focus is not moved.
                        If l = 0 Then Exit Sub
                        txtNumero_cliente.Text = l.ToString
                        txtNombre_cliente.Text = oTABLA_CLIENTES.SELECT_NOMBRE(l)

                    Case TiposDestinatarioRemitosVentaENUM.ALMACEN
                        Dim i As Short
                        ' Stores use a Short number and their description is shown as the name.
                        ' The number shares txtNumero_cliente with client numbers.
                        i = oBuscar_numero_almacen.Buscar(Short.MinValue)
                        If i = 0 Then Exit Sub
                        txtNumero_cliente.Text = i.ToString
                        txtNombre_cliente.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(i)

                End Select
            End If
        End If

        ' Reached only after a successful pick or the EXTERIOR case; every early exit above skips
        ' it.
        Call txtNumero_cliente.Focus()
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Cerrar
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click
        'Salir
        CANCELADO = True
        ' The filter from an earlier accept is left in SQL_WHERE, so callers must check CANCELADO
        ' first.
        Me.Hide()
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Permite el ingreso sólo de números
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtFecha_desde_KeyPress1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Date boxes use the integer key mode. The empty-text check "  /  /" in cmdAceptar_Click
        ' shows that the separators are already part of the box's text.
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Permite el ingreso sólo de números
    ' CREACIÓN: 08/03/2013
    '
    '***************************************************************************
    Private Sub txtFecha_hasta_KeyPress1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub


    '***************************************************************************
    '
    ' COMENTARIO: Tomar el valor del ComboBox
    '
    '***************************************************************************
    Private Sub txtTipo_regimen_facturacion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub

    '***************************************************************************
    '
    ' COMENTARIO: Forma de emision: tomar el valor del ComboBox
    '
    '***************************************************************************
    Private Sub txtTipo_tipo_forma_emision_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_forma_emision.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub

    Private Sub txtFecha_hasta_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub

    Private Sub txtFecha_hasta_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)

    End Sub

    Private Sub frmBuscar_ventas_remitos1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F12 runs the same validation and filter building as the Accept button.
        If e.KeyCode = Keys.F12 Then
            Call cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtLetra_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.GENERAL)
    End Sub

    Private Sub frmBuscar_ventas_remitos1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Tooltips are on only when the local configuration value is exactly 1; any other value
        ' turns them off.
        If oConfiguracionLocal.TOOLTIP = 1 Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Sub

    Private Sub txtNumero2_hasta_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero2_hasta.GotFocus
        ' Selecting all on focus makes new typing replace the old number instead of adding to it.
        txtNumero2_hasta.SelectAll()
    End Sub

    Private Sub txtNumero2_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2_hasta.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub

    Private Sub txtTipo_destino_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_destino.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub

    Private Sub txtTipo_destino_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles txtTipo_destino.SelectedIndexChanged
        ' The number in txtNumero_cliente means a client or a store depending on this type, so it
        ' is cleared whenever the type changes to avoid filtering a store number as a client.
        txtNumero_cliente.Text = ""
    End Sub

    Private Sub txtNumero_unidad_negocio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_unidad_negocio.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.COMBOBOX)
    End Sub

    Private Sub cmdBuscarTransportista_Click(sender As Object, e As System.EventArgs) Handles cmdBuscarTransportista.Click
        ' The name is cleared first, so a cancelled search does not leave a name from an earlier
        ' carrier.
        txtNombre_transportista.Text = ""
        Call oBuscar_tabla_transportista.Buscar()

        ' NUMERO stays 0 when no carrier was chosen; focus goes back to the number box and the
        ' text there is kept.
        If oBuscar_tabla_transportista.NUMERO = 0 Then
            txtNumero_transportista.Focus()
            Exit Sub
        End If

        txtNumero_transportista.Text = oBuscar_tabla_transportista.NUMERO.ToString
        txtNombre_transportista.Text = oTABLA_TRANSPORTISTAS.SELECT_NOMBRE(oBuscar_tabla_transportista.NUMERO)
        ' Focusing the box and then sending TAB makes it lose focus, which fires
        ' txtNumero_transportista_LostFocus. That handler reloads the name from the number just
        ' written, then the cursor moves on to the next control.
        txtNumero_transportista.Focus()
        SendKeys.Send("{TAB}")


    End Sub

    Private Sub txtNumero_transportista_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_transportista.GotFocus
        txtNumero_transportista.SelectAll()
    End Sub

    Private Sub txtNumero_transportista_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_transportista.KeyPress
        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERO_ENTERO)
    End Sub

    Private Sub txtNumero_transportista_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_transportista.LostFocus
        ' The name is rebuilt from the typed number every time focus leaves. Empty or non-numeric
        ' text leaves the name blank, and cmdAceptar_Click reports the invalid number later.
        txtNombre_transportista.Text = ""
        Dim l_numero_transportista As Integer
        If Int32.TryParse(txtNumero_transportista.Text, l_numero_transportista) = True Then
            txtNombre_transportista.Text = oTABLA_TRANSPORTISTAS.SELECT_NOMBRE(l_numero_transportista)
        End If

    End Sub

End Class
