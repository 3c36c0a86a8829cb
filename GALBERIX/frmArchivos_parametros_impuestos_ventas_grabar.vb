' Provides a dialog that creates or edits one sales-tax parameter record, made of a header row,
' five formula texts and two sets of condition codes. The constructor binds the two combo boxes
' from lookup tables. If the caller set PARAMETRO_CODIGO to a nonzero code, Load then fills the
' controls from three related tables. Saving checks the header fields, compiles each formula
' through the shared oImpuestos generator, and writes everything in one SqlTransaction. The dialog
' hides instead of closing, so the caller can read cancelado and PARAMETRO_CODIGO afterwards.
Imports System.Windows.Forms
Imports Fenix_Datos_GT.DataSetTABLA_IMPUESTOS_VENTAS
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos
''' <summary>
''' Its state is read by the caller after Hide: PARAMETRO_CODIGO picks insert or edit mode on the
''' way in and holds the saved code on the way out.
''' </summary>
Public Class frmArchivos_parametros_impuestos_ventas_grabar
    ''' <summary>
    ''' Starts True and becomes False only at the end of a successful save, so closing or cancelling
    ''' leaves the caller seeing a cancelled dialog.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Zero means a new record; any other value is the code to load in Load and then update on
    ''' save. It must be set before the form is first shown, because Load reads it.
    ''' </summary>
    Public PARAMETRO_CODIGO As Int16

    ''' <summary>
    ''' Both combos are bound here, before Load runs, so that Load can assign SelectedValue from the
    ''' stored record and get a matching item.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'si no es el local principal se bloquea la grabación
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            Me.cmdGrabar.Enabled = False
        End If

        'REGIMEN
        Using Adap As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_IMPUESTO WHERE TIPO <> " & CByte(4), CADENA_CONEXION_SQLSERVER)
            Dim dtb As New DataTable
            Adap.Fill(dtb)

            txtTipo_impuesto.ValueMember = "TIPO"
            txtTipo_impuesto.DisplayMember = "DESCRIPCION"

            Dim dts As New BindingSource
            dts.DataSource = dtb
            ' Enlazamos su contenido al control ComboBox
            txtTipo_impuesto.DataSource = dts
            ' Clearing the selection leaves SelectedValue as Nothing, which is what the save
            ' handler tests to demand an explicit choice of tax type.
            txtTipo_impuesto.SelectedIndex = -1
        End Using

        Using Adap As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_PROVINCIA", CADENA_CONEXION_SQLSERVER)
            Dim dtb As New DataTable
            Adap.Fill(dtb)
            ' Appends a blank row whose CODIGO is DBNull, giving the user a "no jurisdiction"
            ' choice; this is why the save check for type 2 tests IsDBNull as well as Nothing.
            dtb.Rows.Add(dtb.NewRow)

            txtCodigo_jurisdiccion_iibb.ValueMember = "CODIGO"
            txtCodigo_jurisdiccion_iibb.DisplayMember = "NOMBRE"

            Dim dts As New BindingSource
            dts.DataSource = dtb
            ' Enlazamos su contenido al control ComboBox
            txtCodigo_jurisdiccion_iibb.DataSource = dts
            ' No province is preselected for a new record; Load overrides this when editing.
            txtCodigo_jurisdiccion_iibb.SelectedIndex = -1
        End Using


    End Sub
    ''' <summary>
    ''' Sets the tooltip state from local configuration (value 1 turns it on). In edit mode it then
    ''' loads the header, the formulas and the condition codes for REGISTRO_CUIT plus
    ''' PARAMETRO_CODIGO over one open connection.
    ''' </summary>
    Private Sub frmArchivos_parametros_impuestos_ventas_editar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ZenlaNix.oConfiguracionLocal.TOOLTIP = 1 Then
            Me.ToolTip1.Active = True
        Else
            Me.ToolTip1.Active = False
        End If

        ' For a new record (code 0) the controls keep their empty or unselected state from the
        ' constructor.
        If PARAMETRO_CODIGO <> 0 Then 'Estoy editando el registro 
            Using ALocal As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                ALocal.Open()
                ' The header row gives code, description, IIBB jurisdiction, municipal
                ' jurisdiction, tax type and regime code. Read is called once, taking the first
                ' matching row.
                Using ComandoSQL As New SqlClient.SqlCommand("
               SELECT * 
               FROM TABLA_IMPUESTOS_VENTAS 
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND 
               CODIGO = @CODIGO", ALocal)
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ComandoSQL.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    ' Each reader is closed before the next command runs on the same connection,
                    ' since a SqlConnection normally allows only one open reader at a time.
                    Dim REG As SqlClient.SqlDataReader = ComandoSQL.ExecuteReader
                    REG.Read()
                    Me.txtCodigo.Text = REG("CODIGO").ToString
                    Me.txtDescripcion.Text = REG("DESCRIPCION").ToString
                    Me.txtCodigo_jurisdiccion_iibb.SelectedValue = REG("TIPO_JURISDICCION_IIBB")
                    Me.txtJurisdiccion_municipal.Text = REG("JURISDICCION_MUNICIPAL").ToString
                    Me.txtTipo_impuesto.SelectedValue = REG("TIPO_IMPUESTO")
                    Me.txtCodigo_regimen.Text = REG("CODIGO_REGIMEN").ToString
                    REG.Close()
                End Using

                ' The formula texts live in a separate table keyed the same way. The save handler
                ' writes them back to that same table, after deleting the old ones in edit mode.
                Using ComandoSQL As New SqlClient.SqlCommand("SELECT * FROM TABLA_IMPUESTOS_VENTAS_OTROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", ALocal)
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ComandoSQL.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    Dim REG As SqlClient.SqlDataReader = ComandoSQL.ExecuteReader
                    REG.Read()
                    Me.txtFormula_porciva.Text = REG("FORMULA_PORCIVA").ToString
                    Me.txtFormula_base.Text = REG("FORMULA_BASE").ToString
                    Me.txtFormula_alicuota.Text = REG("FORMULA_ALICUOTA").ToString
                    Me.txtFormula_importe.Text = REG("FORMULA_IMPORTE").ToString
                    Me.txtFormula_incluir.Text = REG("FORMULA_INCLUIR").ToString
                    REG.Close()
                End Using


                ' These typed DataTables are the same types the save handler builds from the
                ' checkboxes, so the code numbers used here and there must stay in step.
                Dim dtbCONDICION_IVA As New DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVADataTable
                Using Adap As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", ALocal)
                    Adap.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ' The code is passed as Integer here but as Int16 in the reader queries above;
                    ' both carry the same value, for example 15 either way.
                    Adap.SelectCommand.Parameters.AddWithValue("@CODIGO", CInt(PARAMETRO_CODIGO))
                    Adap.Fill(dtbCONDICION_IVA)
                End Using

                Dim dtbCONDICION_IIBB As New DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBDataTable
                Using Adap As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", ALocal)
                    Adap.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    Adap.SelectCommand.Parameters.AddWithValue("@CODIGO", CInt(PARAMETRO_CODIGO))
                    Adap.Fill(dtbCONDICION_IIBB)
                End Using
                ' Each IVA checkbox is ticked when a row with its code exists. The mapping is 1,
                ' 2, 3, 4, 6, 7, 8, 9, 10, 12 in checkbox order, and it matches the mapping used
                ' when saving. FindBy uses the typed table's key column, which is unique here
                ' because the query already limited rows to this code.
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(1) IsNot Nothing Then
                    Me.chkIVA_ResponsableInscripto.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(2) IsNot Nothing Then
                    Me.chkIVA_ResponsableMonotributo.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(3) IsNot Nothing Then
                    Me.chkIVA_Exento.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(4) IsNot Nothing Then
                    Me.chkIVA_NoResposable.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(6) IsNot Nothing Then
                    Me.chkIVA_ExentoExportacion.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(7) IsNot Nothing Then
                    Me.chkIVA_ClienteExterior.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(8) IsNot Nothing Then
                    Me.chkIVA_PequenioContribuyenteEventual.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(9) IsNot Nothing Then
                    Me.chkIVA_PequenioContribuyenteEventualSocial.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(10) IsNot Nothing Then
                    Me.chkIVA_MonotributoSocial.Checked = True
                End If
                If dtbCONDICION_IVA.FindByTIPO_CONDICION_IVA(12) IsNot Nothing Then
                    Me.chkIVA_SujetoNoCategorizado.Checked = True
                End If

                ' The IIBB conditions work the same way with two codes: 1 for chkIIBB_Inscripto
                ' and 2 for chkIIBB_Exento.
                If dtbCONDICION_IIBB.FindByTIPO_CONDICION_IIBB(1) IsNot Nothing Then
                    Me.chkIIBB_Inscripto.Checked = True
                End If
                If dtbCONDICION_IIBB.FindByTIPO_CONDICION_IIBB(2) IsNot Nothing Then
                    Me.chkIIBB_Exento.Checked = True
                End If


            End Using
        End If
    End Sub
    ''' <summary>
    ''' Leaves cancelled as True and only hides the form; nothing is written to the database.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.cancelado = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Checks are made in a fixed order, and the first failure shows a message, focuses the
    ''' offending control and exits. The checks are: code, tax type, the jurisdiction the type
    ''' needs, then the base, alicuota, importe and incluir formulas, and PORCIVA only for type 1.
    ''' Only after all of them pass does it open the transaction.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        Dim Codigo As Int16
        ' The code must fit in an Int16. For example, "120" passes, while "40000" (above 32767),
        ' "" or "abc" fail.
        If Int16.TryParse(Me.txtCodigo.Text, Codigo) = False Then
            oMessageBox.MostrarError("El código es inválido.", "ARCHIVOS > PARAMETROS > IMPUESTOS DE VENTA", "", Nothing)
            Me.txtCodigo.Focus()
            Exit Sub
        End If

        ' SelectedValue is Nothing while the combo has no selection, as set up in the constructor.
        If Me.txtTipo_impuesto.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de impuesto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_impuesto.Focus()
            Exit Sub
        End If

        ' Type 2 needs a province. Picking the appended blank row gives DBNull, and no selection
        ' gives Nothing; both are rejected.
        If CByte(Me.txtTipo_impuesto.SelectedValue) = 2 AndAlso (Me.txtCodigo_jurisdiccion_iibb.SelectedValue Is Nothing OrElse IsDBNull(Me.txtCodigo_jurisdiccion_iibb.SelectedValue)) Then
            MessageBox.Show("Jurisdicción provincial inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodigo_jurisdiccion_iibb.Focus()
            Exit Sub

        End If
        ' Type 3 needs municipal text. Only an exactly empty string is rejected, so a value of
        ' spaces passes.
        If CByte(Me.txtTipo_impuesto.SelectedValue) = 3 AndAlso Me.txtJurisdiccion_municipal.Text = "" Then
            MessageBox.Show("Falta la jurisdicción municipal.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtJurisdiccion_municipal.Focus()
            Exit Sub
        End If

        ' Each failed formula check switches TabControl1 to index 1 before focusing the box; the
        ' validator has already shown the compiler errors.
        If Me.Valida_base() = False Then
            Me.TabControl1.SelectedIndex = 1
            Me.txtFormula_base.Focus()
            Exit Sub
        End If
        If Me.Valida_alicuota() = False Then
            Me.TabControl1.SelectedIndex = 1
            Me.txtFormula_alicuota.Focus()
            Exit Sub
        End If
        If Me.Valida_importe() = False Then
            Me.TabControl1.SelectedIndex = 1
            Me.txtFormula_importe.Focus()
            Exit Sub
        End If

        If Me.Valida_incluir() = False Then
            Me.TabControl1.SelectedIndex = 1
            Me.txtFormula_incluir.Focus()
            Exit Sub
        End If
        ' PORCIVA is compiled only for type 1. For other types it is forced to "0.00", matching
        ' what the type combo's change handler does, so a stale formula is never stored.
        If CByte(Me.txtTipo_impuesto.SelectedValue) = 1 Then
            If Valida_porciva() = False Then
                Me.TabControl1.SelectedIndex = 1
                Me.txtFormula_porciva.Focus()
                Exit Sub
            End If
        Else
            Me.txtFormula_porciva.Text = "0.00"
        End If

        Select Case CByte(Me.txtTipo_impuesto.SelectedValue)
            Case 2
                Dim COD_JURISDICCION As Int16 = CShort(Me.txtCodigo_jurisdiccion_iibb.SelectedValue)
            Case 3
                Dim JURISD_MUNICIPAL As String = Me.txtJurisdiccion_municipal.Text
            Case 1

        End Select

        ' The duplicate check runs only on insert; in edit mode the UPDATE below targets the code
        ' typed in txtCodigo.
        If Me.PARAMETRO_CODIGO = 0 Then 'Estoy insertando un registro
            If oTABLA_IMPUESTOS_VENTAS.EXISTE(Codigo) Then
                MessageBox.Show("Código existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCodigo.Focus()
                Exit Sub
            End If
        End If

        ' Builds one row per ticked IVA checkbox, using the same code numbers that Load looks up.
        ' If no box is ticked, an empty table is passed to the insert.
        Dim dtbCONDICION_IVA As New DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVADataTable
        If Me.chkIVA_ResponsableInscripto.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 1
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_ResponsableMonotributo.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 2
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_Exento.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 3
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_NoResposable.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 4
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_ExentoExportacion.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 6
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_ClienteExterior.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 7
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_PequenioContribuyenteEventual.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 8
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_PequenioContribuyenteEventualSocial.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 9
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_MonotributoSocial.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 10
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If
        If Me.chkIVA_SujetoNoCategorizado.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow = dtbCONDICION_IVA.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVARow
            dRegistro.TIPO_CONDICION_IVA = 12
            dtbCONDICION_IVA.Rows.Add(dRegistro)
        End If

        ' Builds one row for each ticked IIBB box, with code 1 for Inscripto and 2 for Exento.
        Dim dtbCONDICION_IIBB As New DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBDataTable
        If Me.chkIIBB_Inscripto.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow = dtbCONDICION_IIBB.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow
            dRegistro.TIPO_CONDICION_IIBB = 1
            dtbCONDICION_IIBB.Rows.Add(dRegistro)
        End If
        If Me.chkIIBB_Exento.Checked Then
            Dim dRegistro As DataSetTABLA_IMPUESTOS_VENTAS.TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow = dtbCONDICION_IIBB.NewTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBBRow
            dRegistro.TIPO_CONDICION_IIBB = 2
            dtbCONDICION_IIBB.Rows.Add(dRegistro)
        End If

        ' All writes share this transaction, so the header and the formula data are committed
        ' together.
        Using ALocal As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            ALocal.Open()
            ' The transaction object is handed to every data call below, so each write runs on
            ' this connection inside it.
            Dim TRA As SqlClient.SqlTransaction = ALocal.BeginTransaction

            If Me.PARAMETRO_CODIGO = 0 Then
                oTABLA_IMPUESTOS_VENTAS.INSERT(TRA, Codigo, Me.txtDescripcion.Text, Me.txtTipo_impuesto.SelectedValue, Me.txtCodigo_jurisdiccion_iibb.SelectedValue, Me.txtJurisdiccion_municipal.Text, txtCodigo_regimen.Text)
            Else
                oTABLA_IMPUESTOS_VENTAS.UPDATE(TRA, Codigo, Me.txtDescripcion.Text, Me.txtTipo_impuesto.SelectedValue, Me.txtCodigo_jurisdiccion_iibb.SelectedValue, Me.txtJurisdiccion_municipal.Text, txtCodigo_regimen.Text)
                ' In edit mode the existing OTROS data for the code is deleted first, so the
                ' INSERT that follows writes the formulas and conditions afresh instead of
                ' colliding with the old rows.
                oTABLA_IMPUESTOS_VENTAS_OTROS.DELETE(TRA, Codigo)
            End If

            'grabamos el FORMULA
            oTABLA_IMPUESTOS_VENTAS_OTROS.INSERT(TRA, Codigo, Me.txtFormula_porciva.Text, Me.txtFormula_base.Text, Me.txtFormula_alicuota.Text, Me.txtFormula_importe.Text, Me.txtFormula_incluir.Text, dtbCONDICION_IVA, dtbCONDICION_IIBB)

            ' Commit is the last database step, so the header and formula writes become visible
            ' together, after all of them have succeeded.
            TRA.Commit()
        End Using
        ' These messages appear only after the commit and the disposal of the connection.
        oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > PARAMETROS > PERCEPCIONES Y OTROS TRIBUTOS")
        oMessageBox.MostrarInformacion("Recuerde que para que los comprobantes incluyan el tributo es necesario actualizar cada punto de venta.", "ARCHIVOS > PARAMETROS > PERCEPCIONES Y OTROS TRIBUTOS")

        ' Returns the saved code to the caller, which matters on insert, where PARAMETRO_CODIGO
        ' was 0, and clears the cancelled flag before hiding.
        Me.PARAMETRO_CODIGO = Codigo
        Me.cancelado = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The code and regime boxes pass solo_numeros to the shared KeyPressed routine; the
    ''' description, formula and municipal boxes call it with its default mode.
    ''' </summary>
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.solo_numeros)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtFormula_alicuota_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula_alicuota.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtFormula_base_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula_base.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtFormula_porciva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula_porciva.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtFormula_importe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFormula_importe.KeyPress
        KeyPressed(e)
    End Sub

    ''' <summary>
    ''' This and the other validate buttons confirm success only; on failure the validator has
    ''' already shown the compiler errors.
    ''' </summary>
    Private Sub cmdValida_base_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValida_base.Click
        If Valida_base() Then
            MessageBox.Show("La fórmula esta correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cmdValidar_alicuota_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdValidar_alicuota.Click
        If Valida_alicuota() Then
            MessageBox.Show("La fórmula esta correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmdValidar_importe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdValidar_importe.Click
        If Valida_importe() Then
            MessageBox.Show("La fórmula esta correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmdValidar_incluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdValidar_incluir.Click
        If Valida_incluir() Then
            MessageBox.Show("La fórmula esta correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Shares one pattern with the other four validators. It calls IniciaCompilador, then
    ''' GeneraClaseImpuestoDinamica with the formula under test in its own slot and placeholders
    ''' ("0" for numbers, "False" for the boolean slot) elsewhere, and then CompilarCodigoDinamico.
    ''' The three calls run in this order each time, on shared oImpuestos state.
    ''' </summary>
    Private Function Valida_porciva() As Boolean
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        ' The PORCIVA text goes in the third argument, and this is the only validator that passes
        ' 1 instead of 0 in the eighth argument.
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GeneraClaseImpuestoDinamica(0,
      "",
      txtFormula_porciva.Text,
      "0",
      "0",
      "0",
      "False",
        1,
      Short.MinValue,
      "",
       "")
        ' When compilation fails, the text accumulated in sbErroresCompilacion is added to the
        ' message, so the user sees the compiler's own errors.
        If Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico = False Then
            MessageBox.Show("La fórmula PORCIVA está incorrecta." & vbNewLine & vbNewLine & Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' The base formula takes the same third argument slot as PORCIVA, with 0 in the eighth
    ''' argument.
    ''' </summary>
    Private Function Valida_base() As Boolean
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GeneraClaseImpuestoDinamica(0,
       "",
       txtFormula_base.Text,
       "0",
       "0",
       "0",
       "False",
       0,
       Short.MinValue,
       "",
       "")
        If Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico = False Then
            MessageBox.Show("La fórmula BASE está incorrecta." & vbNewLine & vbNewLine & Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else

            Return True
        End If


    End Function

    ''' <summary>
    ''' The alicuota formula goes in the fifth argument; the third, fourth and sixth get "0", and
    ''' the boolean slot gets "False".
    ''' </summary>
    Private Function Valida_alicuota() As Boolean
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        ' The argument order is positional, so moving a formula into a different slot would
        ' compile it as a different part of the generated class.
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GeneraClaseImpuestoDinamica(0,
            "",
            "0",
            "0",
            txtFormula_alicuota.Text,
            "0",
            "False",
            0,
            Short.MinValue,
            "",
       "")

        If Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico = False Then
            MessageBox.Show("La fórmula ALICUOTA está incorrecta." & vbNewLine & vbNewLine & Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else

            Return True
        End If

    End Function

    ''' <summary>
    ''' The importe formula goes in the sixth argument, with "0" in the other numeric slots.
    ''' </summary>
    Private Function Valida_importe() As Boolean
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GeneraClaseImpuestoDinamica(0,
           "",
           "0",
           "0",
           "0",
           txtFormula_importe.Text,
           "False",
           0,
           Short.MinValue,
           "",
       "")
        If Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico = False Then
            MessageBox.Show("La fórmula IMPORTE está incorrecta." & vbNewLine & vbNewLine & Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If



    End Function
    ''' <summary>
    ''' The incluir formula takes the seventh argument, the slot the other validators fill with
    ''' "False", so it is compiled where a boolean expression is expected.
    ''' </summary>
    Private Function Valida_incluir() As Boolean
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        Call Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GeneraClaseImpuestoDinamica(0,
           "",
           "0",
           "0",
           "0",
           "0",
           txtFormula_incluir.Text,
           0,
           Short.MinValue,
           "",
       "")
        If Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico = False Then
            MessageBox.Show("La fórmula INCLUIR está incorrecta." & vbNewLine & vbNewLine & Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Trims leading and trailing spaces when the box loses focus, so the value saved is the
    ''' trimmed text as long as focus has left the box.
    ''' </summary>
    Private Sub txtDescripcion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub

    ''' <summary>
    ''' The tax-type combo passes enum value 0 to KeyPressed instead of a named member.
    ''' </summary>
    Private Sub txtTipo_impuesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_impuesto.KeyPress
        KeyPressed(e, CType(0, KeyPressedENUM))
    End Sub

    ''' <summary>
    ''' Enables only the input that fits the chosen type. Type 1 enables PORCIVA; type 2 enables the
    ''' province combo; type 3 enables the municipal text. Types 2 and 3 also reset PORCIVA to
    ''' "0.00". Any other value leaves the controls as they are.
    ''' </summary>
    Private Sub txtTipo_impuesto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_impuesto.SelectedIndexChanged
        ' The guard covers the moments when nothing is selected, such as during data binding in
        ' the constructor or after SelectedIndex is set to -1.
        If txtTipo_impuesto.SelectedValue Is Nothing = True Then Exit Sub
        Select Case CByte(txtTipo_impuesto.SelectedValue)
            Case 1
                txtCodigo_jurisdiccion_iibb.Enabled = False
                txtJurisdiccion_municipal.Enabled = False
                txtFormula_porciva.Enabled = True
            ' Disabling a control does not clear a value already chosen in it; that value is still
            ' passed to INSERT or UPDATE.
            Case 2
                txtCodigo_jurisdiccion_iibb.Enabled = True
                txtJurisdiccion_municipal.Enabled = False
                txtFormula_porciva.Enabled = False
                txtFormula_porciva.Text = "0.00"
            Case 3
                txtCodigo_jurisdiccion_iibb.Enabled = False
                txtJurisdiccion_municipal.Enabled = True
                txtFormula_porciva.Enabled = False
                txtFormula_porciva.Text = "0.00"
        End Select
    End Sub
    Private Sub txtFormula_incluir_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFormula_incluir.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtJurisdiccion_municipal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtJurisdiccion_municipal.KeyPress
        KeyPressed(e)
    End Sub

    ''' <summary>
    ''' The five function buttons share one pattern. Each opens the function picker for
    ''' CONST_FUNCIONES_IMPUESTOS as a modal dialog, and if a function was chosen it replaces the
    ''' whole text of one formula box.
    ''' </summary>
    Private Sub cmdFuncionesBase_Click(sender As Object, e As EventArgs) Handles cmdFuncionesBase.Click
        ' This takes VB's default form instance. Disposing it below means the next access to
        ' frmBuscarFuncion gets a fresh instance with no leftover selection.
        Dim frmBuscar As frmBuscarFuncion = frmBuscarFuncion
        frmBuscar.parametro_modulo = Fenix_Datos_GT.mTiposGeneral.CONST_FUNCIONES_IMPUESTOS
        frmBuscar.ShowDialog()
        ' An empty funcion means nothing was picked, so the existing formula text is kept.
        If frmBuscar.funcion <> "" Then
            Me.txtFormula_base.Text = frmBuscar.funcion
        End If
        ' The picker is shown with ShowDialog, so it is disposed explicitly after its result has
        ' been read.
        frmBuscar.Dispose()
        frmBuscar = Nothing

    End Sub

    Private Sub cmdFuncionesAlic_Click(sender As Object, e As EventArgs) Handles cmdFuncionesAlic.Click
        Dim frmBuscar As frmBuscarFuncion = frmBuscarFuncion
        frmBuscar.parametro_modulo = Fenix_Datos_GT.mTiposGeneral.CONST_FUNCIONES_IMPUESTOS
        frmBuscar.ShowDialog()
        If frmBuscar.funcion <> "" Then
            Me.txtFormula_alicuota.Text = frmBuscar.funcion
        End If
        frmBuscar.Dispose()
        frmBuscar = Nothing
    End Sub

    Private Sub cmdFuncionesImporte_Click(sender As Object, e As EventArgs) Handles cmdFuncionesImporte.Click
        Dim frmBuscar As frmBuscarFuncion = frmBuscarFuncion
        frmBuscar.parametro_modulo = Fenix_Datos_GT.mTiposGeneral.CONST_FUNCIONES_IMPUESTOS
        frmBuscar.ShowDialog()
        If frmBuscar.funcion <> "" Then
            Me.txtFormula_importe.Text = frmBuscar.funcion
        End If
        frmBuscar.Dispose()
        frmBuscar = Nothing
    End Sub

    Private Sub cmdFuncionesIncluir_Click(sender As Object, e As EventArgs) Handles cmdFuncionesIncluir.Click
        Dim frmBuscar As frmBuscarFuncion = frmBuscarFuncion
        frmBuscar.parametro_modulo = Fenix_Datos_GT.mTiposGeneral.CONST_FUNCIONES_IMPUESTOS
        frmBuscar.ShowDialog()
        If frmBuscar.funcion <> "" Then
            Me.txtFormula_incluir.Text = frmBuscar.funcion
        End If
        frmBuscar.Dispose()
        frmBuscar = Nothing
    End Sub

    Private Sub cmdFuncionesPorciva_Click(sender As Object, e As EventArgs) Handles cmdFuncionesPorciva.Click
        Dim frmBuscar As frmBuscarFuncion = frmBuscarFuncion
        frmBuscar.parametro_modulo = Fenix_Datos_GT.mTiposGeneral.CONST_FUNCIONES_IMPUESTOS
        frmBuscar.ShowDialog()
        If frmBuscar.funcion <> "" Then
            Me.txtFormula_porciva.Text = frmBuscar.funcion
        End If
        frmBuscar.Dispose()
        frmBuscar = Nothing
    End Sub

    Private Sub cmdValida_porciva_Click(sender As Object, e As EventArgs) Handles cmdValida_porciva.Click
        If Valida_porciva() Then
            MessageBox.Show("La fórmula esta correcta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


    Private Sub txtTipo_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, CType(0, KeyPressedENUM))
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets typing replace the whole code instead of adding to it.
    ''' </summary>
    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_regimen_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_regimen.GotFocus
        txtCodigo_regimen.SelectAll()
    End Sub

    ''' <summary>
    ''' The regime code accepts digits only, like the main code, but it is saved as text and is
    ''' never parsed.
    ''' </summary>
    Private Sub txtCodigo_regimen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_regimen.KeyPress
        KeyPressed(e, KeyPressedENUM.solo_numeros)
    End Sub
End Class
