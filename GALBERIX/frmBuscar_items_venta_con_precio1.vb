''' <summary>
''' A search dialog for sale items that turns what the user enters into a SQL condition string. The
''' constructor fills three lookup combo boxes, each with a blank "no filter" entry. The user fills
''' in codes, description, family, tax types, price-update type, date ranges and the status check
''' boxes. Aceptar (or F12) validates this input, builds SQL_WHERE and hides the form. Both buttons
''' hide the form rather than close it, so CANCELADO and SQL_WHERE can still be read after the
''' dialog goes away.
''' </summary>
Public Class frmBuscar_items_venta_con_precio1

#Region "Variables"
    ''' <summary>
    ''' Starts True, so any way of leaving that does not pass through a fully validated Aceptar
    ''' counts as a cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    ''' <summary>
    ''' Holds only the condition text, without the WHERE keyword. It names TABLA_ITEMS_VENTA and,
    ''' for the price-update type and sale-price dates, TABLA_ITEMS_VENTA_PRECIOS, so the query it
    ''' goes into must expose both names.
    ''' </summary>
    Public SQL_WHERE As String

#End Region

    ''' <summary>
    ''' Each combo is bound through a BindingSource to a DataTable filled from its lookup table,
    ''' plus one extra blank row.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using oSqlDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDataTable As New DataTable
            oSqlDataAdapter.Fill(oDataTable)
            ' The new row is added with every column DBNull and becomes the blank entry; Aceptar
            ' compares SelectedValue with DBNull.Value to skip the filter when this row is chosen.
            Dim oDataRow As DataRow = oDataTable.NewRow()
            '================================================
            oDataTable.Rows.Add(oDataRow)
            Dim oBindingSource As New BindingSource
            oBindingSource.DataSource = oDataTable
            ' ADO.NET sorts DBNull before any value, so the blank row comes first and
            ' SelectedIndex 0 below starts the combo with no filter.
            oBindingSource.Sort = "TIPO"
            '=================================================
            txtTipo_porcentaje_iva.DisplayMember = "DESCRIPCION"
            txtTipo_porcentaje_iva.ValueMember = "TIPO"
            ' DisplayMember and ValueMember are set before DataSource, so SelectedValue returns
            ' TIPO from the moment the binding exists.
            txtTipo_porcentaje_iva.DataSource = oBindingSource
            '================================================
            txtTipo_porcentaje_iva.SelectedIndex = 0
        End Using

        ' The same pattern as above, for the combo whose value filters TIPO_PORCENTAJE_IVA_CF.
        Using oSqlDataAdapter567 As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDataTable567 As New DataTable
            oSqlDataAdapter567.Fill(oDataTable567)
            Dim oDataRow567 As DataRow = oDataTable567.NewRow()
            '================================================
            oDataTable567.Rows.Add(oDataRow567)
            Dim oBindingSource567 As New BindingSource
            oBindingSource567.DataSource = oDataTable567
            oBindingSource567.Sort = "TIPO"
            '=================================================
            txtTipo_porcentaje_iva_567.DisplayMember = "DESCRIPCION"
            txtTipo_porcentaje_iva_567.ValueMember = "TIPO"
            txtTipo_porcentaje_iva_567.DataSource = oBindingSource567
            '================================================
            txtTipo_porcentaje_iva_567.SelectedIndex = 0
        End Using

        ' The same pattern, for price-update types; its value is matched against the price rows,
        ' not the item rows.
        Using oSqlDataAdapter5672 As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_ACTUALIZACION_PRECIOS_VENTA", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim oDataTable5672 As New DataTable
            oSqlDataAdapter5672.Fill(oDataTable5672)
            Dim oDataRow5672 As DataRow = oDataTable5672.NewRow()
            '================================================
            oDataTable5672.Rows.Add(oDataRow5672)
            Dim oBindingSource5672 As New BindingSource
            oBindingSource5672.DataSource = oDataTable5672
            oBindingSource5672.Sort = "TIPO"
            '=================================================
            txtTipo_actualizacion_precio.DisplayMember = "DESCRIPCION"
            txtTipo_actualizacion_precio.ValueMember = "TIPO"
            txtTipo_actualizacion_precio.DataSource = oBindingSource5672
            '================================================
            txtTipo_actualizacion_precio.SelectedIndex = 0
        End Using

    End Sub

    Private Sub frmBuscar_items_venta_inscripto1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F12 runs exactly the same validation and filter building as clicking Aceptar.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        ' Selecting the whole text on entry lets typing replace the previous search value instead
        ' of appending to it.
        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        ' Key filtering is delegated to the shared KeyPressed routine in its Numeros mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtDescripcion_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus

        txtDescripcion.SelectAll()

    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Reset to True because a previous Aceptar may have set it False, and the hidden form can
        ' be shown again.
        CANCELADO = True

        Me.Hide()

    End Sub

    ''' <summary>
    ''' All validation comes first; any failure shows a message, focuses the field and exits,
    ''' leaving CANCELADO and the previous SQL_WHERE untouched.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim auxCodigo_familia As Integer
        If txtCodigo_familia.Text <> "" Then

            ' Checking for a valid Integer here is what allows the raw family text to be appended
            ' unquoted to the condition further down.
            If Integer.TryParse(txtCodigo_familia.Text, auxCodigo_familia) = False Then

                MessageBox.Show("Código de familia incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtCodigo_familia.Focus()

                Exit Sub

            End If

        End If
        '=======================================================
        If chkEnviar_a_balanzas.Checked = False And chkNo_enviar_a_balanzas.Checked = False Then

            oMessageBox.MostrarError("Las opciones de enviar y no enviar a balanzas no pueden estar simultánemente desmarcadas.", "BUSCR > ITEMS VENTA", "", Nothing)
            Exit Sub

        End If
        '=======================================================
        If (chkActivos.Checked = False And chkInactivos.Checked = False) Then

            oMessageBox.MostrarError("Las opciones de activo e inactivo no pueden estar simultánemente desmarcadas.", "BUSCR > ITEMS VENTA", "", Nothing)
            Exit Sub

        End If
        '=======================================================
        Dim auxFecha_costo_desde As Date

        ' "  /  /" is the text of an empty masked date box, so only filled boxes are parsed; an
        ' empty box leaves the variable unused.
        If txtFecha_costo_desde.Text <> "  /  /" Then

            If Date.TryParse(txtFecha_costo_desde.Text, auxFecha_costo_desde) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_costo_desde.Focus()

                Exit Sub

            End If
        End If

        Dim auxFecha_costo_hasta As Date

        If txtFecha_costo_hasta.Text <> "  /  /" Then

            If Date.TryParse(txtFecha_costo_hasta.Text, auxFecha_costo_hasta) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_costo_hasta.Focus()

                Exit Sub

            End If
        End If
        '=======================================================
        Dim auxFecha_precio_venta_desde As Date

        If txtFecha_precio_venta_desde.Text <> "  /  /" Then

            If Date.TryParse(txtFecha_precio_venta_desde.Text, auxFecha_precio_venta_desde) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_precio_venta_desde.Focus()

                Exit Sub

            End If
        End If

        Dim auxFecha_precio_venta_hasta As Date

        If txtFecha_precio_venta_hasta.Text <> "  /  /" Then

            If Date.TryParse(txtFecha_precio_venta_hasta.Text, auxFecha_precio_venta_hasta) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_precio_venta_hasta.Focus()

                Exit Sub

            End If
        End If
        '=======================================================
        SQL_WHERE = "1 = 1"

        ' The "1 = 1" base lets every condition start with AND. Code, barcode and purchase code
        ' are exclusive in that order: the first non-empty one wins and every other filter is
        ' dropped. For example, a code plus a description searches by code only, even though the
        ' dates were still validated above.
        If txtCodigo.Text <> "" Then

            ' Doubling single quotes keeps the typed value inside the SQL string literal.
            SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.CODIGO = '" + txtCodigo.Text.Replace("'", "''") + "'"

        ElseIf txtCodigo_barra.Text <> "" Then

            SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.CODIGO_BARRAS = '" + txtCodigo_barra.Text.Replace("'", "''") + "'"

        ElseIf txtCodigo_compra.Text <> "" Then

            SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.CODIGO_COMPRA = '" + txtCodigo_compra.Text.Replace("'", "''") + "'"

        Else

            If txtDescripcion.Text <> "" Then

                ' Spaces become % wildcards, so "leche entera" becomes LIKE '%leche%entera%': the
                ' words must appear in that order, with anything between them.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.DESCRIPCION LIKE '%" + txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") + "%'"

            End If
            '==========================================================
            If txtCodigo_familia.Text <> "" Then

                ' The text was already accepted by Integer.TryParse, which is why it can be
                ' inserted without quotes.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.CODIGO_FAMILIA = " + txtCodigo_familia.Text

            End If
            '=======================================================
            If txtTipo_porcentaje_iva.SelectedValue IsNot DBNull.Value Then

                ' The selected TIPO is appended unquoted, so it is compared as a number.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA = " + txtTipo_porcentaje_iva.SelectedValue.ToString

            End If
            '=======================================================
            If txtTipo_porcentaje_iva_567.SelectedValue IsNot DBNull.Value Then

                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA_CF = " + txtTipo_porcentaje_iva_567.SelectedValue.ToString

            End If
            '=======================================================
            If txtTipo_actualizacion_precio.SelectedValue IsNot DBNull.Value Then

                ' The type is kept per price row, so, as the sale price dates below, this needs
                ' TABLA_ITEMS_VENTA_PRECIOS in the caller's query.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIO = " + txtTipo_actualizacion_precio.SelectedValue.ToString

            End If
            '=======================================================
            If txtFecha_precio_venta_desde.Text <> "  /  /" Then

                ' The yyyyMMdd format is read by SQL Server as a date whatever the session's
                ' language or date-format settings.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA_PRECIOS.FECHA >= '" + Format(auxFecha_precio_venta_desde, "yyyyMMdd") + "'"

            End If

            If txtFecha_precio_venta_hasta.Text <> "  /  /" Then

                ' The upper bound is exclusive and set to the following day, so rows with any time
                ' on the chosen day still match. DateSerial rolls Day + 1 over month and year
                ' ends, so day 31 of month 12 gives day 1 of month 1 of the next year.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA_PRECIOS.FECHA < '" + Format(DateSerial(auxFecha_precio_venta_hasta.Year, auxFecha_precio_venta_hasta.Month, auxFecha_precio_venta_hasta.Day + 1), "yyyyMMdd") + "'"

            End If
            '=======================================================
            If txtFecha_costo_desde.Text <> "  /  /" Then

                ' Cost dates filter columns of TABLA_ITEMS_VENTA itself, unlike the sale-price
                ' dates, which need the price table.
                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.FECHA_COSTO >= '" + Format(auxFecha_costo_desde, "yyyyMMdd") + "'"

            End If

            If txtFecha_costo_hasta.Text <> "  /  /" Then

                SQL_WHERE = SQL_WHERE + " AND TABLA_ITEMS_VENTA.FECHA_COSTO < '" + Format(DateSerial(auxFecha_costo_hasta.Year, auxFecha_costo_hasta.Month, auxFecha_costo_hasta.Day + 1), "yyyyMMdd") + "'"

            End If
            '=======================================================
            If chkActivos.Checked = False Or chkInactivos.Checked = False Then

                ' When both boxes are checked no condition is added, and both unchecked was
                ' rejected earlier. With only Activos checked the text is (ACTIVO = 1 AND 1 = 1 OR
                ' ACTIVO = 0 AND 1 = 0); AND binds before OR, so this reduces to ACTIVO = 1.
                SQL_WHERE = SQL_WHERE + " AND (TABLA_ITEMS_VENTA.ACTIVO = 1 AND 1 = " + IIf(chkActivos.Checked, 1, 0).ToString + " OR TABLA_ITEMS_VENTA.ACTIVO = 0 AND 1 = " + IIf(chkInactivos.Checked, 1, 0).ToString + ")"

            End If
            '=======================================================
            If chkEnviar_a_balanzas.Checked = False Or chkNo_enviar_a_balanzas.Checked = False Then

                ' This uses the same construction as the active/inactive filter: with only Enviar
                ' checked the condition reduces to ACTUALIZA_BALANZAS = 1, and with only No enviar
                ' checked it reduces to ACTUALIZA_BALANZAS = 0.
                SQL_WHERE = SQL_WHERE + " AND (TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 1 AND 1 = " + IIf(chkEnviar_a_balanzas.Checked, 1, 0).ToString + " OR TABLA_ITEMS_VENTA.ACTUALIZA_BALANZAS = 0 AND 1 = " + IIf(chkNo_enviar_a_balanzas.Checked, 1, 0).ToString + ")"

            End If

        End If

        ' This is reached only after every check has passed, so a False value always comes with a
        ' freshly built SQL_WHERE.
        CANCELADO = False

        Me.Hide()

    End Sub

    Private Sub frmBuscar_items_venta_inscripto1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Shown is raised only on the first display of the form, so later showings of the hidden
        ' form keep whichever field last had focus.
        txtCodigo.Focus()

    End Sub

    Private Sub txtTipo_porcentaje_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)

    End Sub

    Private Sub cmdBuscarFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarFamilia.Click

        Dim auxCodigo As Integer

        ' A returned 0 is taken as no selection and leaves both family boxes as they were.
        auxCodigo = oBuscar_familia_items.Buscar

        If auxCodigo <> 0 Then

            txtCodigo_familia.Text = auxCodigo.ToString
            ' The description is looked up again from the chosen code, so the two boxes stay
            ' consistent.
            txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(auxCodigo)

        End If

    End Sub

    Private Sub txtCodigo_familia_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.GotFocus

        txtCodigo_familia.SelectAll()

    End Sub

    Private Sub txtCodigo_familia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_familia.KeyDown

        ' F3 opens the family search exactly as the search button does.
        If e.KeyCode = Keys.F3 Then

            cmdBuscarFamilia_Click(sender, e)

        End If

    End Sub

    Private Sub txtCodigo_familia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_familia.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtCodigo_familia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_familia.LostFocus

        Dim auxCodigo_familia As Short

        ' Empty text or a value outside the Short range clears the description. A code above 32767
        ' therefore still passes Aceptar's Integer check but shows a blank description here.
        If Short.TryParse(txtCodigo_familia.Text, auxCodigo_familia) = False Then

            txtDescripcion_familia.Text = ""

            Exit Sub

        End If

        txtDescripcion_familia.Text = oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(auxCodigo_familia)

    End Sub

    Private Sub txtCodigo_barra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_barra.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtCodigo_compra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_compra.KeyPress

        ' Purchase codes use the Numerosypuntos mode, which allows dots as well as digits, unlike
        ' the main code and barcode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numerosypuntos)

    End Sub

    Private Sub txtFecha_costo_desde_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_costo_desde.GotFocus

        txtFecha_costo_desde.SelectAll()

    End Sub

    Private Sub txtFecha_costo_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_costo_desde.KeyPress

        ' The date boxes are masked, so only digits are passed through; the slashes come from the
        ' mask.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtFecha_costo_hasta_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_costo_hasta.GotFocus

        txtFecha_costo_hasta.SelectAll()

    End Sub

    Private Sub txtFecha_costo_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_costo_hasta.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtFecha_precio_venta_desde_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_precio_venta_desde.GotFocus

        txtFecha_precio_venta_desde.SelectAll()

    End Sub

    Private Sub txtFecha_precio_venta_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_precio_venta_desde.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtFecha_precio_venta_hasta_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_precio_venta_hasta.GotFocus

        txtFecha_precio_venta_hasta.SelectAll()

    End Sub

    Private Sub txtFecha_precio_venta_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_precio_venta_hasta.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtTipo_actualizacion_precio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_actualizacion_precio.KeyPress

        ' Texto mode is used for the combos so typing can jump to an entry by its description.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)

    End Sub

    Private Sub txtTipo_porcentaje_iva_567_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva_567.KeyPress

        ' This combo gets the same Texto key handling as the other two lookup combos.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Texto)

    End Sub

End Class
