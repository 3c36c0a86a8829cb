' Lets the user create or edit a seller record. The constructor fills the user list and the
' sales-profile list from the database. When the form loads, it reads an existing seller if the
' caller set numero to a nonzero value between construction and showing the form. cmdGrabar checks
' the inputs, then inserts or updates the seller inside one transaction. Afterwards the caller
' reads cancelado, which becomes False only after a successful save.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oGT_META_DATOS
Public Class frmArchivos_vendedores_grabar
    ''' <summary>
    ''' Zero means a new seller. Any other value is the key of the seller being edited, and it is
    ''' the key used by the update and by the user-link check.
    ''' </summary>
    Public numero As Integer = 0
    ''' <summary>
    ''' Starts True, so leaving the form any way other than a successful save reports that nothing
    ''' changed.
    ''' </summary>
    Public cancelado As Boolean = True


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            Using oDA As New SqlDataAdapter("SELECT * FROM SEGURIDAD_USUARIOS ORDER BY USUARIO", oConn)
                Dim oDT As New DataTable
                oDA.Fill(oDT)
                txtNombre_usuario.DataSource = oDT
                txtNombre_usuario.DisplayMember = "USUARIO"
                txtNombre_usuario.ValueMember = "USUARIO"
                ' Starts with no user selected, so an empty user name means the seller is not
                ' linked to a login.
                txtNombre_usuario.SelectedIndex = -1
            End Using
            Using oDAPV As New SqlDataAdapter("SELECT * FROM TABLA_PERFILES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY DESCRIPCION", oConn)
                oDAPV.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Dim oDTPV As New DataTable
                oDAPV.Fill(oDTPV)
                ' Adds a blank row so the profile can be left empty. Its null DESCRIPCION sorts
                ' ahead of the named profiles, so index 0 selects it.
                oDTPV.Rows.Add(oDTPV.NewRow)
                Dim bs As New BindingSource
                bs.DataSource = oDTPV
                bs.Sort = "DESCRIPCION"
                txtRegistro_perfil_venta.DataSource = bs
                txtRegistro_perfil_venta.DisplayMember = "DESCRIPCION"
                ' SelectedValue is the numeric REGISTRO key, or DBNull for the blank row; the save
                ' logic relies on this.
                txtRegistro_perfil_venta.ValueMember = "REGISTRO" 'AGREGADO PARA QUE TRAIGA EL VALOR NUMERICO
                txtRegistro_perfil_venta.SelectedIndex = 0
            End Using
        End Using

        If SELECT_NUMERO_LOCAL() <> 0 Then
            AyudaToolStripStatusLabel2.Visible = True
        Else
            AyudaToolStripStatusLabel2.Visible = False
        End If


    End Sub

    Private Sub frmArchivosClientes2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If numero <> 0 Then
            Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConn.Open()
                Using oCmmd As New SqlCommand("SELECT * FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", oConn)
                    oCmmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oCmmd.Parameters.AddWithValue("@NUMERO", numero)
                    Dim oDR As SqlDataReader = oCmmd.ExecuteReader
                    oDR.Read()
                    txtNombre.Text = oDR.Item("NOMBRE").ToString
                    txtNombre_usuario.Text = oDR.Item("nombre_usuario").ToString
                    ' The stored profile key selects the matching entry through ValueMember
                    ' REGISTRO.
                    txtRegistro_perfil_venta.SelectedValue = oDR.Item("registro_perfil_ventas")

                    chkActivo.Checked = oDR.Item("activo")
                    oDR.Close()
                End Using
            End Using
        End If
    End Sub

    Private Sub frmArchivos_vendedores2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Key code 123 is F12, which acts as a shortcut for the save button.
        If e.KeyCode = 123 Then cmdGrabar_Click(sender, e)
    End Sub
    Private Sub txtNumero_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero.GotFocus
        txtNumero.SelectAll()

    End Sub
    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.IsLetterOrDigitOrLeftRightOrBackOrDelete)
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, KeyPressedENUM.IsDigit)
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' The checks run in order. Each failure shows a message, moves focus to the offending control
    ''' and stops before any database write.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click
        Dim numero_vendedor As Integer
        If Not Integer.TryParse(txtNumero.Text, numero_vendedor) Then
            MessageBox.Show("Número de vendedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Return
        End If

        If txtNombre.Text.Trim = "" Then
            MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Return
        End If

        ' Text that matches no entry in the user list leaves SelectedValue as Nothing.
        If txtNombre_usuario.Text <> "" AndAlso txtNombre_usuario.SelectedValue Is Nothing Then
            MessageBox.Show("Falta el nombre de usuario.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_usuario.Focus()
            Return
        End If

        If txtNombre_usuario.Text <> "" AndAlso Not oSEGURIDAD_USUARIOS.EXISTE_SEGURIDAD_USUARIOS(txtNombre_usuario.Text) Then
            MessageBox.Show("Nombre de usuario inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_usuario.Focus()
            Return
        End If

        'si numero es nuevo validamos si existe
        If numero = 0 AndAlso oTABLA_VENDEDORES.EXISTE(numero_vendedor) Then
            MessageBox.Show("El número de vendedor existente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Return
        End If

        ' Rejects a user already linked to a seller whose number differs from numero. Editing
        ' seller 5 with a user linked to 5 passes, but a user linked to 7 is rejected. For a new
        ' seller numero is 0, so any existing link is rejected. Because And does not
        ' short-circuit, SELECT_NUMERO runs even when EXISTE_USUARIO is False.
        If txtNombre_usuario.Text <> "" AndAlso (oTABLA_VENDEDORES.EXISTE_USUARIO(txtNombre_usuario.Text) And oTABLA_VENDEDORES.SELECT_NUMERO(txtNombre_usuario.Text) <> numero) Then
            MessageBox.Show("Otro vendedor está vinculado con el usuario.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_usuario.Focus()
            Return
        End If

        If Not chkActivo.Checked Then
            ' No is the default button, so pressing Enter keeps the seller active by cancelling
            ' the save.
            If MessageBox.Show("Marcó el registro como No activo. No aparecerán entre las opciones cuando realice ventas o remitos." & vbCrLf & vbCrLf & "Está seguro ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Dim registro_perfil_venta As Integer
        ' When the blank profile row is selected, Integer.MinValue is passed instead of a profile
        ' key.
        If txtRegistro_perfil_venta.SelectedValue IsNot DBNull.Value Then registro_perfil_venta = txtRegistro_perfil_venta.SelectedValue Else registro_perfil_venta = Integer.MinValue
        Using oConn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            Dim oTrans = oConn.BeginTransaction
            ' A new seller is stored under the number typed by the user. An edit updates by the
            ' original numero, so on edit the typed number is only checked for being an integer.
            If numero = 0 Then oTABLA_VENDEDORES.INSERT(oTrans, numero_vendedor, txtNombre.Text, txtNombre_usuario.Text, registro_perfil_venta, chkActivo.Checked)
            If numero <> 0 Then oTABLA_VENDEDORES.UPDATE(oTrans, numero, txtNombre.Text, txtNombre_usuario.Text, registro_perfil_venta, chkActivo.Checked)

            ' The commit is reached only if the insert or update did not throw. Leaving the Using
            ' block without it discards the work.
            oTrans.Commit()
        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        cancelado = False 'se reutiliza cancelado para informar si hubo operaciones
        ' The form is hidden rather than closed. cancelado = False tells the caller a record was
        ' written.
        Me.Hide()
    End Sub

    Private Sub txtNombre_LostFocus(sender As Object, e As EventArgs) Handles txtNombre.LostFocus
        ' Trims on leaving the field, so the blank-name check and the saved name both see trimmed
        ' text.
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

    Private Sub txtNombre_usuario_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre_usuario.KeyPress
        KeyPressed(e, KeyPressedENUM.IsLetterOrDigitOrLeftRightOrBackOrDelete)
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtRegistro_perfil_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRegistro_perfil_venta.KeyPress
        ' Only letters are let through while typing in the profile list.
        KeyPressed(e, KeyPressedENUM.IsLetter)
    End Sub

    Private Sub chkActivo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles chkActivo.KeyPress
        ' Same letter-only filter on the active checkbox.
        KeyPressed(e, KeyPressedENUM.IsLetter)
    End Sub
End Class
