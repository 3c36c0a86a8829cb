' Creates or edits one expense concept record. The constructor binds the two IVA combo boxes to
' their lookup tables. Load runs only when the caller has set codigo; it reads that row, fills the
' fields and locks the code box. cmdGrabar_Click, also reached with F12, validates the input, then
' inserts or updates inside a transaction, choosing by whether the code box is enabled. On success
' it clears cancelado and hides the form, and the lookup buttons and LostFocus handlers keep the
' account descriptions in step with the codes.
Imports Fenix_Datos_GT.oTABLA_CONCEPTOS_GASTOS
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient

Public Class frmArchivos_compras_conceptos_gastos_grabar
    ''' <summary>
    ''' Stays True unless a save commits. Hide is used instead of Close, so the caller can still
    ''' read it afterwards.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Empty means a new record, and any other value is the code of the record to edit. It must be
    ''' set before the form loads, because Load and the duplicate check in cmdGrabar_Click both read
    ''' it.
    ''' </summary>
    Public codigo As String = ""

    Public Sub New()
        InitializeComponent()
        ' One connection serves both lookup fills and is closed when the block ends.
        Using conexion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            conexion.Open()
            'TIPOS PORCENTAJE
            Using adaptador As New SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA ORDER BY TIPO", conexion)
                Dim dt As New DataTable()
                adaptador.Fill(dt)
                Me.txtTipo_porcentaje_iva.DisplayMember = "DESCRIPCION"
                ' With ValueMember set to TIPO, SelectedValue returns the TIPO column, which
                ' cmdGrabar_Click converts to Byte for the percentage type and to Short for the
                ' credit type.
                Me.txtTipo_porcentaje_iva.ValueMember = "TIPO"
                Me.txtTipo_porcentaje_iva.DataSource = dt
            End Using
            'TIPOS CREDITO FISCAL
            Using adaptador As New SqlDataAdapter("SELECT * FROM TIPOS_CREDITO_FISCAL_IVA ORDER BY TIPO", conexion)
                Dim dt As New DataTable()
                adaptador.Fill(dt)
                Me.txtTipo_credito_fiscal_iva.DisplayMember = "DESCRIPCION"
                Me.txtTipo_credito_fiscal_iva.ValueMember = "TIPO"
                Me.txtTipo_credito_fiscal_iva.DataSource = dt
            End Using

        End Using
    End Sub

    Private Sub frmArchivos_compras_conceptos_gastos2_KeyDown(ByVal sender As Object, _
                                         ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation and save path as the button.
        If e.KeyCode = System.Windows.Forms.Keys.F12 Then
            Call cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivosItemsGasto2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.codigo <> "" Then
            Using conexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())
                conexion.Open()
                Using comando As New SqlCommand("SELECT * FROM TABLA_CONCEPTOS_GASTOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CODIGO = @CODIGO", conexion)
                    comando.Parameters.AddWithValue("@CODIGO", codigo)
                    Using dr As SqlDataReader = comando.ExecuteReader()
                        ' Only the first row is read, since the query matches the current
                        ' REGISTRO_CUIT and a single code.
                        dr.Read()
                        Me.txtCodigo.Enabled = False
                        Me.txtCodigo.Text = dr("codigo").ToString
                        Me.txtDescripcion.Text = dr("descripcion").ToString
                        Me.txtUnidad_medida.Text = dr("unidad_medida").ToString
                        ' The stored type values are matched against the TIPO column of each combo
                        ' box to select the item.
                        Me.txtTipo_porcentaje_iva.SelectedValue = dr("TIPO_PORCENTAJE_IVA")
                        Me.txtTipo_credito_fiscal_iva.SelectedValue = dr("tipo_credito_fiscal_iva")

                        'IMPUTACION
                        If oTABLA_CUENTAS_CONTABLES.EXISTE(dr("CODIGO_IMPUTACION").ToString()) Then
                            Me.txtCodigo_imputacion.Text = dr("CODIGO_IMPUTACION").ToString()
                            Me.txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(dr("CODIGO_IMPUTACION").ToString())
                        End If
                        'CUENTA DE COSTOS
                        If Not dr("REGISTRO_CUENTA_COSTO") Is DBNull.Value Then
                            txtCodigo_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(CInt(dr("REGISTRO_CUENTA_COSTO")))
                            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(CInt(dr("REGISTRO_CUENTA_COSTO")))
                        Else
                            txtCodigo_cuenta_costos.Text = ""
                        End If

                        dr.Close()
                        ' The disabled code box is what later tells cmdGrabar_Click to UPDATE
                        ' instead of INSERT.
                        Me.txtCodigo.Enabled = False
                    End Using
                End Using
            End Using

        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        Me.txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.TEXTO)
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        Me.txtCodigo.Text = Me.txtCodigo.Text.Trim
    End Sub

    Private Sub txtDescripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Enter is marked as handled in the description box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.MEMO)
    End Sub

    Private Sub txtDescripcion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.LostFocus
        Me.txtDescripcion.Text = Me.txtDescripcion.Text.Trim()
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, focusing the offending
    ''' control. The database is touched only after all of them pass.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        'COMPROBACIONES
        'CODIGO
        Dim codigo As Long
        ' The code must parse as a Long, but the text itself is what gets saved. For example, "A1"
        ' is rejected, while "0012" passes and is stored as "0012".
        If Not Long.TryParse(Me.txtCodigo.Text, codigo) Then
            MessageBox.Show("Código incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtCodigo.Focus()
            Exit Sub
        End If

        'DESCRIPCION
        If Me.txtDescripcion.Text = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtDescripcion.Focus()
            Exit Sub
        End If
        'EXISTE DUPLICADO
        If Me.codigo = "" Then
            If oTABLA_CONCEPTOS_GASTOS.EXISTE(Me.txtCodigo.Text) Then
                MessageBox.Show("Registro duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCodigo.Focus()
                Exit Sub
            End If
        End If

        'TIPO DE PORCENTAJE DE IVA
        If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el pocentaje de IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_porcentaje_iva.Focus()
            Exit Sub
        End If

        'CREDITO FISCAL
        If Me.txtTipo_credito_fiscal_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de crédito fiscal IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtTipo_credito_fiscal_iva.Focus()
            Exit Sub
        End If

        'CUENTA DE COSTOS
        If txtCodigo_cuenta_costos.Text <> "" And Not oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) Then
            TabControl1.SelectedIndex = 2
            oMessageBox.MostrarError("Código de cuenta de costos inexistente.", "ARCHIVOS > CONCEPTOS DE GASTOS > Grabar", "", Nothing)
            txtCodigo_cuenta_costos.Focus()
            Exit Sub
        End If
        ' A cost account that exists must also be imputable, checked through its register number.
        If txtCodigo_cuenta_costos.Text <> "" AndAlso Not oTABLA_CUENTAS_COSTOS.SELECT_IMPUTABLE(oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)) Then
            TabControl1.SelectedIndex = 2
            oMessageBox.MostrarError("La cuenta no es imputable.", "ARCHIVOS > CONCEPTOS DE GASTOS > Grabar", "", Nothing)
            txtCodigo_cuenta_costos.Focus()
            Exit Sub
        End If
        Dim registro_cuenta_costos As Integer
        ' An empty cost account box is sent as Integer.MinValue, otherwise the register number of
        ' the typed code is sent.
        If txtCodigo_cuenta_costos.Text <> "" Then
            registro_cuenta_costos = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)
        Else
            registro_cuenta_costos = Integer.MinValue
        End If

        Using conexion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            conexion.Open()
            Dim mTransaccion As SqlTransaction
            ' INSERT or UPDATE runs inside this transaction. If either throws, Commit is skipped
            ' and disposing the connection rolls the work back.
            mTransaccion = conexion.BeginTransaction()

            If txtCodigo.Enabled = True Then
                ' INSERT is called unqualified through the Imports of oTABLA_CONCEPTOS_GASTOS.
                INSERT(mTransaccion, Me.txtCodigo.Text, Me.txtDescripcion.Text, Me.txtUnidad_medida.Text, CByte(Me.txtTipo_porcentaje_iva.SelectedValue), CShort(Me.txtTipo_credito_fiscal_iva.SelectedValue), Me.txtCodigo_imputacion.Text, registro_cuenta_costos)
            Else
                oTABLA_CONCEPTOS_GASTOS.UPDATE(mTransaccion, Me.txtCodigo.Text, Me.txtDescripcion.Text, Me.txtUnidad_medida.Text, CByte(Me.txtTipo_porcentaje_iva.SelectedValue), CShort(Me.txtTipo_credito_fiscal_iva.SelectedValue), Me.txtCodigo_imputacion.Text, registro_cuenta_costos)
            End If
            mTransaccion.Commit()
        End Using
        ' Reached only after Commit returns, so cancelado is False only when the row has been
        ' saved.
        cancelado = False
        Me.Hide()

    End Sub

    Private Sub txtDescripcion_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescripcion.TextChanged
        ' Shows the current length against 255. For example, 12 characters display "12 de 255",
        ' but nothing here stops longer text.
        txtLongitud_descripcion.Text = txtDescripcion.Text.Length & " de 255"
    End Sub

    Private Sub txtTipo_porcentaje_iva_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_porcentaje_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.LISTA_COMBO)
    End Sub

    Private Sub txtTipo_credito_fiscal_iva_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_credito_fiscal_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.LISTA_COMBO)
    End Sub

    Private Sub txtUnidad_medida_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtUnidad_medida.GotFocus
        txtUnidad_medida.SelectAll()
    End Sub

    Private Sub txtUnidad_medida_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidad_medida.KeyPress
        KeyPressed(e, KeyPressedENUM.MEMO)
    End Sub

    Private Sub txtCodigo_imputacion_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_imputacion.GotFocus
        txtCodigo_imputacion.SelectAll()
    End Sub

    Private Sub txtCodigo_imputacion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_imputacion.KeyPress
        KeyPressed(e, KeyPressedENUM.LISTA_COMBO)
    End Sub

    Private Sub cmdBuscarCuentaCostos_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCuentaCostos.Click
        ' The search returns the chosen code, or an empty string when nothing is chosen.
        Dim codigo As String = oBuscar_cuenta_costo.Buscar()

        'si no se selecciona el código debe ser que se cancela. Entonces vacío la descripcion.
        If codigo = "" Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If

        'por las dudas comprueba que sea una cuenta existente. No puede ser incorrecta
        If Not oTABLA_CUENTAS_COSTOS.EXISTE(codigo) Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If

        'escribo el resultado en el textbox de codigo y obtengo la descripcion
        txtCodigo_cuenta_costos.Text = codigo
        Dim registro As Integer = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)
        txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(registro)

        txtCodigo_cuenta_costos.Focus()
        ' Moving focus off the code box also fires its LostFocus handler, which trims the code and
        ' refreshes the description again.
        SendKeys.Send("{TAB}") 'para que me salga el mensaje de cuenta correcta
    End Sub

    Private Sub txtCodigo_cuenta_costos_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_cuenta_costos.GotFocus
        txtCodigo_cuenta_costos.SelectAll()
    End Sub

    ''' <summary>
    ''' An unknown code is left in the box with an empty description, and cmdGrabar_Click later
    ''' rejects it.
    ''' </summary>
    Private Sub txtCodigo_cuenta_costos_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_cuenta_costos.LostFocus
        txtCodigo_cuenta_costos.Text = txtCodigo_cuenta_costos.Text.Trim
        If Not oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If
        ' Cost accounts are read by register number, so the code is converted first.
        Dim registro As Integer = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)
        txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(registro)
    End Sub

    Private Sub cmdBuscarCodigoCuenta_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCodigoCuenta.Click
        ' The description is cleared first so a cancelled search leaves it empty.
        txtDescripcion_imputacion.Text = ""
        Dim codigo_cuenta As String = oBuscar_cuenta_contable.Buscar()

        If codigo_cuenta = "" Then Exit Sub

        txtCodigo_imputacion.Text = codigo_cuenta
        txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(codigo_cuenta)

        txtCodigo_imputacion.Focus()
        SendKeys.Send("{TAB}") 'para que me salga el mensaje de cuenta correcta
    End Sub

    Private Sub txtCodigo_imputacion_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_imputacion.LostFocus
        ' Accounting accounts are looked up directly by code, unlike cost accounts, which go
        ' through a register number.
        If oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(txtCodigo_imputacion.Text)
        Else
            txtDescripcion_imputacion.Text = ""
        End If
    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_costos.KeyPress
        ' The cost account code box is filtered in NUMERO_ENTERO mode, while the imputation code
        ' box above uses LISTA_COMBO.
        KeyPressed(e, KeyPressedENUM.NUMERO_ENTERO)
    End Sub
End Class
