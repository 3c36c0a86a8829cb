' On load, the saved server settings are put back into the form, but only when a server name is
' stored. Accept requires a server and a database name, asks oSQLServerManagement whether the
' database exists, and then points the session at it through mDB.ParametrosConexionBaseDatos and
' opens a test connection. The fields are copied to oConfiguracionLocal and saved only after all
' of that succeeds.
Imports Fenix_Datos_GT
Imports ZenlaNix

''' <summary>
''' Points this station at a database that already exists on a SQL Server. The settings are saved
''' in the local configuration only after the database was found and a connection opened; the
''' caller reads cancelado after ShowDialog, so the form hides rather than closes.
''' </summary>
Public Class frmBase_datos_buscar

    Public cancelado As Boolean = True

    Private Sub frmBase_datos_buscar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the server name is tested; if it is empty, all five boxes stay blank.
        If oConfiguracionLocal.SERVIDOR_SQLSERVER <> "" Then
            txtNombreServidor.Text = oConfiguracionLocal.SERVIDOR_SQLSERVER
            txtNombreInstancia.Text = oConfiguracionLocal.INSTANCIA_SQLSERVER
            txtLogin_name.Text = oConfiguracionLocal.LOGIN_NAME_SQLSERVER
            txtPassword.Text = oConfiguracionLocal.PASSWORD_SQLSERVER
            txtNombre_base_datos.Text = oConfiguracionLocal.NOMBRE_BASE_DATOS
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' The instance, login and password may be left empty; only the server and the database
        ' name are required.
        If txtNombreServidor.Text = "" Then
            MessageBox.Show("Por favor indique el nombre del Servidor SQL Server.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If txtNombre_base_datos.Text = "" Then
            MessageBox.Show("Por favor indique el nombre de la base de datos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            ' The existence check runs before any session setting changes, so a missing database
            ' leaves mDB untouched.
            If Not oSQLServerManagement.EXISTE_DATABASE(txtNombreServidor.Text, txtNombreInstancia.Text, txtNombre_base_datos.Text, txtLogin_name.Text, txtPassword.Text) Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("La base de datos " & txtNombre_base_datos.Text & " no existe en el servidor que ha indicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            ' This must come before the open, because the connection string below is built from
            ' these values. If the open then fails, mDB keeps them but oConfiguracionLocal is not
            ' updated.
            mDB.ParametrosConexionBaseDatos(txtNombreServidor.Text, txtNombreInstancia.Text, txtLogin_name.Text, txtPassword.Text, txtNombre_base_datos.Text)
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo conectar a la base de datos.", "Buscar base de datos.", ex, "Verifique el servidor, el usuario y la contraseña.")
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        oConfiguracionLocal.SERVIDOR_SQLSERVER = txtNombreServidor.Text
        oConfiguracionLocal.INSTANCIA_SQLSERVER = txtNombreInstancia.Text
        oConfiguracionLocal.LOGIN_NAME_SQLSERVER = txtLogin_name.Text
        oConfiguracionLocal.PASSWORD_SQLSERVER = txtPassword.Text
        oConfiguracionLocal.NOMBRE_BASE_DATOS = txtNombre_base_datos.Text
        ' Grabar is called once, after all five values are set.
        oConfiguracionLocal.Grabar()

        cancelado = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

End Class
