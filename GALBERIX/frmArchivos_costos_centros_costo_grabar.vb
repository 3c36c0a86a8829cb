' Lets the user enter a new cost center or edit an existing one: its code, description, type,
' superior code and imputable flag. The constructor fills the type combo from TIPOS_CENTRO_COSTO.
' If the caller set REGISTRO before the form loads, Load reads that row into the controls. Grabar
' runs its checks and then hides the form with CANCELADO set to False, and Cancelar hides it with
' CANCELADO True; none of this code writes to the database. Choosing a superior code copies that
' center's description and type and locks the type combo. NIVEL walks the superior chain to
' compute a depth.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Public Class frmArchivos_costos_centros_costo_grabar
    ''' <summary>
    ''' Starts as True, so any close other than a successful Grabar leaves it True. Only
    ''' cmdGrabar_Click, after every check passes, sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Zero means a new cost center. Any other value is the key of an existing row, which Load
    ''' reads and which also skips the duplicate-code check. It must be set before the form's Load
    ''' event runs.
    ''' </summary>
    Public REGISTRO As Integer = 0

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The display text joins the trimmed type number and the description, so TIPO 3 with
        ' DESCRIPCION "PRODUCCION" shows as "3 - PRODUCCION".
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION_TIPO FROM TIPOS_CENTRO_COSTO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs As New BindingSource
            bs.DataSource = dt
            ' Sorting is done on text, so "10 - ..." comes before "2 - ...".
            bs.Sort = "DESCRIPCION_TIPO"
            txtTipo.DataSource = bs

            txtTipo.ValueMember = "TIPO"
            txtTipo.DisplayMember = "DESCRIPCION_TIPO"
            ' Leaves no type selected, so Grabar's SelectedValue check makes the user pick one on
            ' new records.
            txtTipo.SelectedIndex = -1

        End Using
    End Sub

    Private Sub frmSJ_Archivos_cuentas_datos_Load(
    ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles MyBase.Load

        ' A new record has no row to load.
        If REGISTRO = 0 Then Exit Sub

        Using CONEXION As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONEXION.Open()

            Dim CMD_SELECT As String

            CMD_SELECT = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SQL
            ' Restricts the rows to the shared REGISTRO_CUIT value held in mDB and to the
            ' requested key.
            CMD_SELECT &= " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"

            Using COMANDO As New SqlClient.SqlCommand(CMD_SELECT, CONEXION)
                COMANDO.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                COMANDO.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                Dim dr As SqlClient.SqlDataReader
                dr = COMANDO.ExecuteReader()
                dr.Read()

                Dim CODIGO_SUPERIOR As Integer
                ' A null superior becomes Integer.MinValue, the same marker that NIVEL treats as
                ' having no superior.
                If dr("REGISTRO_CODIGO_SUPERIOR") IsNot DBNull.Value Then
                    CODIGO_SUPERIOR = dr("REGISTRO_CODIGO_SUPERIOR")
                Else
                    CODIGO_SUPERIOR = Integer.MinValue
                End If

                txtCodigo.Text = dr("codigo").ToString
                txtDescripcion.Text = dr("descripcion").ToString

                If CODIGO_SUPERIOR <> Integer.MinValue Then
                    ' The superior is stored as a row key, so it is shown as its code through
                    ' SELECT_CODIGO. This is the reverse of the SELECT_REGISTRO lookup used when
                    ' saving.
                    txtCodigo_superior.Text = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_CODIGO(CODIGO_SUPERIOR)
                    txtDescripcion_codigo_superior.Text = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(CODIGO_SUPERIOR)
                Else
                    txtCodigo_superior.Text = ""
                End If
                ' SelectedValue finds an item by equality with the bound TIPO values, so the value
                ' has to be converted to a Byte to match them.
                txtTipo.SelectedValue = CByte(dr("TIPO"))
                chkImputable.Checked = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_IMPUTABLE(REGISTRO)
            End Using
        End Using
    End Sub


    Private Sub txtCodigo_GotFocus(
    ByVal sender As Object,
    ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub
    Private Sub txtCodigo_KeyPress(
    ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        KeyPressed(e, KeyPressedENUM.numberALFANUMERICO)

    End Sub
    Private Sub txtDescripcion_GotFocus(
    ByVal sender As Object,
    ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus

        txtDescripcion.SelectAll()

    End Sub
    Private Sub txtDescripcion_KeyPress(
    ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        KeyPressed(e, KeyPressedENUM.numberALFANUMERICO)

    End Sub
    Private Sub txtCodigo_cuenta_superior_GotFocus(
  ByVal sender As Object,
  ByVal e As System.EventArgs) Handles txtCodigo_superior.GotFocus

        txtCodigo_superior.SelectAll()

    End Sub

    Private Sub txtCodigo_cuenta_superior_KeyPress(
    ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_superior.KeyPress

        KeyPressed(e, KeyPressedENUM.numberALFANUMERICO)

    End Sub
    Private Sub chkImputable_KeyPress(
    ByVal sender As Object,
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkImputable.KeyPress


        KeyPressed(e, KeyPressedENUM.DECIMAL_NEGATIVO)

    End Sub
    Private Sub frmArchivosConvenios_KeyDown(
    ByVal sender As System.Object,
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F12 runs the same checks as the Grabar button. The KeyEventArgs is passed as the
        ' EventArgs, which cmdGrabar_Click does not use.
        If e.KeyCode = Keys.F12 Then cmdGrabar_Click(sender, e)

    End Sub

    Private Sub cmdCancelar_Click(
    ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        ' Hide rather than Close keeps the form and its control values available to the code that
        ' showed it.
        Me.Hide()

    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        ' The checks run in order. The first one that fails shows a message, focuses the offending
        ' control and exits, leaving CANCELADO unchanged.
        If txtCodigo.Text = "" Then
            MessageBox.Show("Código inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        If txtDescripcion.Text = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If

        If txtTipo.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione el tipo de centro de costo.", "ARCHIVOS > COSTOS > CENTROS DE COSTO", "", Nothing)
            txtTipo.Focus()
            Exit Sub
        End If

        If txtCodigo_superior.Text <> "" And Not Fenix_Datos_GT.oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_superior.Text) Then
            MessageBox.Show("Cuenta superior inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_superior.Focus()
            Exit Sub
        End If

        ' The duplicate check applies only to new records, so an edited row can keep its own code.
        If REGISTRO = 0 And Fenix_Datos_GT.oTABLA_CENTROS_COSTO.EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Código duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCodigo.Focus()
            Exit Sub
        End If

        If txtCodigo_superior.Text <> "" Then
            ' The superior is looked up by code to get its key, then its imputable flag. An
            ' imputable center cannot be chosen as a parent.
            If Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_IMPUTABLE(Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_superior.Text)) Then
                oMessageBox.MostrarError("El código superior no puede ser imputable.", "ARCHIVOS > CENTROS DE COSTO > Grabar", "", Nothing)
                txtCodigo_superior.Focus()
                Exit Sub
            End If
        End If

        ' This is an exact text comparison: a superior code of "A1" on a record coded "A1" is
        ' rejected.
        If txtCodigo_superior.Text = txtCodigo.Text Then
            oMessageBox.MostrarError("El código superior no puede ser igual al código del registro.", "ARCHIVOS > CENTROS DE COSTO > Grabar", "", Nothing)
            txtCodigo_superior.Focus()
            Exit Sub
        End If

        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Returns 0 when there is no superior, when the row is not found, or when the row has no
    ''' superior of its own. Otherwise it returns one more than the result for that row's superior.
    ''' Example: with C under B and B under A, NIVEL(key of B) = NIVEL(A) + 1 = 0 + 1 = 1. It runs
    ''' one query per ancestor.
    ''' </summary>
    Function NIVEL(REGISTRO_CODIGO_SUPERIOR As Integer) As Byte
        If REGISTRO_CODIGO_SUPERIOR <> Integer.MinValue Then
            Using CONEXION As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CONEXION.Open()

                Using COMANDO As New SqlClient.SqlCommand(Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CONEXION)
                    COMANDO.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                    COMANDO.Parameters.AddWithValue("@REGISTRO", REGISTRO_CODIGO_SUPERIOR)
                    Dim dr As SqlClient.SqlDataReader
                    dr = COMANDO.ExecuteReader

                    If dr.Read Then
                        If dr("REGISTRO_CODIGO_SUPERIOR") IsNot DBNull.Value Then
                            ' The recursive call opens its own connection, so the reader still
                            ' open at this level does not block the next query.
                            NIVEL = NIVEL(CInt(dr("REGISTRO_CODIGO_SUPERIOR"))) + 1
                        Else
                            NIVEL = 0
                        End If
                    Else
                        NIVEL = 0
                    End If
                    dr.Close()
                End Using
            End Using
        Else
            NIVEL = 0
        End If
    End Function

    ''' <summary>
    ''' A non-empty superior locks the type. If that code exists, its description and type are
    ''' copied in, so a child inherits its parent's type. If the code does not exist, the type stays
    ''' locked and the description is left unchanged. Clearing the field unlocks the type and blanks
    ''' the description.
    ''' </summary>
    Private Sub txtCodigo_cuenta_superior_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_superior.LostFocus
        If txtCodigo_superior.Text <> "" Then
            txtTipo.Enabled = False
            If Fenix_Datos_GT.oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_superior.Text) Then
                Dim REGISTRO_BUSCADO As Integer
                REGISTRO_BUSCADO = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_superior.Text)
                txtDescripcion_codigo_superior.Text = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(REGISTRO_BUSCADO)
                txtTipo.SelectedValue = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_TIPO(REGISTRO_BUSCADO)
            End If
        Else
            txtTipo.Enabled = True
            txtDescripcion_codigo_superior.Text = ""
        End If
    End Sub

    Private Sub cmdBuscarCodigoSuperior_Click(sender As Object, e As EventArgs) Handles cmdBuscarCodigoSuperior.Click
        Dim CODIGO As String
        CODIGO = oBuscar_centro_costo.Buscar()
        ' An empty string from Buscar means nothing was chosen.
        If CODIGO <> "" Then
            txtCodigo_superior.Text = CODIGO
            txtDescripcion_codigo_superior.Text = Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(Fenix_Datos_GT.oTABLA_CENTROS_COSTO.SELECT_REGISTRO(CODIGO))
            txtCodigo_superior.Focus()
            ' Focusing the field and then sending TAB makes it lose focus, which runs the
            ' LostFocus handler and copies the parent's type.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtTipo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo.KeyPress
        KeyPressed(e, KeyPressedENUM.DECIMAL_NEGATIVO)
    End Sub

    Private Sub txtCodigo_superior_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo_superior.TextChanged
        ' The type is locked as soon as any text is typed. It is unlocked only by LostFocus when
        ' the field is empty.
        If txtCodigo_superior.Text <> "" Then
            txtTipo.Enabled = False
        End If
    End Sub
End Class
