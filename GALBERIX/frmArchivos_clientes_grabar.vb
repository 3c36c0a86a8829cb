' Edits one client record, either a new one or an existing one. The constructor fills every lookup
' combo and the tax grid binding from the database. On load, a nonzero PARAMETRO_NUMERO makes
' Mostrar read that client and its tax exclusions; zero proposes the next client number instead.
' cmdGrabar_Click runs a chain of validations, builds the tax exclusion table from
' dtDATAGRID_IMPUESTOS and calls INSERT or UPDATE inside one transaction. The caller must set
' PARAMETRO_NUMERO before the form loads, and afterwards reads CANCELADO to learn whether a save
' happened.
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmArchivos_clientes_grabar
    ''' <summary>
    ''' Starts True and becomes False only after a successful save. After saving, the form is hidden
    ''' rather than closed, so the caller can still read this flag.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Zero, which is what Nothing means for an Integer, marks a new client; any other value is the
    ''' number of the client being edited. Load, cmdGrabar_Click and the duplicate-document check
    ''' all branch on it, so it must be set before the form is shown.
    ''' </summary>
    Public PARAMETRO_NUMERO As Integer = 0
    ''' <summary>
    ''' Typed table behind dgImpuestos: one row per sales tax, with an EXCLUIR flag the user can
    ''' tick. In this class only Mostrar fills it, and cmdGrabar_Click turns the ticked rows into
    ''' exclusion rows.
    ''' </summary>
    Private dtDATAGRID_IMPUESTOS As New DataSetArchivos_clientes_datagrid_impuestos.IMPUESTOSDataTable

    ''' <summary>
    ''' Fills each lookup combo from its own query with a separate DataTable. Each
    ''' SqlDataAdapter.Fill opens and closes its connection by itself. Combos left at SelectedIndex
    ''' -1 have a SelectedValue of Nothing, which is what the "Is Nothing" checks in cmdGrabar_Click
    ''' detect.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO",
                                                       Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDataTable As New DataTable
            oAdapter.Fill(oDataTable)
            Me.txtTipo_documento.DataSource = oDataTable
            Me.txtTipo_documento.ValueMember = "TIPO"
            Me.txtTipo_documento.DisplayMember = "DESCRIPCION"
            Me.txtTipo_documento.SelectedIndex = -1
        End Using
        ' ValueMember and DisplayMember are set before DataSource, so SelectedValue is already
        ' typed once binding starts. txtCondicion_iva_SelectedIndexChanged may fire during
        ' binding, and it ignores a Nothing value.
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES ORDER BY TIPO",
                                                       Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDataTable As New DataTable
            oAdapter.Fill(oDataTable)
            Me.txtCondicion_iva.ValueMember = "TIPO"
            Me.txtCondicion_iva.DisplayMember = "DESCRIPCION"
            Me.txtCondicion_iva.DataSource = oDataTable
            Me.txtCondicion_iva.SelectedIndex = -1
        End Using
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IIBB_CLIENTES ORDER BY TIPO",
                                                       Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDataTable As New DataTable
            oAdapter.Fill(oDataTable)
            Me.txtTipo_condicion_iibb.DataSource = oDataTable
            Me.txtTipo_condicion_iibb.ValueMember = "TIPO"
            Me.txtTipo_condicion_iibb.DisplayMember = "DESCRIPCION"
            Me.txtTipo_condicion_iibb.SelectedIndex = -1
        End Using
        ' Unlike the earlier combos, provinces get an extra blank row whose columns are all
        ' DBNull. A DataView sorts DBNull ahead of every other value in ascending order, so the
        ' blank row becomes item 0. Load selects index 0, so a new client starts with no province,
        ' and cmdGrabar_Click rejects a SelectedValue of DBNull.Value.
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE",
                                                           Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))


            Dim oDATATABLE As New DataTable
            oAdapter.Fill(oDATATABLE)

            Dim fila As DataRow = oDATATABLE.NewRow
            oDATATABLE.Rows.Add(fila)

            Dim oBindingSource As New BindingSource
            oBindingSource.DataSource = oDATATABLE
            oBindingSource.Sort = "NOMBRE"

            txtCodigo_provincia.DataSource = oBindingSource
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"

        End Using
        ' A blank row is appended here too. With SelectedIndex -1, SelectedValue is Nothing; if
        ' the blank row is picked, it is DBNull. In cmdGrabar_Click both cases end up as 0: DBNull
        ' takes the Else branch, and CByte(Nothing) also gives 0.
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA",
                                                           Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))


            Dim oDataTable As New DataTable
            oAdapter.Fill(oDataTable)
            oDataTable.Rows.Add(oDataTable.NewRow)

            Dim oBindingSource As New BindingSource
            oBindingSource.DataSource = oDataTable
            oBindingSource.Sort = "TIPO"

            txtTipo_condicion_venta.DataSource = oBindingSource
            txtTipo_condicion_venta.ValueMember = "TIPO"
            txtTipo_condicion_venta.DisplayMember = "DESCRIPCION"
            txtTipo_condicion_venta.SelectedIndex = -1

        End Using
        ' The display text is built in SQL. STR right-pads the number to ten characters and LTRIM
        ' removes the spaces, so TIPO 2 with description "X" shows as "2 - X". The blank row sorts
        ' first, and SelectedIndex 0 selects it, so SelectedValue starts as DBNull. That disables
        ' txtImporte_credito through SelectedIndexChanged and blocks saving until a real type is
        ' chosen.
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_CUENTA_CORRIENTE ORDER BY TIPO",
                                                           Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))


            Dim oDataTable As New DataTable
            oAdapter.Fill(oDataTable)
            oDataTable.Rows.Add(oDataTable.NewRow)

            Dim oBindingSource As New BindingSource
            oBindingSource.DataSource = oDataTable
            oBindingSource.Sort = "TIPO"

            txtTipo_cuenta_corriente.ValueMember = "TIPO"
            txtTipo_cuenta_corriente.DisplayMember = "DESCRIPCION"
            txtTipo_cuenta_corriente.DataSource = oBindingSource
            txtTipo_cuenta_corriente.SelectedIndex = 0

        End Using
        ' Offers the distinct group names already used by clients of the current REGISTRO_CUIT,
        ' with GROUP BY collapsing duplicates. Mostrar and cmdGrabar_Click both work with the
        ' combo's Text, not SelectedValue, so the saved value is whatever text the control holds.
        Using oAdapter As New SqlClient.SqlDataAdapter("SELECT NOMBRE_GRUPO1 FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT GROUP BY NOMBRE_GRUPO1",
                                                           Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            Dim oDataTable As New DataTable
            oAdapter.Fill(oDataTable)


            Dim oBindingSource As New BindingSource
            oBindingSource.DataSource = oDataTable
            oBindingSource.Sort = "NOMBRE_GRUPO1"

            txtNombreGrupo1.DisplayMember = "NOMBRE_GRUPO1"
            txtNombreGrupo1.ValueMember = "NOMBRE_GRUPO1"
            txtNombreGrupo1.DataSource = oBindingSource
            txtNombreGrupo1.SelectedIndex = -1
        End Using
        ' The grid is sorted by CODIGO through its own BindingSource. AutoGenerateColumns is
        ' False, so only the columns defined on the grid itself are shown.
        Dim oBindingSourceImpuestos As New BindingSource
        oBindingSourceImpuestos.DataSource = Me.dtDATAGRID_IMPUESTOS
        oBindingSourceImpuestos.Sort = "CODIGO"
        Me.dgImpuestos.AutoGenerateColumns = False
        Me.dgImpuestos.DataSource = oBindingSourceImpuestos
        ' The pattern shows two decimals with group separators, for example 1234.5 as "1,234.50".
        ' The actual separators follow the current culture, which Decimal.TryParse in
        ' cmdGrabar_Click also uses, so the formatted text parses back.
        Me.txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")
        Me.txtPorcentaje_recargo_ctacte.Text = Format(0, "###,###,##0.00")

        ' A nonzero result from SELECT_NUMERO_LOCAL leaves the form read-only for saving. The F12
        ' shortcut also checks cmdGrabar.Enabled, so it respects this too.
        If Not Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() = 0 Then
            Me.cmdGrabar.Enabled = False
        End If
        Me.txtImporte_credito.Text = Format(0, "###,###,##0.00")
    End Sub
    ''' <summary>
    ''' Selects the blank province row first, so a new client starts without a province; in edit
    ''' mode, Mostrar then replaces it with the stored code. In new mode the proposed number is the
    ''' last number plus one, for example 125 becomes 126, and the Integer is converted implicitly
    ''' to text.
    ''' </summary>
    Private Sub frmArchivosClientes2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.txtCodigo_provincia.SelectedIndex = 0

        If Not Me.PARAMETRO_NUMERO = Nothing Then
            Me.Mostrar()
        Else
            Me.txtNumero.Text = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_ULTIMO_NUMERO + 1
        End If
    End Sub

    ''' <summary>
    ''' F12 runs the save handler directly, but only while the save button is enabled.
    ''' </summary>
    Private Sub frmArchivos_clientes2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 AndAlso Me.cmdGrabar.Enabled Then Me.cmdGrabar_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each GotFocus handler selects the whole text, so typing replaces the old value instead of
    ''' adding to it.
    ''' </summary>
    Private Sub txtCP_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCP.GotFocus
        Me.txtCP.SelectAll()
    End Sub

    Private Sub txtDomicilio_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCalle.GotFocus
        Me.txtCalle.SelectAll()
    End Sub

    Private Sub txtLocalidad_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtLocalidad.GotFocus
        Me.txtLocalidad.SelectAll()
    End Sub

    Private Sub txtNombre_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNombre.GotFocus
        Me.txtNombre.SelectAll()
    End Sub

    Private Sub txtNumero_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero.GotFocus
        Me.txtNumero.SelectAll()
    End Sub

    Private Sub txtNumero_documento_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_documento.GotFocus
        Me.txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtCondicion_iva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    Private Sub txtCP_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtDomicilio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtLocalidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtProvincia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub
    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    ''' <summary>
    ''' Keeps CANCELADO True and closes the form, so the caller sees that nothing was saved.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads the client identified by REGISTRO_CUIT and PARAMETRO_NUMERO into the controls, then
    ''' fills the tax grid, both over one connection. Combos are set by SelectedValue, so a stored
    ''' code appears only if it exists in the list loaded by the constructor.
    ''' </summary>
    Private Sub Mostrar()

            Using oConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConnection.Open()
                Using oCommand As New SqlClient.SqlCommand("SELECT * " & _
                                                           "FROM TABLA_CLIENTES " & _
                                                           "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", oConnection)
                    oCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    Dim oReader As SqlClient.SqlDataReader = oCommand.ExecuteReader
                    ' Moves to the single matching row; the fields below are read from it by
                    ' column name.
                    oReader.Read()
                    ' The number is locked in edit mode because it identifies the row that UPDATE
                    ' writes. This is also why cmdGrabar_Click checks whether the number already
                    ' exists only for new clients.
                    Me.txtNumero.Enabled = False
                    Me.txtNumero.Text = oReader.Item("numero").ToString
                    Me.txtNombre.Text = oReader.Item("NOMBRE").ToString
                    Me.txtTipo_documento.SelectedValue = oReader.Item("TIPO_DOCUMENTO")
                    Me.txtNumero_documento.Text = oReader.Item("numero_documento").ToString
                    Me.txtCondicion_iva.SelectedValue = oReader.Item("condicion_iva")
                    Me.txtTipo_condicion_iibb.SelectedValue = oReader.Item("TIPO_CONDICION_IIBB")
                    Me.txtNumero_insciibb.Text = oReader.Item("numero_insciibb").ToString
                    Me.txtCalle.Text = oReader.Item("calle").ToString
                    Me.txtNumero_casa.Text = oReader.Item("numero_casa").ToString
                    Me.txtPiso.Text = oReader.Item("piso").ToString
                    Me.txtDpto.Text = oReader.Item("dpto").ToString
                    Me.txtLocalidad.Text = oReader.Item("localidad").ToString
                    Me.txtCP.Text = oReader.Item("cp").ToString
                    Me.txtCodigo_provincia.SelectedValue = oReader.Item("codigo_provincia")
                    Me.txtTipo_condicion_venta.SelectedValue = oReader.Item("condicion_venta")
                    Me.txtTe.Text = oReader.Item("te").ToString
                    Me.txtMail.Text = oReader.Item("mail").ToString
                    Me.txtContacto.Text = oReader.Item("CONTACTO").ToString

                    ' The price list code is optional. Only when it is present are its code and
                    ' its description, looked up separately, shown; otherwise both boxes keep
                    ' their defaults.
                    If Not oReader.Item("codigo_lista_precios") Is DBNull.Value Then
                        Me.txtCodigo_lista_precios.Text = oReader.Item("codigo_lista_precios").ToString
                        Me.txtDescripcion_lista_precios.Text = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(oReader.Item("codigo_lista_precios"))
                    End If

                    Me.txtPorcentaje_descuento.Text = Format(oReader.Item("porcentaje_descuento"), "###,###,##0.00")
                    Me.txtPorcentaje_recargo_ctacte.Text = Format(oReader.Item("PORCENTAJE_RECARGO_CTACTE"), "###,###,##0.00")
                    ' The stored flag is assigned to Checked through implicit conversion.
                    ' cmdGrabar_Click reads this checkbox to decide whether to skip the
                    ' duplicate-document check.
                    Me.chkAdmite_documento_repetido.Checked = oReader.Item("ADMITIR_NUMERO_DOCUMENTO_REPETIDO")
                    Me.txtTipo_cuenta_corriente.SelectedValue = oReader.Item("TIPO_CUENTA_CORRIENTE")

                    Me.txtImporte_credito.Text = Format(oReader.Item("IMPORTE_CREDITO"), "###,###,##0.00")
                    Me.txtNombreGrupo1.Text = oReader.Item("NOMBRE_GRUPO1").ToString
                    Me.txtObservaciones.Text = oReader.Item("OBSERVACIONES").ToString
                    ' The reader must be closed before the adapter below runs on the same
                    ' connection, because a SqlConnection allows only one open reader at a time
                    ' unless multiple active result sets are enabled.
                    oReader.Close()
                End Using
                ' Lists every sales tax of the current REGISTRO_CUIT, and uses a correlated EXISTS
                ' to set EXCLUIR to 1 when this client has an exclusion row for that tax code.
                ' With taxes 1, 2 and 3 and one exclusion row for 2, EXCLUIR comes out 0, 1, 0.
                ' @REGISTRO_CUIT is used both inside and outside the subquery.
                Dim sSQL As String = "SELECT CODIGO, DESCRIPCION, " &
                                                "CASE WHEN EXISTS " &
                                                "(SELECT * " &
                                                 "FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS " &
                                                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO_IMPUESTO = TABLA_IMPUESTOS_VENTAS.CODIGO) " &
                                                 "THEN 1 ELSE 0 END AS EXCLUIR " &
                                                 "FROM TABLA_IMPUESTOS_VENTAS " &
                                                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT"
                Using oAdapter As New SqlClient.SqlDataAdapter(sSQL, oConnection)
                    oAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    ' Fills the table the grid is already bound to, so the rows appear at once,
                    ' sorted by CODIGO.
                    oAdapter.Fill(Me.dtDATAGRID_IMPUESTOS)
                End Using
            End Using
    End Sub
    ''' <summary>
    ''' Runs its checks in a fixed order. The first check that fails switches to the right tab,
    ''' shows a message, moves focus to the field and exits, so nothing is written. After all checks
    ''' pass, it writes in one transaction, reports success, clears CANCELADO and hides the form.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click
        Dim TIPO_CONDICION_IVA As Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM

        Dim NUMERO As Integer
        If Not Integer.TryParse(Me.txtNumero.Text, NUMERO) Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtNumero.Focus()
            Exit Sub
        End If

        If Me.txtNombre.Text.Trim = "" Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtNombre.Focus()
            Exit Sub
        End If

        ' IVA condition and document type are checked for a selection before the CByte and CShort
        ' conversions below, because those conversions need a value.
        If Me.txtCondicion_iva.SelectedValue Is Nothing Then
            Me.TabControl1.SelectTab(Me.TabPageImpuestos)
            Me.TabControl2.SelectTab(Me.TabPageCategoriaImpuesto)
            MessageBox.Show("Indique la condición frente al IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCondicion_iva.Focus()
            Exit Sub
        End If

        If Me.txtTipo_documento.SelectedValue Is Nothing Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            MessageBox.Show("Seleccione el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_documento.Focus()
            Exit Sub
        End If

        ' The combo value comes from the TIPO column and is narrowed to Byte before it is stored
        ' in the enum variable.
        TIPO_CONDICION_IVA = CByte(Me.txtCondicion_iva.SelectedValue)

        ' For the listed IVA conditions, the document type must be CUIT. Consumidor final must not
        ' use CUIT or CUIL. Any other condition has no document-type restriction here.
        Select Case TIPO_CONDICION_IVA

            Case Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.EXENTO, _
                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.MONOTRIBUTO, _
                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_DE_INSCRIPCION, _
                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.NO_CATEGORIZADOS, _
                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.AFIP_RS, _
                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.AUTOMONOTRIBUTO

                If CShort(Me.txtTipo_documento.SelectedValue) <> Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT Then
                    Me.TabControl1.SelectTab(Me.TabPageGeneral)
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Tipo de documento incompatible para la condición en IVA.",
                                                                     "Grabar cliente.",
                                                                     "",
                                                                     Nothing)
                    Me.txtTipo_documento.Focus()
                    Exit Sub
                End If

            Case Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL
                If CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT Or
                    CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIL Then
                    Me.TabControl1.SelectTab(Me.TabPageGeneral)
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Tipo de documento incompatible para consumidor final.",
                                                                     "Grabar cliente.",
                                                                     "",
                                                                     Nothing)
                    Exit Sub
                End If
        End Select

        ' A document type of SIN_IDENTIFICAR must come with an empty document number.
        If CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.SIN_IDENTIFICAR And Me.txtNumero_documento.Text <> "" Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            MessageBox.Show("No puede indicar un número de documento para tipos de documento sin identificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtNumero_documento.Focus()
            Exit Sub
        End If


        ' Skipped when repeated documents are allowed or the document type is SIN_IDENTIFICAR.
        ' SELECT_NUMERO returns the client number that already holds this type and number, and
        ' Integer.MinValue when none does. A match on the client itself is accepted. Example:
        ' editing client 40, a document held by 40 passes, while one held by 17 is rejected with
        ' 17 in the message.
        If Not Me.chkAdmite_documento_repetido.Checked And Not CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.SIN_IDENTIFICAR Then
            Dim CLIENTE_REPETIDO As Long = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NUMERO(CShort(Me.txtTipo_documento.SelectedValue), Me.txtNumero_documento.Text)
            If Not CLIENTE_REPETIDO = Integer.MinValue And Not CLIENTE_REPETIDO = Me.PARAMETRO_NUMERO Then
                Me.TabControl1.SelectTab(Me.TabPageGeneral)
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El número de documento pertenece al cliente registrado con el Nº de cliente " & CLIENTE_REPETIDO.ToString,
                                                                 "ARCHIVOS > CLIENTES > Grabar",
                                                                 "Si desea repetir el mismo número que tienen otros clientes indique Admitir número de documento repetido.",
                                                                 Nothing)
                Me.txtNumero_documento.Focus()
                Exit Sub
            End If
        End If

        ' For CUIT and CUIL, the number must also pass mDB.CuitValido.
        If CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT Or
                    CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIL Then
            If Not Fenix_Datos_GT.mDB.CuitValido(Me.txtNumero_documento.Text) Then
                Me.TabControl1.SelectTab(Me.TabPageGeneral)
                MessageBox.Show("CUIT/CUIL inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtNumero_documento.Focus()
                Exit Sub
            End If
        End If

        ' The blank province row yields DBNull.Value, so this check catches a province left
        ' unchosen.
        If Me.txtCodigo_provincia.SelectedValue Is DBNull.Value Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            MessageBox.Show("Indique la provincia de residencia del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodigo_provincia.Focus()
            Exit Sub
        End If

        If CByte(Me.txtCondicion_iva.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL And _
            CShort(Me.txtTipo_documento.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Tipo de documento incompatible con la condición frente al IVA.",
                                                             "Grabar cliente.",
                                                             "Para consumidores finales debe elegir un tipo de documento distinto a CUIT.",
                                                             Nothing)
            Me.txtTipo_documento.Focus()
            Exit Sub
        End If
        If CByte(Me.txtCondicion_iva.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_DE_INSCRIPCION And _
                    CShort(Me.txtTipo_documento.SelectedValue) <> Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM.CUIT Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Tipo de documento incompatible con la condición frente al IVA.",
                                                             "Grabar cliente.",
                                                             "Para responsables inscriptos escoja tipo de documento CUIT.",
                                                             Nothing)
            Me.txtTipo_documento.Focus()
            Exit Sub
        End If
        ' An empty price list code is allowed. A non-empty one must parse as an Integer and exist
        ' in the price lists. An empty code is saved as Integer.MinValue.
        Dim CODIGO_LISTA_PRECIOS As Integer
        If Not Me.txtCodigo_lista_precios.Text = "" Then
            If Not Integer.TryParse(Me.txtCodigo_lista_precios.Text, CODIGO_LISTA_PRECIOS) Then
                Me.TabControl1.SelectTab(Me.TabPageGeneral)
                MessageBox.Show("Código de lista de precios inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCodigo_lista_precios.Focus()
                Exit Sub
            End If
            If Not Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.EXISTE(CODIGO_LISTA_PRECIOS) Then
                Me.TabControl1.SelectTab(Me.TabPageGeneral)
                MessageBox.Show("Código de lista de precios inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCodigo_lista_precios.Focus()
                Exit Sub
            End If

        End If

        If Me.txtCodigo_lista_precios.Text = "" Then CODIGO_LISTA_PRECIOS = Integer.MinValue

        Dim PORCENTAJE_DESCUENTO As Decimal

        ' Decimal.TryParse accepts group separators, so text such as "1,234.50" left by the
        ' LostFocus formatting parses back correctly.
        If Not Decimal.TryParse(Me.txtPorcentaje_descuento.Text, PORCENTAJE_DESCUENTO) Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Porcentaje de descuento inválido .",
                                                             "Grabar cliente.",
                                                             "",
                                                             Nothing)
            Me.txtPorcentaje_descuento.Focus()
            Exit Sub
        End If
        ' Only new clients are checked for a number that already exists. In edit mode the number
        ' box is disabled and holds the stored number.
        If Me.PARAMETRO_NUMERO = Nothing Then
            If Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE(NUMERO) Then


                    Me.TabControl1.SelectTab(Me.TabPageGeneral)
                    MessageBox.Show("El número de cliente existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.txtNumero.Focus()
                    Exit Sub

            End If
        End If

        If Me.txtTipo_condicion_iibb.SelectedValue Is Nothing Then
            Me.TabControl1.SelectTab(Me.TabPageImpuestos)
            MessageBox.Show("Indique la condición frente a Ingresos Brutos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_condicion_iibb.Focus()
            Exit Sub
        End If

        ' Turns the province combo value into the Short passed to INSERT or UPDATE, with
        ' Short.MinValue when it is DBNull.
        Dim CODIGO_PROVINCIA As Short
        If IsDBNull(Me.txtCodigo_provincia.SelectedValue) = False Then
            CODIGO_PROVINCIA = CShort(Me.txtCodigo_provincia.SelectedValue)
        Else
            CODIGO_PROVINCIA = Short.MinValue
        End If


        ' The blank sale-condition row gives Nothing, which is the enum's zero value.
        Dim TIPO_CONDICION_VENTA As Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM
        If IsDBNull(Me.txtTipo_condicion_venta.SelectedValue) = False Then
            TIPO_CONDICION_VENTA = CByte(Me.txtTipo_condicion_venta.SelectedValue)
        Else
            TIPO_CONDICION_VENTA = Nothing
        End If

        ' Copies only the ticked taxes into the exclusion table passed to INSERT or UPDATE. In the
        ' 0, 1, 0 example, one row with CODIGO_IMPUESTO 2 is produced; with no ticks, the table is
        ' empty.
        Dim tdExclusion_impuestos As New Fenix_Datos_GT.DataSetTABLA_CLIENTES.TABLA_CLIENTES_EXCLUSION_IMPUESTOSDataTable
        For Each fila As DataSetArchivos_clientes_datagrid_impuestos.IMPUESTOSRow In Me.dtDATAGRID_IMPUESTOS.Rows
            If fila.EXCLUIR Then
                Dim filaDestino As Fenix_Datos_GT.DataSetTABLA_CLIENTES.TABLA_CLIENTES_EXCLUSION_IMPUESTOSRow = tdExclusion_impuestos.NewTABLA_CLIENTES_EXCLUSION_IMPUESTOSRow
                filaDestino.CODIGO_IMPUESTO = fila.CODIGO
                tdExclusion_impuestos.Rows.Add(filaDestino)
            End If
        Next

        ' The street text may not be longer than 50 characters.
        If Me.txtCalle.Text.Length > 50 Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El campo calle supera los 50 lugares.",
                                                             "Clientes.",
                                                             "",
                                                             Nothing)
            Me.txtCalle.Focus()
            Exit Sub

        End If

        ' The blank current-account row is rejected. For ILIMITADA, the credit text is reset to
        ' 0.00 before it is parsed, so any amount typed earlier is discarded.
        If Me.txtTipo_cuenta_corriente.SelectedValue Is DBNull.Value Then
            Me.TabControl1.SelectTab(Me.TabPageTipoCuentaCorriente)
            Me.txtTipo_cuenta_corriente.Focus()
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El tipo de cuenta corriente es inválido.",
                                                             "ARCHIVOS > CLIENTES > Grabar.",
                                                             "",
                                                             Nothing)
            Exit Sub
        Else
            If CByte(Me.txtTipo_cuenta_corriente.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposCuentaCorrienteENUM.ILIMITADA Then
                Me.txtImporte_credito.Text = Format(0, "###,###,##0.00")
            End If
        End If
        Dim IMPORTE_CREDITO As Decimal
        ' The credit amount must parse. For LIMITE with an amount of 0, the user is asked to
        ' confirm. Button2 is the default, so pressing Enter chooses the second button, and
        ' answering No returns focus to the amount without saving.
        If Not Decimal.TryParse(Me.txtImporte_credito.Text, IMPORTE_CREDITO) Then
            Me.TabControl1.SelectTab(Me.TabPageTipoCuentaCorriente)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Importe del crédito inválido.",
                                                             "ARCHIVOS > ITEMS > Grabar",
                                                             "",
                                                             Nothing)
            Me.txtImporte_credito.Focus()
            Exit Sub
        Else
            If CByte(Me.txtTipo_cuenta_corriente.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE Then
                If IMPORTE_CREDITO = 0 Then
                    Me.TabControl1.SelectTab(Me.TabPageTipoCuentaCorriente)
                    If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("El importe máximo del crédito no fue establecido y no habrá límite.",
                                                                           "ARCHIVOS > CLIENTES > Grabar",
                                                                           MessageBoxDefaultButton.Button2,
                                                                           MessageBoxIcon.Question) = DialogResult.No Then
                        Me.txtImporte_credito.Focus()
                        Exit Sub
                    End If
                End If

            End If

        End If

        ' The current-account surcharge uses the same culture-aware parse as the discount.
        Dim PORCENTAJE_RECARGO_VENTA_CTACTE As Decimal
        If Not Decimal.TryParse(Me.txtPorcentaje_recargo_ctacte.Text, PORCENTAJE_RECARGO_VENTA_CTACTE) Then
            Me.TabControl1.SelectTab(Me.TabPageTipoCuentaCorriente)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Porcentaje de recargo venta en ctacte inválido.",
                                                             "Grabar cliente.",
                                                             "",
                                                             Nothing)
            Me.txtPorcentaje_recargo_ctacte.Focus()
            Exit Sub
        End If

        ' Street, locality, postal code and province are required; blank or whitespace-only text
        ' fails.
        If Me.txtCalle.Text.Trim = "" Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique la calle/lote u otro.",
                                                             "Grabar cliente.",
                                                             "",
                                                             Nothing)
            Me.txtCalle.Focus()
            Exit Sub
        End If

            If Me.txtLocalidad.Text.Trim = "" Then
                Me.TabControl1.SelectTab(Me.TabPageGeneral)
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique la localidad.",
                                                             "Grabar cliente.",
                                                             "",
                                                             Nothing)
                Me.txtLocalidad.Focus()
                Exit Sub
            End If
            If Me.txtCP.Text.Trim = "" Then
                Me.TabControl1.SelectTab(Me.TabPageGeneral)
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique el código postal.",
                                                             "Grabar cliente.",
                                                             "",
                                                             Nothing)
                Me.txtCP.Focus()
                Exit Sub
            End If

        If Me.txtCodigo_provincia.SelectedValue Is DBNull.Value Then
            Me.TabControl1.SelectTab(Me.TabPageGeneral)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique la provincia.",
                                                             "Grabar cliente.",
                                                             "",
                                                             Nothing)
            Me.txtCodigo_provincia.Focus()
            Exit Sub
        End If

        ' INSERT and UPDATE both receive the transaction, and Commit runs only if that call
        ' returns normally. If an exception escapes, disposing the connection ends it with the
        ' transaction still uncommitted, and SQL Server rolls it back.
        Using oConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConnection.Open()
            Dim oTransaction As SqlClient.SqlTransaction = oConnection.BeginTransaction

            If Me.PARAMETRO_NUMERO = Nothing Then
                ' txtNumero was already checked with TryParse at the start, so this Integer.Parse
                ' gets text that parses.
                Fenix_Datos_GT.oTABLA_CLIENTES.INSERT(oTransaction,
                                                      Integer.Parse(Me.txtNumero.Text),
                                                      Me.txtNombre.Text,
                                                      CByte(Me.txtCondicion_iva.SelectedValue),
                                                      CByte(Me.txtTipo_condicion_iibb.SelectedValue),
                                                      CShort(Me.txtTipo_documento.SelectedValue),
                                                      Me.txtNumero_documento.Text,
                                                      Me.txtNumero_insciibb.Text,
                                                      Me.txtCalle.Text,
                                                      Me.txtNumero_casa.Text,
                                                      Me.txtPiso.Text,
                                                      Me.txtDpto.Text,
                                                      Me.txtLocalidad.Text,
                                                      Me.txtCP.Text,
                                                      CODIGO_PROVINCIA,
                                                      "",
                                                      TIPO_CONDICION_VENTA,
                                                      Me.txtTe.Text,
                                                      Me.txtMail.Text,
                                                      Me.txtContacto.Text,
                                                      CODIGO_LISTA_PRECIOS,
                                                      PORCENTAJE_DESCUENTO,
                                                      PORCENTAJE_RECARGO_VENTA_CTACTE,
                                                      CBool(Me.chkAdmite_documento_repetido.Checked),
                                                      CByte(Me.txtTipo_cuenta_corriente.SelectedValue),
                                                      IMPORTE_CREDITO,
                                                      Me.txtNombreGrupo1.Text,
                                                      Me.txtObservaciones.Text,
                                                      tdExclusion_impuestos)
            Else
                Fenix_Datos_GT.oTABLA_CLIENTES.UPDATE(oTransaction,
                                                     Integer.Parse(Me.txtNumero.Text),
                                                      Me.txtNombre.Text,
                                                      CByte(Me.txtCondicion_iva.SelectedValue),
                                                      CByte(Me.txtTipo_condicion_iibb.SelectedValue),
                                                      CShort(Me.txtTipo_documento.SelectedValue),
                                                      Me.txtNumero_documento.Text,
                                                      Me.txtNumero_insciibb.Text,
                                                      Me.txtCalle.Text,
                                                      Me.txtNumero_casa.Text,
                                                      Me.txtPiso.Text,
                                                      Me.txtDpto.Text,
                                                      Me.txtLocalidad.Text,
                                                      Me.txtCP.Text,
                                                      CODIGO_PROVINCIA,
                                                      "",
                                                      TIPO_CONDICION_VENTA,
                                                      Me.txtTe.Text,
                                                      Me.txtMail.Text,
                                                      Me.txtContacto.Text,
                                                      CODIGO_LISTA_PRECIOS,
                                                      PORCENTAJE_DESCUENTO,
                                                      PORCENTAJE_RECARGO_VENTA_CTACTE,
                                                      CBool(Me.chkAdmite_documento_repetido.Checked),
                                                      CByte(Me.txtTipo_cuenta_corriente.SelectedValue),
                                                      IMPORTE_CREDITO,
                                                      Me.txtNombreGrupo1.Text,
                                                      Me.txtObservaciones.Text,
                                                      tdExclusion_impuestos)
            End If
            oTransaction.Commit()
        End Using
        ' Hide keeps the form object alive, so the caller can read CANCELADO, which is now False.
        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub txtNumero_insciibb_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_insciibb.GotFocus
        Me.txtNumero_insciibb.SelectAll()
    End Sub

    Private Sub txtNumero_insciibb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_insciibb.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_CON_GUIONES)
    End Sub

    Private Sub txtTe_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtTe.GotFocus
        Me.txtTe.SelectAll()
    End Sub

    Private Sub txtTe_KeyPress1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtMail_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtMail.GotFocus
        Me.txtMail.SelectAll()
    End Sub

    Private Sub txtMail_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMail.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtNumero_casa_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_casa.GotFocus
        Me.txtNumero_casa.SelectAll()
    End Sub

    Private Sub txtNumero_casa_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_CON_GUIONES)
    End Sub

    Private Sub txtPiso_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPiso.GotFocus
        Me.txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_CON_GUIONES)
    End Sub

    Private Sub txtDpto_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDpto.GotFocus
        Me.txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_CON_GUIONES)
    End Sub

    ''' <summary>
    ''' Opens the price list search. A CODIGO of Nothing, that is 0, means no list was picked, and
    ''' the boxes are left unchanged.
    ''' </summary>
    Private Sub cmdBuscarListaPrecios_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarListaPrecios.Click
        oBuscar_listas_precio.Buscar(Integer.MinValue)

        If Not oBuscar_listas_precio.CODIGO = Nothing Then
            Me.txtCodigo_lista_precios.Text = oBuscar_listas_precio.CODIGO.ToString
            Me.txtDescripcion_lista_precios.Text = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(oBuscar_listas_precio.CODIGO)
        End If
    End Sub

    Private Sub txtCodigo_lista_precios_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_lista_precios.GotFocus
        Me.txtCodigo_lista_precios.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 in the code box opens the same search as the button.
    ''' </summary>
    Private Sub txtCodigo_lista_precios_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_lista_precios.KeyDown
        If e.KeyCode = Keys.F3 Then cmdBuscarListaPrecios_Click(sender, e)
    End Sub

    Private Sub txtCodigo_lista_precios_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    ''' <summary>
    ''' Clears the description first, so a code that does not parse leaves it blank instead of
    ''' showing the description of an earlier code.
    ''' </summary>
    Private Sub txtCodigo_lista_precios_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_lista_precios.LostFocus
        Me.txtDescripcion_lista_precios.Text = ""
        Dim CODIGO_LISTA_PRECIOS As Integer
        If Integer.TryParse(Me.txtCodigo_lista_precios.Text, CODIGO_LISTA_PRECIOS) Then
            Me.txtDescripcion_lista_precios.Text = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)
        End If
    End Sub

    ''' <summary>
    ''' Choosing consumidor final for IVA forces the Ingresos Brutos condition to its consumidor
    ''' final value and locks that combo. Any other choice unlocks it and keeps its current value. A
    ''' Nothing value during binding is ignored.
    ''' </summary>
    Private Sub txtCondicion_iva_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtCondicion_iva.SelectedIndexChanged
        If Not Me.txtCondicion_iva.SelectedValue Is Nothing Then
            If CByte(Me.txtCondicion_iva.SelectedValue) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL Then
                Me.txtTipo_condicion_iibb.SelectedValue = CShort(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIIBBClientesEnum.CONSUMIDOR_FINAL)
                Me.txtTipo_condicion_iibb.Enabled = False
            Else
                Me.txtTipo_condicion_iibb.Enabled = True
            End If
        End If
    End Sub

    Private Sub txtTipo_condicion_iibb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iibb.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtPorcentaje_descuento_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_descuento.GotFocus
        Me.txtPorcentaje_descuento.SelectAll()
    End Sub

    Private Sub txtPorcentaje_descuento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_descuento.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_DECIMALES)
    End Sub

    ''' <summary>
    ''' Reformats a valid entry to two decimals, for example "12.5" to "12.50". Text that does not
    ''' parse is left as typed, and cmdGrabar_Click rejects it later.
    ''' </summary>
    Private Sub txtPorcentaje_descuento_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_descuento.LostFocus
        Dim PORCENTAJE_DESCUENTO As Decimal
        If Decimal.TryParse(Me.txtPorcentaje_descuento.Text, PORCENTAJE_DESCUENTO) Then
            Me.txtPorcentaje_descuento.Text = Format(PORCENTAJE_DESCUENTO, "###,###,##0.00")
        End If

    End Sub

    Private Sub txtPorcentaje_recargo_ctacte_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_recargo_ctacte.GotFocus
        Me.txtPorcentaje_recargo_ctacte.SelectAll()
    End Sub

    Private Sub txtPorcentaje_recargo_ctacte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_recargo_ctacte.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_DECIMALES)
    End Sub

    Private Sub txtPorcentaje_recargo_ctacte_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_recargo_ctacte.LostFocus
        Dim PORCENTAJE_RECARGO_VENTA_CTACTE As Decimal
        If Decimal.TryParse(Me.txtPorcentaje_recargo_ctacte.Text, PORCENTAJE_RECARGO_VENTA_CTACTE) Then
            Me.txtPorcentaje_recargo_ctacte.Text = Format(PORCENTAJE_RECARGO_VENTA_CTACTE, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Trims the name when focus leaves the box, so the saved name has no leading or trailing
    ''' spaces.
    ''' </summary>
    Private Sub txtNombre_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNombre.LostFocus
        Me.txtNombre.Text = Me.txtNombre.Text.Trim
    End Sub

    Private Sub txtImporte_credito_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_credito.GotFocus
        Me.txtImporte_credito.SelectAll()
    End Sub

    Private Sub txtImporte_credito_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_credito.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_DECIMALES)
    End Sub

    ''' <summary>
    ''' Same reformatting as the percentage boxes, applied to the credit amount.
    ''' </summary>
    Private Sub txtImporte_credito_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_credito.LostFocus
        Dim IMPORTE_CREDITO As Decimal
        If Decimal.TryParse(Me.txtImporte_credito.Text, IMPORTE_CREDITO) Then
            Me.txtImporte_credito.Text = Format(IMPORTE_CREDITO, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Keeps the credit box in step with the account type. The blank row and ILIMITADA disable it,
    ''' and ILIMITADA also resets it to 0.00. LIMITE enables it. Any other type leaves its state as
    ''' it was.
    ''' </summary>
    Private Sub txtTipo_cuenta_corriente_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtTipo_cuenta_corriente.SelectedIndexChanged
        If Me.txtTipo_cuenta_corriente.SelectedValue Is DBNull.Value Then
            Me.txtImporte_credito.Enabled = False
            Exit Sub
        End If

        Select Case CByte(Me.txtTipo_cuenta_corriente.SelectedValue)
            Case Fenix_Datos_GT.mTiposGeneral.TiposCuentaCorrienteENUM.ILIMITADA
                Me.txtImporte_credito.Enabled = False
                Me.txtImporte_credito.Text = Format(0, "###,###,##0.00")
            Case Fenix_Datos_GT.mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE
                Me.txtImporte_credito.Enabled = True
        End Select
    End Sub

    Private Sub txtTipo_cuenta_corriente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_cuenta_corriente.KeyPress
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtNumero_cbu_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub

    Private Sub txtAlias_cbu_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.TODOS)
    End Sub

    Private Sub txtContacto_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtContacto.GotFocus
        Me.txtContacto.SelectAll()
    End Sub

    Private Sub txtContacto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtContacto.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_CON_GUIONES)
    End Sub

    Private Sub txtNombreGrupo1_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNombreGrupo1.GotFocus
        Me.txtNombreGrupo1.SelectAll()
    End Sub

    ''' <summary>
    ''' The group name combo also uses the NUMEROS_CON_GUIONES category for typed characters.
    ''' </summary>
    Private Sub txtNombreGrupo1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreGrupo1.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS_CON_GUIONES)
    End Sub
End Class
