' Edits or creates one supplier record of the current mDB.REGISTRO_CUIT in a dialog that the
' caller configures through PARAMETRO_NUMERO and reads back through CANCELADO. The constructor
' fills every lookup combo and the INYM operator table. Load then either copies an existing
' supplier into the controls through Mostrar, or proposes the next free number. The grid buttons
' and the account search change only the in-memory operator table and the text boxes. cmdGrabar
' validates everything in a fixed order, then writes the supplier and the operator table in one
' SQL Server transaction. Only a successful save sets CANCELADO to False.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_proveedores_grabar

    ''' <summary>
    ''' Stays True through cancel, a failed validation or a failed transaction; only a committed
    ''' save in cmdGrabar_Click sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Zero means a new supplier; any other value is the supplier number to edit. It must be set
    ''' before the form loads, because Load and every edit-mode check in cmdGrabar_Click read it.
    ''' </summary>
    Public PARAMETRO_NUMERO As Integer = 0


    ''' <summary>
    ''' Typed dataset whose operator table is filled by the constructor, given numbers by Mostrar
    ''' and the grid buttons, and passed whole to INSERT or UPDATE on save.
    ''' </summary>
    Private dsARCHIVOS_PROVEEDORES As New DataSetArchivos_proveedores

    Sub New()
        InitializeComponent()

        ' Setting Parent to Nothing takes the tab page out of its TabControl, so the yerba mate
        ' tab is hidden unless that option is enabled.
        If mHARDKeyGT.OPCOINAL_YERBA_MATE = False Then TabPageYerbaMate.Parent = Nothing
      
        ' Loads the document types that admit suppliers, plus type 99. Later checks treat 99 as
        ' the type with no document number.
        Using SqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO WHERE ADMITE_PROVEEDOR = 1 OR TIPO = " & 99 & " ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)

            Dim dt As New DataTable
            SqlDataAdapter.Fill(dt)

            txtTipo_documento.DataSource = dt
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            ' With no item selected, SelectedValue is Nothing until the user picks one, which is
            ' what the check in cmdGrabar_Click tests.
            txtTipo_documento.SelectedIndex = -1

        End Using

        ' A blank row is appended below so the combo can show "no IVA condition". Its TIPO is
        ' DBNull, and cmdGrabar_Click rejects that value.
        Using SqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)

            Dim dt As New DataTable
            SqlDataAdapter.Fill(dt)

            ' FILA EN BLANCO 
            dt.Rows.Add(dt.NewRow)

            Dim bs As New BindingSource

            bs.DataSource = dt

            txtCondicion_iva.DataSource = bs
            txtCondicion_iva.ValueMember = "TIPO"
            txtCondicion_iva.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"

            ' Selects the blank row, so a new supplier starts with no IVA condition chosen.
            txtCondicion_iva.SelectedValue = DBNull.Value

        End Using

        'CARGO EL COMBOBOX DE PROVINCIAS
        Using SqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", mDB.CADENA_CONEXION_SQLSERVER)

            Dim dt As New DataTable
            SqlDataAdapter.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE"

            txtCodigo_provincia.DataSource = bs
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"

            ' Leaves the province unset, so SelectedValue is Nothing until the user chooses one.
            txtCodigo_provincia.SelectedIndex = -1

        End Using

        Using SqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", mDB.CADENA_CONEXION_SQLSERVER)

            Dim dt As New DataTable
            SqlDataAdapter.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt

            bs.Sort = "TIPO"

            txtCondicion_venta.DataSource = bs
            txtCondicion_venta.ValueMember = "TIPO"
            txtCondicion_venta.DisplayMember = "DESCRIPCION"

            ' The sale condition starts unselected as well, and cmdGrabar_Click requires a choice.
            txtCondicion_venta.SelectedIndex = -1

        End Using


        ' Creates one row per INYM operator type except 99. Mostrar and the grid buttons find
        ' these rows by TIPO with FindByTIPO, so each TIPO must appear once.
        Using SqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_OPERADOR_INYM WHERE TIPO <> " & 99, mDB.CADENA_CONEXION_SQLSERVER)
            SqlDataAdapter.Fill(dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM)

            Dim bs As New BindingSource
            bs.DataSource = dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM
            bs.Sort = "TIPO"
            dgOPERADOR_INYM.DataSource = bs

        End Using

        ' Lists the distinct group names already used by this registro's suppliers as suggestions.
        ' The value saved is the combo's Text, so a new name can also be typed.
        Using da As New SqlClient.SqlDataAdapter("SELECT NOMBRE_GRUPO1 FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT GROUP BY NOMBRE_GRUPO1", mDB.CADENA_CONEXION_SQLSERVER)

            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

            Dim dt As New DataTable

            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE_GRUPO1"

            txtNombreGrupo1.DisplayMember = "NOMBRE_GRUPO1"
            txtNombreGrupo1.ValueMember = "NOMBRE_GRUPO1"

            txtNombreGrupo1.DataSource = bs
            txtNombreGrupo1.SelectedIndex = -1

        End Using

    End Sub

    ''' <summary>
    ''' F12 saves through the same handler as the button, with the same validations.
    ''' </summary>
    Private Sub frmArchivos_proveedores2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Runs after the constructor, so the combos are already bound when Mostrar sets their
    ''' SelectedValue.
    ''' </summary>
    Private Sub frmArchivos_proveedores_grabar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If PARAMETRO_NUMERO <> 0 Then
            Mostrar()
            ' In edit mode the number is the record key, so it cannot be changed.
            txtNumero.Enabled = False
            Exit Sub
        End If

        ' Proposes the last supplier number plus one; for example, if the last is 57, the box
        ' shows 58. The user can still change it, and cmdGrabar_Click rejects a number already in
        ' use.
        txtNumero.Text = oTABLA_PROVEEDORES.SELECT_ULTIMO_NUMERO + 1

    End Sub

    ''' <summary>
    ''' Each GotFocus handler selects the whole text, so typing replaces the current value instead
    ''' of adding to it.
    ''' </summary>
    Private Sub txtCP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtDomicilio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        txtCalle.SelectAll()
    End Sub

    Private Sub txtLocalidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub

    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNumero_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero.GotFocus
        txtNumero.SelectAll()
    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    ''' <summary>
    ''' Each KeyPress handler passes the key event to KeyPressed with the KeyPressedENUM category
    ''' chosen for that control.
    ''' </summary>
    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_entero_sn)
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtDomicilio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_entero_sn)
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtProvincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_entero_sn)
    End Sub

    ''' <summary>
    ''' Closes without saving. The save path hides the form instead, so the two outcomes can be told
    ''' apart by CANCELADO.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the supplier PARAMETRO_NUMERO of the current registro into the controls. Combo values
    ''' are matched by SelectedValue against the codes bound in the constructor.
    ''' </summary>
    Private Sub Mostrar()

        Using SqlConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            SqlConnection.Open()

            Using SqlCommand As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", SqlConnection)

                SqlCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                SqlCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)

                Dim rs As SqlClient.SqlDataReader = SqlCommand.ExecuteReader()
                ' Only the first row is read, since registro and number select a single supplier.
                rs.Read()

                txtNumero.Text = PARAMETRO_NUMERO.ToString

                txtNombre.Text = rs("NOMBRE").ToString
                txtTipo_documento.SelectedValue = rs("TIPO_DOCUMENTO")
                txtNumero_documento.Text = rs("numero_documento").ToString
                txtCondicion_iva.SelectedValue = rs("condicion_iva")
                txtNumero_insciibb.Text = rs("numero_insciibb").ToString
                txtCalle.Text = rs("calle").ToString
                txtNumero_casa.Text = rs("numero_casa").ToString
                txtPiso.Text = rs("piso").ToString
                txtDpto.Text = rs("dpto").ToString
                txtLocalidad.Text = rs("localidad").ToString
                txtCP.Text = rs("cp").ToString
                txtCodigo_provincia.SelectedValue = rs("codigo_provincia")
                txtCondicion_venta.SelectedValue = rs("condicion_venta")
                txtTe.Text = rs("te").ToString
                txtMail.Text = rs("mail").ToString


                ' The imputation code and its description are shown only if the account still
                ' exists, so the description always matches the code.
                If oTABLA_CUENTAS_CONTABLES.EXISTE(rs("CODIGO_IMPUTACION").ToString) Then

                    txtCodigo_imputacion.Text = rs("CODIGO_IMPUTACION").ToString
                    txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(rs("CODIGO_IMPUTACION").ToString)

                End If

                ' The flag column is converted with CBool before it is shown in the check box.
                chkInscripto_convenio_multilateral.Checked = CBool(rs("INSCRIPTO_CONVENIO_MULTILATERAL"))

                ' NUMEROS INYM
                Using SqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_PROVEEDORES_OPERADOR_INYM WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", mDB.CADENA_CONEXION_SQLSERVER)

                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)

                    Dim dt As New DataTable
                    SqlDataAdapter.Fill(dt)

                    For Each dataRow As DataRow In dt.Rows

                        dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM.FindByTIPO(CByte(dataRow("TIPO"))).NUMERO_OPERADOR = dataRow("NUMERO_OPERADOR").ToString

                    Next

                End Using

                ' Set through Text rather than SelectedValue, so a group name missing from the
                ' suggestion list still appears.
                txtNombreGrupo1.Text = rs("NOMBRE_GRUPO1").ToString

                rs.Close()

            End Using

        End Using


    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, focuses the offending control
    ''' and leaves without writing anything.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        Dim PROVEEDOR_NUMERO As Integer

        ' TryParse rejects empty or non-numeric text such as "12a". After this check,
        ' Integer.Parse further down cannot fail on this text.
        If Integer.TryParse(txtNumero.Text, PROVEEDOR_NUMERO) = False Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub

        End If

        If PROVEEDOR_NUMERO = 0 Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "ARCHIVOS > PROVEEDORES > Grabar")
            txtNumero.Focus()
            Exit Sub
        End If

        If txtNombre.Text.Trim = "" Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Exit Sub

        End If

        ' Nothing here means no document type was ever picked, because the constructor cleared the
        ' selection.
        If txtTipo_documento.SelectedValue Is Nothing Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Seleccione el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_documento.Focus()
            Exit Sub

        End If

        ' DBNull is the value of the blank row added in the constructor.
        If txtCondicion_iva.SelectedValue Is DBNull.Value Then
            oMessageBox.MostrarError("Condición en IVA inválido.", "ARCHIVOS > PROVEEDORES > Grabar")
            txtCondicion_iva.Focus()
            Exit Sub
        End If

        ' Every type except 99 needs a document number. Type 1 also has to pass mDB.CuitValido,
        ' while type 99 must be left empty.
        If CShort(txtTipo_documento.SelectedValue) <> 99 Then

            If txtNumero_documento.Text = "" Then

                'Mensaje de error al guardar los datos
                MessageBox.Show("Indique el Nº de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtNumero_documento.Focus()
                Exit Sub

            ElseIf CShort(txtTipo_documento.SelectedValue) = 1 Then

                If mDB.CuitValido(txtNumero_documento.Text) = False Then

                    'Mensaje de error al guardar los datos
                    MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtNumero_documento.Focus()
                    Exit Sub

                End If

            End If

        Else
            If txtNumero_documento.Text <> "" Then
                MessageBox.Show("No corresponde indicar Número de documento para el tipo de documento SIN IDENTIFICAR.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtNumero_documento.Focus()
                Exit Sub
            End If

        End If

        ' SELECT_NUMERO returns the supplier that already owns this document, and Integer.MinValue
        ' is treated as "no owner". For example, when editing supplier 15, a document owned by 15
        ' passes, but one owned by 22 is rejected with a message naming 22. In new mode
        ' PARAMETRO_NUMERO is 0, so any owner is rejected.
        Dim ProveedorNumero As Long = oTABLA_PROVEEDORES.SELECT_NUMERO(txtTipo_documento.SelectedValue, txtNumero_documento.Text)

        If CShort(txtTipo_documento.SelectedValue) <> 99 And ProveedorNumero <> Integer.MinValue And ProveedorNumero <> PARAMETRO_NUMERO Then

            oMessageBox.MostrarError("El número de documento pertenece al proveedor registrado con el Nº " & ProveedorNumero.ToString, "ARCHIVOS > PROVEEDORES > Grabar")
            txtNumero_documento.Focus()
            Exit Sub

        End If

        If txtCodigo_provincia.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione la provincia.", "Grabar proveedor.")
            txtCodigo_provincia.Focus()
            Exit Sub
        End If

        If txtTipo_documento.SelectedValue Is DBNull.Value Then
            oMessageBox.MostrarError("Indique la condición en IVA.", "ARCHIVOS > PROVEEDORES > Grabar")
            txtCondicion_iva.Focus()
            Exit Sub
        End If

        ' Cross-check between IVA condition and document type: condition 12 requires document type
        ' 3, and condition 1 requires type 1. CByte is safe here because the blank IVA row was
        ' rejected earlier.
        If CByte(txtCondicion_iva.SelectedValue) = 12 AndAlso CShort(txtTipo_documento.SelectedValue) <> 3 Then
            oMessageBox.MostrarError("El único tipo de documento admitido para consumidores finales es DNI.", "ARCHIVOS > PROVEEDORES > Grabar")
            txtTipo_documento.Focus()
            Exit Sub
        End If

        If CByte(txtCondicion_iva.SelectedValue) = 1 AndAlso CShort(txtTipo_documento.SelectedValue) <> 1 Then
            oMessageBox.MostrarError("El único tipo de documento admitido para Inscriptos en IVA es CUIT.", "ARCHIVOS > PROVEEDORES > Grabar")
            txtTipo_documento.Focus()
            Exit Sub
        End If


        If CShort(txtTipo_documento.SelectedValue) <> 99 AndAlso txtCondicion_iva.SelectedValue Is DBNull.Value Then

            MessageBox.Show("Indique la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_iva.Focus()
            Exit Sub

        End If

        If txtCodigo_provincia.SelectedValue Is Nothing Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Indique la provincia.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_provincia.Focus()
            Exit Sub

        End If

        ' The default sale condition has no blank option, so Nothing can only mean nothing was
        ' selected.
        If txtCondicion_venta.SelectedValue Is Nothing Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Indique la condición de venta predeterminada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCondicion_venta.Focus()
            Exit Sub

        End If

        ' Only new suppliers can collide on number, because in edit mode the number box is locked
        ' to the record itself.
        If PARAMETRO_NUMERO = 0 AndAlso oTABLA_PROVEEDORES.EXISTE(PROVEEDOR_NUMERO) Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("El número de proveedor existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub

        End If

        ' Because of And, EXISTE_DOCUMENTO runs even when the type is 99 or the form is in edit
        ' mode; only its result is then ignored.
        If CShort(txtTipo_documento.SelectedValue) <> 99 And PARAMETRO_NUMERO = 0 And oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) = True Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Número de documento existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub

        End If

        ' The first three operands are joined with And and always evaluated. AndAlso then calls
        ' SELECT_NUMERO only when all three are true, that is, when the document exists for a type
        ' other than 99 in edit mode.
        If CShort(txtTipo_documento.SelectedValue) <> 99 And PARAMETRO_NUMERO <> 0 And oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) = True AndAlso oTABLA_PROVEEDORES.SELECT_NUMERO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) <> PARAMETRO_NUMERO Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("Número de proveedor existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub

        End If

        ' The street is limited to 50 characters, so 51 is rejected. The third argument gives the
        ' user a hint about how to shorten it.
        If txtCalle.Text.Length > 50 Then
            oMessageBox.MostrarError("El nombre de la calle es demaciado largo.", "ARCHIVOS > PROVEEDORES > Grabar", "Puede abreviar o distribuir el dato en otros campos por ejemplo separando provincia, codigo postal etc.")
            txtCalle.Focus()
            Exit Sub
        End If

        Dim TransaccionOK As Boolean

        ' The supplier and the operator table are written on one connection and one transaction,
        ' which is passed to INSERT or UPDATE. Nothing is committed unless the call returns
        ' without an exception.
        Using SqlConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            SqlConnection.Open()

            Dim Transaction As SqlClient.SqlTransaction = SqlConnection.BeginTransaction

            Try

                ' New suppliers come here with PARAMETRO_NUMERO 0, and edits with their existing
                ' number. Both calls take the number from the text box, which passed TryParse
                ' earlier.
                If oTABLA_PROVEEDORES.EXISTE(PARAMETRO_NUMERO) = False Then
                    oTABLA_PROVEEDORES.INSERT(Transaction, Integer.Parse(txtNumero.Text), txtNombre.Text, txtCondicion_iva.SelectedValue, txtTipo_documento.SelectedValue, txtNumero_documento.Text, txtNumero_insciibb.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text, txtCP.Text, CShort(txtCodigo_provincia.SelectedValue), "", txtCondicion_venta.SelectedValue, txtTe.Text, txtMail.Text, txtCodigo_imputacion.Text, chkInscripto_convenio_multilateral.Checked, txtNombreGrupo1.Text, dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM)
                Else
                    oTABLA_PROVEEDORES.UPDATE(Transaction, Integer.Parse(txtNumero.Text), txtNombre.Text, CByte(txtCondicion_iva.SelectedValue), txtTipo_documento.SelectedValue, txtNumero_documento.Text, txtNumero_insciibb.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text, txtCP.Text, CShort(txtCodigo_provincia.SelectedValue), "", txtCondicion_venta.SelectedValue, txtTe.Text, txtMail.Text, txtCodigo_imputacion.Text, chkInscripto_convenio_multilateral.Checked, txtNombreGrupo1.Text, dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM)
                End If

                ' Set before Commit. If Commit throws, the Catch block resets the flag and rolls
                ' back.
                TransaccionOK = True

                Transaction.Commit()


            Catch ex As Exception

                TransaccionOK = False

                Transaction.Rollback()

                oMessageBox.MostrarExepcion("No se pudo grabar el registro.", "ARCHIVOS > PROVEEDORES > Grabar", ex)

                ' Leaves with the form still open, so the user can correct the data and save
                ' again.
                Exit Sub

            End Try

        End Using

        If TransaccionOK Then

            'Mensaje de error al guardar los datos
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            CANCELADO = False

            ' Hiding the form ends its display without closing it, and CANCELADO is already False
            ' so the caller can tell the save succeeded.
            Me.Hide()

        End If

    End Sub

    Private Sub txtNumero_insciibb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_insciibb.GotFocus
        txtNumero_insciibb.SelectAll()
    End Sub

    Private Sub txtNumero_insciibb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_insciibb.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_autoincremental)
    End Sub

    Private Sub txtTe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTe.GotFocus
        txtTe.SelectAll()
    End Sub

    Private Sub txtTe_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtMail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMail.GotFocus
        txtMail.SelectAll()
    End Sub

    Private Sub txtMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMail.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus
        txtNumero_casa.SelectAll()
    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_autoincremental)

    End Sub

    Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_autoincremental)
    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_autoincremental)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_entero_sn)
    End Sub

    ''' <summary>
    ''' Trims the name on leaving the box, so the saved name has no outer spaces once the field has
    ''' been left.
    ''' </summary>
    Private Sub txtNombre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

    ''' <summary>
    ''' Edits the operator number of the selected grid row through a separate dialog. The value is
    ''' written back only when that dialog reports it was not cancelled.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click

        If dgOPERADOR_INYM.CurrentRow Is Nothing Then Exit Sub

        ' The grid cell dgcTipo holds the TIPO that keys the dataset row.
        Dim INYM_TIPO As Byte = CByte(dgOPERADOR_INYM.CurrentRow.Cells("dgcTipo").Value)

        Dim NumeroOperadorINYM As Object = dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM.FindByTIPO(INYM_TIPO).NUMERO_OPERADOR

        ' Uses the form's default instance. After Dispose, the next access builds a fresh
        ' instance, so no text from a previous edit is left behind.
        With frmArchivos_proveedores_grabar_numero_operador_inym

            ' The number box is pre-filled only when the row holds a number; otherwise it keeps
            ' whatever the fresh dialog starts with.
            If NumeroOperadorINYM IsNot Nothing Then
                .txtNumero_operador.Text = NumeroOperadorINYM.ToString
            End If

            .ShowDialog()

            If .CANCELADO = False Then
                dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM.FindByTIPO(INYM_TIPO).NUMERO_OPERADOR = .txtNumero_operador.Text
            End If

            .Dispose()

        End With


    End Sub

    ''' <summary>
    ''' Clears the number instead of deleting the row, so the type stays in the grid and is still
    ''' passed to the save as empty.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click
        If dgOPERADOR_INYM.CurrentRow Is Nothing Then Exit Sub

        Dim INYM_TIPO As Byte = CByte(dgOPERADOR_INYM.CurrentRow.Cells("dgcTipo").Value)

        dsARCHIVOS_PROVEEDORES.TABLA_PROVEEDORES_OPERADOR_INYM.FindByTIPO(INYM_TIPO).NUMERO_OPERADOR = ""

    End Sub

    ''' <summary>
    ''' Buscar returns the chosen account code, or an empty string when nothing is chosen. In that
    ''' case only the description is cleared and the code box keeps its value.
    ''' </summary>
    Private Sub cmdBuscarCodigoCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCodigoCuenta.Click

        txtDescripcion_imputacion.Text = ""

        Dim CUENTA_CODIGO As String = oBuscar_cuenta_contable.Buscar

        If CUENTA_CODIGO <> "" Then

            txtCodigo_imputacion.Text = CUENTA_CODIGO

            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CUENTA_CODIGO)

            txtCodigo_imputacion.Focus()

            ' The TAB moves focus off the code box, which also runs its LostFocus check against
            ' the new code.
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub txtCodigo_imputacion_GotFocus(sender As Object, e As System.EventArgs) Handles txtCodigo_imputacion.GotFocus
        txtCodigo_imputacion.SelectAll()
    End Sub

    Private Sub txtCodigo_imputacion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_imputacion.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Alfanumerico_sin_comillas)
    End Sub

    ''' <summary>
    ''' Validates a typed account code. An unknown code clears the description but stays in the box,
    ''' and that text is what cmdGrabar_Click saves.
    ''' </summary>
    Private Sub txtCodigo_imputacion_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodigo_imputacion.LostFocus

        If oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(txtCodigo_imputacion.Text)
        Else
            txtDescripcion_imputacion.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' The group name combo uses the same Numero_autoincremental key filter as the address number
    ''' fields.
    ''' </summary>
    Private Sub txtNombreGrupo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreGrupo1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numero_autoincremental)
    End Sub

End Class
