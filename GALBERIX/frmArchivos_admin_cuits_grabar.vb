' Lets the user create or edit one company record in TABLA_CUITS. The caller sets
' PARAMETRO_REGISTRO (0 for a new record) before the form loads and reads CANCELADO and
' PARAMETRO_REGISTRO after the form hides. The constructor binds three lookup combos. Load then
' fills every control from the stored row, and the key, focus and trim handlers shape what the
' user types. cmdAceptar_Click checks the fields in a fixed order and then, inside one SQL
' transaction, either inserts the record plus a set of default rows or updates it. It also keeps
' the shared mDB.REGISTRO_CUIT in step with the new key.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_admin_cuits_grabar

    ''' <summary>
    ''' Starts True and is set to False only after the transaction commits in cmdAceptar_Click, so
    ''' closing the form any other way, or a failed save, leaves it True for the caller.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Key of the TABLA_CUITS row being edited, or 0 for a new one. Load reads it, so it must be
    ''' set before the form is shown. After a successful insert it holds the key returned by INSERT;
    ''' for example, passing 0 and getting back 57 leaves 57 here for the caller and for
    ''' cmdDemo_Click.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Binds the lookup combos once per form instance, before Load runs, so the SelectedValue
    ''' assignments in Load find matching items in each list.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        If Not mHARDKeyGT.OPCOINAL_YERBA_MATE Then
            ' Clearing Parent takes the tab page out of the TabControl; the page and its controls
            ' still exist, and the form keeps reading and saving their values.
            TabPageYerbaMate.Parent = Nothing
        End If

        ' One connection serves all three lookup queries and is closed when the Using block ends.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            '---------------------------------------
            'TIPOS_PROVINCIA
            '---------------------------------------
            Using cmd As New SqlClient.SqlDataAdapter("SELECT * " &
                                                      "FROM TIPOS_PROVINCIA",
                                                      cn)
                Dim dt As New DataTable
                cmd.Fill(dt)
                Dim oBindingSource As New BindingSource
                oBindingSource.DataSource = dt
                ' Sorting happens in the BindingSource, not in SQL, so the order applies to the
                ' displayed list whatever order the table returns.
                oBindingSource.Sort = "NOMBRE"
                txtCodigo_provincia.DataSource = oBindingSource
                txtCodigo_provincia.DisplayMember = "NOMBRE"
                txtCodigo_provincia.ValueMember = "CODIGO"
                ' Leaves the combo with no selection, so SelectedValue stays Nothing until the
                ' user picks a province; cmdAceptar_Click relies on this to require a choice.
                txtCodigo_provincia.SelectedIndex = -1
            End Using

            '---------------------------------------
            'TIPOS_TIPOS_CONDICION_IVA_EMPRESA
            '---------------------------------------
            Using cmd As New SqlClient.SqlDataAdapter("SELECT * " &
                                                      "FROM TIPOS_CONDICION_IVA_EMPRESA",
                                                      cn)
                Dim dt As New DataTable
                cmd.Fill(dt)
                Dim oBindingSource As New BindingSource
                oBindingSource.DataSource = dt
                oBindingSource.Sort = "DESCRIPCION"
                txtCondicion_iva.DataSource = oBindingSource
                txtCondicion_iva.DisplayMember = "DESCRIPCION"
                txtCondicion_iva.ValueMember = "TIPO"
                ' Same empty start as the province combo, so a condition must be picked explicitly
                ' before saving.
                txtCondicion_iva.SelectedIndex = -1
            End Using

            '---------------------------------------
            'TIPOS_TIPOS_INGRESOS_BRUTOS
            '---------------------------------------
            Using cmd As New SqlClient.SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION " &
                                                      "FROM TIPOS_INGRESOS_BRUTOS",
                                                      cn)
                ' The query builds the shown text as code plus description. STR pads the number to
                ' a fixed width and LTRIM drops the leading spaces, so TIPO 2 with description X
                ' displays as "2 - X".
                Dim dt As New DataTable
                cmd.Fill(dt)
                Dim oBindingSource As New BindingSource
                oBindingSource.DataSource = dt
                ' Sorts on the numeric TIPO column rather than the combined text, so "10 - ..."
                ' comes after "2 - ..." instead of before it as a text sort would place it.
                oBindingSource.Sort = "TIPO"
                txtTipo_ingresos_brutos.DataSource = oBindingSource
                txtTipo_ingresos_brutos.DisplayMember = "DESCRIPCION"
                txtTipo_ingresos_brutos.ValueMember = "TIPO"
                txtTipo_ingresos_brutos.SelectedIndex = -1
            End Using
        End Using

    End Sub


    Private Sub frmEmpresas_editar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' A new record has nothing to load: text boxes stay blank and the combos keep the empty
        ' selection set in the constructor.
        If PARAMETRO_REGISTRO = 0 Then
            Exit Sub
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' Actualiza los datos del Formulario
            Using cmd As New SqlClient.SqlCommand("SELECT * " &
                                                  "FROM TABLA_CUITS " &
                                                  "WHERE REGISTRO = " & PARAMETRO_REGISTRO, cn)
                ' The key is unique in the WHERE clause, so only the first row is read.
                Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

                'Cargo los datos que conoozco en los controles
                dr.Read()
                ' ToString turns DBNull columns into empty strings, so optional columns that were
                ' never filled show as blank text boxes.
                txtNombre.Text = dr.Item("NOMBRE").ToString
                txtCuit.Text = dr.Item("cuit").ToString
                ' Combo values are set by matching against each combo's ValueMember column, which
                ' only works because the constructor bound the lists first.
                txtCondicion_iva.SelectedValue = dr.Item("CONDICION_IVA")
                txtTipo_ingresos_brutos.SelectedValue = dr.Item("TIPO_INGRESOS_BRUTOS")
                txtNumero_ingresos_brutos.Text = dr.Item("NUMERO_INGRESOS_BRUTOS").ToString
                ' Writes the date as day/month/year text, for example 2014-01-01 becomes
                ' "01/01/2014". cmdAceptar_Click later checks this same text with IsDate and
                ' converts it with DateTime.Parse.
                txtFecha_inicio_actividad.Text = Strings.Format(dr.Item("FECHA_INICIO_ACTIVIDAD"), "dd/MM/yyyy")
                txtActividad.Text = dr.Item("actividad").ToString
                txtDomicilio.Text = dr.Item("domicilio").ToString
                txtDomicilio2.Text = dr.Item("domicilio2").ToString
                txtCalle.Text = dr.Item("calle").ToString
                txtNumero_casa.Text = dr.Item("numero_casa").ToString
                txtPiso.Text = dr.Item("piso").ToString
                txtDpto.Text = dr.Item("dpto").ToString
                txtSector.Text = dr.Item("sector").ToString
                txtTorre.Text = dr.Item("torre").ToString
                txtManzana.Text = dr.Item("manzana").ToString
                txtLocalidad.Text = dr.Item("localidad").ToString
                txtNumero_inscripcion_rpc.Text = dr.Item("numero_inscripcion_rpc").ToString
                txtCP.Text = dr.Item("cp").ToString
                txtCodigo_provincia.SelectedValue = dr.Item("codigo_provincia")
                txtLeyenda_factura1.Text = dr.Item("leyenda_factura1").ToString
                txtLeyenda_factura2.Text = dr.Item("leyenda_factura2").ToString
                txtLeyenda_contacto1.Text = dr.Item("leyenda_contacto1").ToString
                txtLeyenda_contacto2.Text = dr.Item("leyenda_contacto2").ToString
                txtLeyenda_otros1.Text = dr.Item("leyenda_otros1").ToString
                txtLeyenda_obligada_facturas_a.Text = dr.Item("LEYENDA_OBLIGADA_FACTURA_A").ToString
                txtNumero_operador_inym.Text = dr.Item("NUMERO_OPERADOR_INYM").ToString
                txtNumero_cbu.Text = dr.Item("NUMERO_CBU").ToString
                txtAlias_cbu.Text = dr.Item("ALIAS_CBU").ToString
                ' The reader is closed before the command and connection are disposed at the end
                ' of their Using blocks.
                dr.Close()

            End Using
        End Using

    End Sub

    Private Sub txtActividad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtActividad.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub

    Private Sub txtCodigo_provincia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub


    Private Sub txtCondicion_iva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets new typing replace the whole value instead of inserting into it.
    ''' </summary>
    Private Sub txtCP_GotFocus(sender As Object, e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtCP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtCuit_GotFocus(sender As Object, e As System.EventArgs) Handles txtCuit.GotFocus
        txtCuit.SelectAll()
    End Sub

    Private Sub txtCuit_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCuit.KeyPress
        KeyPressed(e, Numerico)
    End Sub

    Private Sub txtDomicilio_GotFocus(sender As Object, e As System.EventArgs) Handles txtDomicilio.GotFocus
        txtDomicilio.SelectAll()
    End Sub

    Private Sub txtDomicilio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDomicilio.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtFecha_inicio_actividad_GotFocus(sender As Object, e As System.EventArgs) Handles txtFecha_inicio_actividad.GotFocus
        txtFecha_inicio_actividad.SelectAll()
    End Sub

    Private Sub txtFecha_inicio_actividad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_inicio_actividad.KeyPress
        KeyPressed(e, Numerico)
    End Sub

    Private Sub txtLeyenda_factura1_GotFocus(sender As Object, e As System.EventArgs) Handles txtLeyenda_factura1.GotFocus
        txtLeyenda_factura1.SelectAll()
    End Sub

    Private Sub txtLeyenda_factura1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeyenda_factura1.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtLeyenda_factura2_GotFocus(sender As Object, e As System.EventArgs) Handles txtLeyenda_factura2.GotFocus
        txtLeyenda_factura2.SelectAll()
    End Sub

    Private Sub txtLeyenda_factura2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeyenda_factura2.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtLocalidad_GotFocus(sender As Object, e As System.EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub

    Private Sub txtLocalidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    ''' <summary>
    ''' Despite the txtMail name, the Handles clause wires this to txtLeyenda_contacto1; the Handles
    ''' clause, not the method name, decides which control is served.
    ''' </summary>
    Private Sub txtMail_GotFocus(sender As Object, e As System.EventArgs) Handles txtLeyenda_contacto1.GotFocus
        txtLeyenda_contacto1.SelectAll()
    End Sub

    Private Sub txtMail_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeyenda_contacto1.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub

    Private Sub txtNombre_GotFocus(sender As Object, e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtNumero_ingresos_brutos_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_ingresos_brutos.GotFocus
        txtNumero_ingresos_brutos.SelectAll()
    End Sub

    Private Sub txtNumero_ingresos_brutos_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_ingresos_brutos.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub


    Private Sub txtLeyenda_contacto2_GotFocus(sender As Object, e As System.EventArgs) Handles txtLeyenda_contacto2.GotFocus
        txtLeyenda_contacto2.SelectAll()
    End Sub

    Private Sub txtLeyenda_contacto2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeyenda_contacto2.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    ''' <summary>
    ''' Trimming on focus loss means a field holding only spaces becomes empty, so an entry of "   "
    ''' fails the empty-name check in cmdAceptar_Click.
    ''' </summary>
    Private Sub txtNombre_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNombre.LostFocus
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

    Private Sub txtCP_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCP.LostFocus
        txtCP.Text = txtCP.Text.Trim
    End Sub

    Private Sub txtCuit_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCuit.LostFocus
        txtCuit.Text = txtCuit.Text.Trim
    End Sub

    Private Sub txtDomicilio_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDomicilio.LostFocus
        txtDomicilio.Text = txtDomicilio.Text.Trim
    End Sub

    Private Sub txtLeyenda_factura1_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtLeyenda_factura1.LostFocus
        txtLeyenda_factura1.Text = txtLeyenda_factura1.Text.Trim
    End Sub

    Private Sub txtLeyenda_factura2_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtLeyenda_factura2.LostFocus
        txtLeyenda_factura2.Text = txtLeyenda_factura2.Text.Trim
    End Sub

    Private Sub txtLocalidad_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtLocalidad.LostFocus
        txtLocalidad.Text = txtLocalidad.Text.Trim
    End Sub

    Private Sub txtMail_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtLeyenda_contacto1.LostFocus
        txtLeyenda_contacto1.Text = txtLeyenda_contacto1.Text.Trim
    End Sub

    Private Sub txtNumero_ingresos_brutos_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_ingresos_brutos.LostFocus
        txtNumero_ingresos_brutos.Text = txtNumero_ingresos_brutos.Text.Trim
    End Sub

    ''' <summary>
    ''' Despite the txtTelefono name, this trims txtLeyenda_contacto2, as its Handles clause shows.
    ''' </summary>
    Private Sub txtTelefono_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtLeyenda_contacto2.LostFocus
        txtLeyenda_contacto2.Text = txtLeyenda_contacto2.Text.Trim
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first failure switches the tab, shows a message, focuses
    ''' the offending control and exits without touching the database. Only when every check passes
    ''' does the transactional save run.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        If txtNombre.Text = "" Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Exit Sub
        End If

        ' Rejects CUITs that mDB.CuitValido refuses, except the literal 30111111118. That value is
        ' accepted as typed, and it is the same value cmdDemo_Click fills in.
        If mDB.CuitValido(txtCuit.Text) = False AndAlso txtCuit.Text <> "30111111118" Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Cuit invalido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCuit.Focus()
            Exit Sub
        End If

        ' SelectedValue is Nothing while the combo has no selection, which is the state the
        ' constructor leaves it in.
        If txtCondicion_iva.SelectedValue Is Nothing Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Condición en IVA no válido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_iva.Focus()
            Exit Sub
        End If

        If txtTipo_ingresos_brutos.SelectedValue Is Nothing Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Categoría de contribuyente de Ingresos Brutos inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_ingresos_brutos.Focus()
            Exit Sub
        End If

        If txtNumero_ingresos_brutos.Text = "" Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Número en Ingresos Brutos no válido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_ingresos_brutos.Focus()
            Exit Sub
        End If

        ' IsDate and the later DateTime.Parse both read the text with the current culture, so text
        ' that passes here also converts at save time.
        If IsDate(txtFecha_inicio_actividad.Text) = False Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Fecha de inicio de actividad no válido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_inicio_actividad.Focus()
            Exit Sub
        End If

        If txtActividad.Text = "" Then
            TabControl1.SelectedIndex = TabPageGeneral.TabIndex
            MessageBox.Show("Indique la actividad.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtActividad.Focus()
            Exit Sub
        End If


        ' From here the checks move to fields on the address tab, so the tab switched to changes
        ' as well.
        If txtLocalidad.Text = "" Then
            TabControl1.SelectedIndex = TabPageDomicilio.TabIndex
            MessageBox.Show("Indique la localidad.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLocalidad.Focus()
            Exit Sub
        End If

        If txtCP.Text = "" Then
            TabControl1.SelectedIndex = TabPageDomicilio.TabIndex
            MessageBox.Show("Indique el código postal.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCP.Focus()
            Exit Sub
        End If

        If txtCodigo_provincia.SelectedValue Is Nothing Then
            TabControl1.SelectedIndex = TabPageDomicilio.TabIndex
            MessageBox.Show("Indique la provincia.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_provincia.Focus()
            Exit Sub
        End If

        If txtDomicilio.Text = "" Then
            TabControl1.SelectedIndex = TabPageLeyendas.TabIndex
            MessageBox.Show("Indique el domicilio en leyendas de comprobantes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDomicilio.Focus()
            Exit Sub
        End If

        'VALIDACIONES ESPECIFICAS
        If PARAMETRO_REGISTRO = 0 Then
            ' For a new record a duplicate CUIT only raises a warning. Answering Yes saves anyway;
            ' No, the default button, returns focus to the CUIT field.
            If oTABLA_CUITS.EXISTE(txtCuit.Text) = True Then
                If MessageBox.Show("El CUIT ingresado ya fue dado de alta." & vbNewLine & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    txtCuit.Focus()
                    Exit Sub
                End If
            End If
        Else
            ' When editing, SELECT_REGISTRO_CUIT gives the key holding this CUIT, and 0 is treated
            ' as none. The warning appears only when another row owns it: editing 12 and finding
            ' 12 shows no warning, while finding 30 shows one.
            If oTABLA_CUITS.SELECT_REGISTRO_CUIT(txtCuit.Text) <> 0 And PARAMETRO_REGISTRO <> oTABLA_CUITS.SELECT_REGISTRO_CUIT(txtCuit.Text) Then
                If MessageBox.Show("El CUIT ingresado corresponde a una empresa que fue dada de alta." & vbNewLine & vbNewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    txtCuit.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' The CBU is optional; mDB.ValidaCbu checks it only when something was typed. This check
        ' reports through oMessageBox rather than MessageBox.
        If txtNumero_cbu.Text <> "" Then
            If Not mDB.ValidaCbu(txtNumero_cbu.Text) Then
                TabControl1.SelectedTab = TabPageGeneral
                oMessageBox.MostrarError("Número de CBU inválida.", "ARCHIVOS > CUITS > Grabar", "", Nothing)
                txtNumero_cbu.Focus()
                Exit Sub
            End If
        End If

        ' The insert or update and any default rows share the transaction tr, so they commit
        ' together or not at all.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
            ' Both keys are captured before any change so the Catch block can put them back if a
            ' statement fails.
            Dim registroAnterior As Integer = Me.PARAMETRO_REGISTRO
            Dim registroCuitAnterior As Integer = mDB.REGISTRO_CUIT
            Try

            ' A new record takes the insert branch; any other value updates the existing row with
            ' that key.
            If PARAMETRO_REGISTRO = 0 Then


                'INSERT_DATOS_INICIALES------------------------------------------------------------------------
                Me.PARAMETRO_REGISTRO = oTABLA_CUITS.INSERT(tr, txtNombre.Text, CType(txtCondicion_iva.SelectedValue, mTiposGeneral.TiposCondicionIvaEmpresasENUM), CType(txtTipo_ingresos_brutos.SelectedValue, mTiposGeneral.TiposRegimenIngresosBrutosENUM), txtCuit.Text, txtNumero_inscripcion_rpc.Text, txtNumero_ingresos_brutos.Text, DateTime.Parse(txtFecha_inicio_actividad.Text), txtActividad.Text, txtDomicilio.Text, txtDomicilio2.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtSector.Text, txtTorre.Text, txtManzana.Text, txtLocalidad.Text, txtCP.Text, CType(txtCodigo_provincia.SelectedValue, Short), mTiposGeneral.TiposPersonaEnum.Juridica, txtLeyenda_factura1.Text, txtLeyenda_factura2.Text, txtLeyenda_contacto1.Text, txtLeyenda_contacto2.Text, txtLeyenda_otros1.Text, txtLeyenda_obligada_facturas_a.Text, txtNumero_operador_inym.Text, Me.txtNumero_cbu.Text, Me.txtAlias_cbu.Text, Nothing)
                ' INSERT returns the new key, stored in PARAMETRO_REGISTRO and copied at once into
                ' the shared mDB.REGISTRO_CUIT before the commit. That is why the Catch must
                ' restore both. The default rows that follow are written on the same tr, so a
                ' failure in any of them also undoes the new CUIT row. CAJAS_MEDIOS_PAGO uses code
                ' 1 on both sides, matching the codes just given to the cash register and to the
                ' payment medium.
                mDB.REGISTRO_CUIT = Me.PARAMETRO_REGISTRO

                'INSERCION DE ACTIVIDAD
                oTABLA_ACTIVIDADES.INSERT(tr, "1", "ACTIVIDAD", 0, 0, "", "", "")

                'INSERCION DE CUENTA DE TESORERIA
                oTABLA_CUENTAS_TESORERIA.INSERT(tr, 1, "CUENTA 1", mTiposGeneral.TiposCuentaTesoreriaENUM.CajaLocal, "", False, mTiposGeneral.TiposMonedaENUM.MonedaLocal)

                'INSERCION DE LISTA DE PRECIOS
                oTABLA_LISTAS_PRECIOS.INSERT(tr, 1, "LISTA DE PRECIOS PRINCIPAL", 0)

                'INSERCION DE MEDIOS DE PAGO
                oTABLA_MEDIOS_PAGO.INSERT(tr, 1, "EFECTIVO MONEDA LOCAL", mTiposGeneral.TiposMedioPagoENUM.Efectivo, True, True, 1, mTiposGeneral.TiposMonedaENUM.MonedaLocal, "", True)

                'INSERCION DE ALMACEN
                oTABLA_ALMACENES.INSERT(tr, 1, "ALMACEN")

                'INSERCION DE UNIDAD DE NEGOCIO
                oTABLA_UNIDADES_NEGOCIO.INSERT(tr, 1, "UNIDAD DE NEGOCIO UNICA")

                'INSERCION DE CAJAS
                oTABLA_CAJAS.INSERT(tr, 1, "CAJA 1", mDB.P_NUMERO_LOCAL)

                'INSERCION DE CAJAS_MEDIOS_PAGO
                oTABLA_CAJAS_MEDIOS_PAGO.INSERT(tr, 1, 1)

                'INSERCION DE VENDEDOR
                oTABLA_VENDEDORES.INSERT(tr, 1, "VENDEDOR 1", "SUPERVISOR", -2147483648, True)

                'INSERCION DE PERFILES_VENTA
                oTABLA_PERFILES_VENTA.INSERT(tr, "PERFIL 1", mTiposGeneral.TiposControlEntregaFacturaVentaENUM.EntregasParciales, True, False, Decimal.MinValue)


            Else
                ' The update sends the same field list as the insert, minus the final argument,
                ' and writes no default rows; those exist only for newly created records.
                oTABLA_CUITS.UPDATE(tr, PARAMETRO_REGISTRO,
                                txtNombre.Text,
                                CType(txtCondicion_iva.SelectedValue, mTiposGeneral.TiposCondicionIvaEmpresasENUM),
                                CType(txtTipo_ingresos_brutos.SelectedValue, mTiposGeneral.TiposRegimenIngresosBrutosENUM),
                                txtCuit.Text,
                                txtNumero_inscripcion_rpc.Text,
                                txtNumero_ingresos_brutos.Text,
                                DateTime.Parse(txtFecha_inicio_actividad.Text),
                                txtActividad.Text,
                                txtDomicilio.Text,
                                txtDomicilio2.Text,
                                txtCalle.Text,
                                txtNumero_casa.Text,
                                txtPiso.Text,
                                txtDpto.Text,
                                txtSector.Text,
                                txtTorre.Text,
                                txtManzana.Text,
                                txtLocalidad.Text,
                                txtCP.Text,
                                CType(txtCodigo_provincia.SelectedValue, Short),
                                mTiposGeneral.TiposPersonaEnum.Juridica,
                                txtLeyenda_factura1.Text,
                                txtLeyenda_factura2.Text,
                                txtLeyenda_contacto1.Text,
                                txtLeyenda_contacto2.Text,
                                txtLeyenda_otros1.Text,
                                txtLeyenda_obligada_facturas_a.Text,
                                txtNumero_operador_inym.Text,
                                Me.txtNumero_cbu.Text,
                                Me.txtAlias_cbu.Text)
            End If

            ' Commit comes only after every statement of the chosen branch has succeeded.
            tr.Commit()
            Catch
                ' The transaction is rolled back, so both keys go back to their earlier values.
                Me.PARAMETRO_REGISTRO = registroAnterior
                mDB.REGISTRO_CUIT = registroCuitAnterior
                ' Rethrowing sends the error on to the caller of the handler, so the lines that
                ' clear CANCELADO and hide the form never run after a failed save.
                Throw
            End Try

        End Using

        ' Reached only after a successful commit, so CANCELADO = False tells the caller that the
        ' record was stored.
        CANCELADO = False
        ' Hide, not Close, keeps the form instance alive so the caller can still read CANCELADO
        ' and PARAMETRO_REGISTRO after it returns.
        Me.Hide()

    End Sub

    Private Sub txtNumero_inscripcion_rpc_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_inscripcion_rpc.GotFocus
        txtNumero_inscripcion_rpc.SelectAll()
    End Sub

    Private Sub txtNumero_inscripcion_rpc_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_inscripcion_rpc.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtLeyenda_otros1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeyenda_otros1.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub


    ''' <summary>
    ''' Fills the form with fixed sample values and runs the normal save path through
    ''' cmdAceptar_Click, so all the same checks apply. It then stores a licence serial against
    ''' whatever key PARAMETRO_REGISTRO holds afterwards.
    ''' </summary>
    Private Sub cmdDemo_Click(sender As System.Object, e As System.EventArgs)

        txtNombre.Text = "DEMO"
        txtCuit.Text = "30111111118"
        ' The condition is set through SelectedValue with the enum converted to Integer, the same
        ' way Load assigns values read from the database.
        txtCondicion_iva.SelectedValue = CInt(mTiposGeneral.TiposCondicionIvaEmpresasENUM.ResponsableInscripto)
        ' The gross-income number reuses the CUIT text, so it passes the non-empty check.
        txtNumero_ingresos_brutos.Text = txtCuit.Text
        txtFecha_inicio_actividad.Text = "01/01/2014"
        txtActividad.Text = "ESTUDIO CONTABLE"
        txtDomicilio.Text = "AV. SAN MARTIN 1111"
        txtLocalidad.Text = "EL DORADO"
        txtNumero_inscripcion_rpc.Text = "1234567"
        txtCP.Text = "9999"
        txtCodigo_provincia.SelectedValue = 902S

        txtLeyenda_factura1.Text = "ESTUDIO CONTABLE"
        txtLeyenda_factura2.Text = "IMPUESTOS-SUELDOS-CONTABILIDAD"
        txtLeyenda_contacto1.Text = "e-mail: contacto@estudio.example"
        txtLeyenda_contacto2.Text = "TE: 0000-000000 CEL: 0000-15000000"
        ' The save is called directly with this handler's sender and event arguments; a failed
        ' check there just exits, and the code below still runs.
        Me.cmdAceptar_Click(sender, e)

        ' Runs outside the save transaction, as its own call with the key left in
        ' PARAMETRO_REGISTRO.
        oTABLA_CUITS.UPDATE_LICENCIA_SERIAL(Me.PARAMETRO_REGISTRO, "SERIAL_LICENCIA_PLACEHOLDER")


    End Sub

    ''' <summary>
    ''' The address-part fields here (tower, block, sector, street, number, floor, apartment) share
    ''' the CodigoPostal filter with the main address fields.
    ''' </summary>
    Private Sub txtTorre_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTorre.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtManzana_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtManzana.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtSector_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSector.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtCalle_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtNumero_casa_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtPiso_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtDpto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtDomicilio2_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDomicilio2.GotFocus
        txtDomicilio2.SelectAll()
    End Sub

    Private Sub txtDomicilio2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDomicilio2.KeyPress
        KeyPressed(e, CodigoPostal)
    End Sub

    Private Sub txtDomicilio2_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDomicilio2.LostFocus
        txtDomicilio2.Text = txtDomicilio2.Text.Trim
    End Sub

    ''' <summary>
    ''' Select-all on focus, like the other editable fields, so retyping the operator number
    ''' replaces it.
    ''' </summary>
    Private Sub txtNumero_operador_inym_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_operador_inym.GotFocus
        txtNumero_operador_inym.SelectAll()
    End Sub

    Private Sub txtNumero_operador_inym_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_operador_inym.KeyPress
        KeyPressed(e, Numerico)
    End Sub

    ''' <summary>
    ''' Digit filtering only limits what can be typed; the full CBU check happens in
    ''' cmdAceptar_Click through mDB.ValidaCbu.
    ''' </summary>
    Private Sub txtNumero_cbu_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cbu.KeyPress
        KeyPressed(e, Numerico)
    End Sub

    ''' <summary>
    ''' The alias is free text apart from quotes, unlike the numeric CBU field next to it.
    ''' </summary>
    Private Sub txtAlias_cbu_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlias_cbu.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub

    Private Sub txtTipo_ingresos_brutos_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_ingresos_brutos.KeyPress
        KeyPressed(e, TodoMenosComillas)
    End Sub

    Private Sub txtDomicilio_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDomicilio.TextChanged

    End Sub
End Class
