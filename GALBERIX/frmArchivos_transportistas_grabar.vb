' Edits one carrier record in TABLA_TRANSPORTISTAS. The constructor fills the province and
' VAT-condition combos from lookup tables. Load then either leaves the form blank for a new record
' or, when the caller has set PARAMETRO_NUMERO beforehand, reads that carrier into the controls
' through Mostrar. cmdGrabar_Click, also reached with F12, checks the fields in a fixed order and
' writes an insert or an update inside a transaction. The caller then reads CANCELADO, which stays
' True unless a save succeeded.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM

Public Class frmArchivos_transportistas_grabar

    ''' <summary>
    ''' Result flag for the caller. Only a completed save sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Number of the carrier to edit; 0 means a new record. It must be set after New and before the
    ''' form loads, because Load reads it to decide whether to call Mostrar.
    ''' </summary>
    Public PARAMETRO_NUMERO As Int64 = 0

    Public Sub New()
        MyBase.New()

        ' El diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' One connection serves both lookup queries and closes when the block ends. The filled
        ' tables stay in memory as the combos' data sources.
        Using tmpCnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            tmpCnn.Open()

            ' Cargar combo de provincias
            Using DA As New SqlClient.SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", tmpCnn)
                Dim DT As New DataTable
                DA.Fill(DT)
                ' The added row has DBNull in CODIGO and NOMBRE. It is the "no province chosen"
                ' option, which cmdGrabar_Click detects by a DBNull SelectedValue.
                Dim row As DataRow = DT.NewRow
                ' Se Agrega una fila en blanco.
                DT.Rows.Add(row)

                Dim bs As New BindingSource
                bs.DataSource = DT
                ' The blank row was appended after the SQL ORDER BY. Sorting the view by NOMBRE
                ' puts that null-named row first, because a DataView ascending sort places nulls
                ' before values, so index 0 in Load selects the blank entry.
                bs.Sort = "NOMBRE"

                txtCodigo_provincia.DataSource = bs
                txtCodigo_provincia.ValueMember = "CODIGO"
                txtCodigo_provincia.DisplayMember = "NOMBRE"
            End Using

            ' Cargar combo de tipos de condiciones de iva
            Using DA As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_EMPRESA ORDER BY TIPO", tmpCnn)
                Dim DT As New DataTable
                DA.Fill(DT)
                txtTipo_condicion_iva.DataSource = DT
                txtTipo_condicion_iva.ValueMember = "TIPO"
                txtTipo_condicion_iva.DisplayMember = "DESCRIPCION"
                ' No VAT condition is preselected, so SelectedValue stays Nothing until the user
                ' picks one, and the save checks for that.
                txtTipo_condicion_iva.SelectedIndex = -1
            End Using
        End Using

    End Sub

    Private Sub frmArchivos_transportistas2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation and write as the Grabar button.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivosTransportistas2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selects the blank province row first; Mostrar may then replace it with the stored
        ' province.
        txtCodigo_provincia.SelectedIndex = 0

        ' Si se ha pasado un parámetro de número, se muestra el transportista.
        If PARAMETRO_NUMERO <> 0 Then
            Mostrar()
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets the user overwrite the field just by typing. The other
    ''' GotFocus handlers repeat this pattern.
    ''' </summary>
    Private Sub txtCP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtDomicilio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDomicilio.GotFocus
        txtDomicilio.SelectAll()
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

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCUIT.GotFocus
        txtCUIT.SelectAll()
    End Sub

    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.KeyPressedEnumInt)
    End Sub


    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtDomicilio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDomicilio.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        ' The number box passes the KeyPressedEnumInt mode to KeyPressed, while most other boxes
        ' use its default.
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.KeyPressedEnumInt)
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCUIT.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtProvincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.KeyPressedEnumInt)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.KeyPressedEnumInt)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Set again even though it starts True, which covers a form shown more than once after an
        ' earlier save.
        CANCELADO = True
        Me.Close()
    End Sub

    Private Sub Mostrar()
        Using tmpCnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            tmpCnn.Open()

            ' The row is matched on both REGISTRO_CUIT and the carrier number.
            Using tmpCom As New SqlClient.SqlCommand("SELECT * FROM TABLA_TRANSPORTISTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", tmpCnn)
                tmpCom.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                tmpCom.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                Dim DR As SqlClient.SqlDataReader = tmpCom.ExecuteReader
                ' Only the first matching row is read, and its columns are copied into the
                ' controls by name.
                DR.Read()

                ' The number shown comes from the parameter, not the row. An update uses
                ' PARAMETRO_NUMERO, so editing this box does not renumber the record.
                txtNumero.Text = PARAMETRO_NUMERO.ToString
                txtNombre.Text = DR("NOMBRE").ToString
                txtCUIT.Text = DR("cuit").ToString
                ' The combos are positioned by value, matching TIPO_CONDICION_IVA and
                ' codigo_provincia against the ValueMember columns loaded in the constructor.
                txtTipo_condicion_iva.SelectedValue = DR("TIPO_CONDICION_IVA")
                txtDomicilio.Text = DR("domicilio").ToString
                txtLocalidad.Text = DR("localidad").ToString
                txtCP.Text = DR("cp").ToString
                txtCodigo_provincia.SelectedValue = DR("codigo_provincia")
                txtTe.Text = DR("te").ToString
                txtMail.Text = DR("mail").ToString

                DR.Close()
            End Using
        End Using
    End Sub

    Private Sub cmdGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        Dim TNumero As Int32
        ' Select Case True runs the first case whose expression is True. The checks therefore
        ' happen in this order, and only the first failing one is reported and focused; Case Else
        ' performs the save. Example: with an empty number and an empty name, TryParse of ""
        ' fails, so only the number message appears.
        Select Case True
            Case Not Int32.TryParse(txtNumero.Text, TNumero)
                ' Control del número.
                MessageBox.Show("Número de transporte incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero.Focus()
            Case txtNombre.Text.Trim = ""
                MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNombre.Focus()
            ' The blank province row yields DBNull.Value rather than Nothing, so the test compares
            ' against DBNull.
            Case txtCodigo_provincia.SelectedValue Is DBNull.Value
                MessageBox.Show("Indique la provincia de residencia del transportista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_provincia.Focus()
            Case txtTipo_condicion_iva.SelectedValue Is Nothing
                Call Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Falta la condición en IVA.", "ARCHIVOS > TRANSPORTISTAS > Grabar", "", Nothing)
                txtTipo_condicion_iva.Focus()
            ' CuitValido decides whether the CUIT text is accepted. A failure stops the save with
            ' a warning.
            Case Not CuitValido(txtCUIT.Text)
                MessageBox.Show("CUIT inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCUIT.Focus()
            ' The duplicate lookup runs only for new records and uses the parsed TNumero. Updates
            ' keep their existing number, so they skip it.
            Case PARAMETRO_NUMERO = 0 AndAlso Fenix_Datos_GT.oTABLA_TRANSPORTISTAS.EXISTE(TNumero)
                MessageBox.Show("Número de transportista duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero.Focus()
            Case Else

                Dim tmpCodigo_provincia As Int16
                If Not txtCodigo_provincia.SelectedValue Is DBNull.Value Then
                    ' SelectedValue holds the CODIGO from the lookup table, converted to Int16 for
                    ' the data layer.
                    tmpCodigo_provincia = CType(txtCodigo_provincia.SelectedValue, Int16)
                Else
                    tmpCodigo_provincia = -32768
                End If

                ' Grabar.
                Using tmpCnn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    ' Both INSERT and UPDATE receive the transaction, so nothing is stored until
                    ' Commit. If either call throws, the connection is disposed with the
                    ' transaction uncommitted, which rolls it back.
                    tmpCnn.Open()

                    ' Crear una transacción.
                    Dim tmpTRN As SqlClient.SqlTransaction = tmpCnn.BeginTransaction

                    ' Con la transacción ...
                    If PARAMETRO_NUMERO = 0 Then
                        ' The VAT value from the combo is converted to Byte and then to the enum
                        ' that the data layer expects.
                        Fenix_Datos_GT.oTABLA_TRANSPORTISTAS.INSERT(tmpTRN, Int32.Parse(txtNumero.Text), txtNombre.Text, txtCUIT.Text, CType(CByte(txtTipo_condicion_iva.SelectedValue), Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM), txtDomicilio.Text, txtLocalidad.Text, txtCP.Text, tmpCodigo_provincia, txtTe.Text, txtMail.Text)
                    Else
                        Fenix_Datos_GT.oTABLA_TRANSPORTISTAS.UPDATE(tmpTRN, CInt(PARAMETRO_NUMERO), txtNombre.Text, txtCUIT.Text, CType(CByte(txtTipo_condicion_iva.SelectedValue), Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM), txtDomicilio.Text, txtLocalidad.Text, txtCP.Text, tmpCodigo_provincia, txtTe.Text, txtMail.Text)
                    End If

                    tmpTRN.Commit()
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Cleared only after Commit has succeeded, so False tells the caller the record
                ' was written. Hide keeps the form instance alive for that read.
                CANCELADO = False
                Me.Hide()
        End Select
    End Sub

    Private Sub txtTe_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTe.GotFocus
        txtTe.SelectAll()
    End Sub

    Private Sub txtTe_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTe.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtMail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMail.GotFocus
        txtMail.SelectAll()
    End Sub

    Private Sub txtMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMail.KeyPress
        Call KeyPressed(e)
    End Sub

    Private Sub txtNombre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus
        ' Trims the name in the box when focus leaves it. The empty-name check in cmdGrabar_Click
        ' trims separately, because F12 can save while this box still has focus.
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

    Private Sub txtTipo_condicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        ' The VAT combo gets the default KeyPressed handling, like most text boxes.
        Call KeyPressed(e)
    End Sub

End Class
