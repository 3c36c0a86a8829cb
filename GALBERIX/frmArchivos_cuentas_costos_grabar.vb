' Dialog for entering or editing one cost account: code, description, optional parent account code
' and the imputable flag. The caller sets REGISTRO (0 for a new account, otherwise the record to
' edit) before showing it; on Load an existing record's fields are read from TABLA_CUENTAS_COSTOS.
' Grabar only validates the entries against the database and then hides the form with CANCELADO
' set to False, while Cancelar hides it with CANCELADO True. The caller then reads the text boxes
' and flag from the hidden form.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_CUENTAS_COSTOS
Imports Fenix_Mensajes_Pantalla

#End Region

Public Class frmArchivos_cuentas_costos_grabar

#Region " WINDOWS "

    Private Sub frmSJ_Archivos_cuentas_datos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' With REGISTRO at 0 nothing is loaded, so a new account starts from the fields as
        ' designed.
        If REGISTRO <> 0 Then

            '///////////////////////////////////////////////////////////////////////
            'cargamos los datos del ingreso
            '///////////////////////////////////////////////////////////////////////
            Using con As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                con.Open()

                Dim SQL As String

                SQL = oTABLA_CUENTAS_COSTOS.SQL & " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND REGISTRO = " & REGISTRO

                Using cmdl As New SqlCommand(SQL, con)

                    Dim rdr As SqlClient.SqlDataReader = cmdl.ExecuteReader

                    ' Only the first row of the result is read; the query is filtered by company
                    ' and record number.
                    rdr.Read()

                    Dim registro_code_superior As Integer

                    If rdr("REGISTRO_CODIGO_SUPERIOR") IsNot DBNull.Value Then

                        registro_code_superior = CInt(rdr("REGISTRO_CODIGO_SUPERIOR"))

                    Else

                        ' Integer.MinValue marks "no parent account", the same marker NIVEL treats
                        ' as level 0.
                        registro_code_superior = Integer.MinValue

                    End If

                    txtCodigo.Text = rdr("codigo").ToString
                    txtDescripcion.Text = rdr("descripcion").ToString

                    ' The parent's code and description are looked up from its record number,
                    ' since the row stores only that number.
                    If registro_code_superior <> Integer.MinValue Then

                        txtCodigo_superior.Text = SELECT_CODIGO(registro_code_superior)
                        txtDescripcion_codigo_superior.Text = SELECT_DESCRIPCION(registro_code_superior)

                    Else

                        txtCodigo_superior.Text = ""

                    End If

                    ' The imputable flag comes from a separate lookup by REGISTRO, not from this
                    ' reader.
                    chkImputable.Checked = oTABLA_CUENTAS_COSTOS.SELECT_IMPUTABLE(REGISTRO)

                End Using

            End Using

        End If

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus

        txtCodigo.SelectAll()

    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress

        KeyPressed(e, KeyPressedENUM.TEXTO_CALCULADORA)

    End Sub

    Private Sub txtDescripcion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus

        txtDescripcion.SelectAll()

    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress

        KeyPressed(e, KeyPressedENUM.TEXTO)

    End Sub

    Private Sub txtCodigo_cuenta_superior_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_superior.GotFocus

        txtCodigo_superior.SelectAll()

    End Sub

    Private Sub txtCodigo_cuenta_superior_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_superior.KeyPress

        KeyPressed(e, KeyPressedENUM.TEXTO_CALCULADORA)

    End Sub

    Private Sub chkImputable_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkImputable.KeyPress

        KeyPressed(e, KeyPressedENUM.TEXTO)

    End Sub

    ''' <summary>
    ''' F12 runs exactly the same validation and save path as the Grabar button.
    ''' </summary>
    Private Sub frmArchivosConvenios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then

            cmdGrabar_Click(sender, e)

        End If

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Hide rather than Close keeps the form and its controls alive for the caller to read.
        CANCELADO = True

        Me.Hide()

    End Sub

    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        ' Each failed check shows a message, focuses the offending field and exits, leaving
        ' CANCELADO at its previous value.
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

        If txtCodigo_superior.Text <> "" And Not (EXISTE(txtCodigo_superior.Text)) Then

            MessageBox.Show("Cuenta superior inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            txtCodigo_superior.Focus()

            Exit Sub

        End If

        ' The duplicate check through EXISTE applies only to new accounts; edits rely on the COUNT
        ' query below, which excludes the record itself.
        If REGISTRO = 0 And EXISTE(txtCodigo.Text) Then

            MessageBox.Show("Código duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            txtCodigo.Focus()

            Exit Sub

        End If

        If txtCodigo_superior.Text <> "" Then

            ' A parent account must not be imputable, so only non-imputable accounts can group
            ' others.
            If oTABLA_CUENTAS_COSTOS.SELECT_IMPUTABLE(oTABLA_CUENTAS_COSTOS.get_REGISTRO(txtCodigo_superior.Text)) Then

                oMessageBox.MostrarError("El código superior no puede ser imputable.", "ARCHIVOS > CUENTAS DE COSTO > Grabar", "", Nothing)

                txtCodigo_superior.Focus()

                Exit Sub

            End If

            ' Rejects an account naming itself as its own parent.
            If txtCodigo_superior.Text = txtCodigo.Text Then

                oMessageBox.MostrarError("El código superior no puede ser igual al código del registro.", "ARCHIVOS > CENTROS DE COSTO > Grabar", "", Nothing)

                txtCodigo_superior.Focus()

                Exit Sub

            End If

        End If

        ' VERIFICAMOS QUE NO EXISTA UN CENTRO DE COSTO CON EL MISMO CÓDIGO

        Using DB As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            DB.Open()

            ' Counts other rows of the same company using this code, excluding the current
            ' REGISTRO. Editing record 15 with code "1.2" gives 0 when only record 15 holds "1.2",
            ' so saving proceeds; for a new record REGISTRO is 0.
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND CODIGO = @CODIGO AND REGISTRO <> " & REGISTRO, DB)

                cmd.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)

                Dim cantidad As Integer = CInt(cmd.ExecuteScalar)
                If cantidad > 0 Then

                    oMessageBox.MostrarError("El código ya está ocupado.", "ARCHIVOS > CENTROS DE COSTO > Grabar", "", Nothing)

                    txtCodigo.Focus()

                    Exit Sub

                End If

            End Using

        End Using

        ' Reached only when every check passed; this is the signal the caller uses to go ahead.
        CANCELADO = False

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Returns the depth of the given record in the account tree by following
    ''' REGISTRO_CUENTA_SUPERIOR recursively. A root (null parent) is 0, its child 1, a grandchild
    ''' 2; Integer.MinValue or an unknown record also gives 0. Each recursive call opens its own
    ''' connection while the outer one is still open, and the Byte result overflows in CByte beyond
    ''' 255 levels.
    ''' </summary>
    Public Function NIVEL(ByVal registro_cuenta_superior As Integer) As Byte

        Dim nivel_ As Byte

        If registro_cuenta_superior <> Integer.MinValue Then

            Using DB As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                DB.Open()

                Using cmd As New SqlClient.SqlCommand("SELECT REGISTRO_CUENTA_SUPERIOR FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", DB)

                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@REGISTRO", registro_cuenta_superior)

                    Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader

                    If rdr.Read Then

                        If rdr(0) IsNot DBNull.Value Then

                            nivel_ = CByte(NIVEL(CInt(rdr(0))) + 1)

                        Else

                            nivel_ = 0

                        End If

                    Else

                        nivel_ = 0

                    End If

                    rdr.Close()

                End Using

            End Using

        Else

            nivel_ = 0

        End If

        Return nivel_

    End Function

    ''' <summary>
    ''' Clears the parent description first so a code that does not exist never keeps a stale
    ''' description.
    ''' </summary>
    Private Sub txtCodigo_cuenta_superior_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_superior.LostFocus

        txtDescripcion_codigo_superior.Text = ""

        If EXISTE(txtCodigo_superior.Text) Then

            Dim registro_cuenta_superior As Integer = oTABLA_CUENTAS_COSTOS.get_REGISTRO(txtCodigo_superior.Text)

            txtDescripcion_codigo_superior.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(registro_cuenta_superior)

        End If

    End Sub

    ''' <summary>
    ''' The search dialog returns the chosen code, or an empty string when nothing was chosen, in
    ''' which case the fields stay unchanged.
    ''' </summary>
    Private Sub cmdBuscarCuentaSuperior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCodigoSuperior.Click

        Dim codigo As String = oBuscar_cuenta_costo.Buscar()

        If codigo <> "" Then

            txtCodigo_superior.Text = codigo
            txtDescripcion_codigo_superior.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(oTABLA_CUENTAS_COSTOS.get_REGISTRO(codigo))
            txtCodigo_superior.Focus()
            ' Sending TAB moves focus past the parent field, which raises its LostFocus and looks
            ' the description up again.
            SendKeys.Send("{TAB}")

        End If

    End Sub

#End Region

#Region "Variables"

    ''' <summary>
    ''' Starts True, so any way of leaving the form other than a successful Grabar counts as
    ''' cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' 0 means a new account; any other value is the record loaded on Load and excluded from the
    ''' code-in-use check.
    ''' </summary>
    Public REGISTRO As Integer = 0

#End Region

End Class
