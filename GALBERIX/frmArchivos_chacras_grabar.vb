' Keeps one row of TABLA_CHACRAS per REGISTRO_CUIT and number, holding a name. The caller sets
' PARAMETRO_NUMERO to 0 for a new row or to an existing number for editing, then shows the form.
' Load fills the name or suggests the next number, and saving validates, refuses a duplicate when
' adding, and writes with INSERT or UPDATE. A successful save leaves the key in PARAMETRO_NUMERO,
' sets CANCELADO to False and hides the form for the caller to inspect.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_chacras_grabar

    ''' <summary>
    ''' Remains True unless the save path reaches its last lines.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ' The record being edited; 0 for a new one. After a save it holds the saved key.
    Public PARAMETRO_NUMERO As Integer = 0

    Private Sub frmArchivos_chacras_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For an existing row the number is disabled, because the UPDATE locates the row by the
        ' number read back from that box.
        If PARAMETRO_NUMERO <> 0 Then
            txtNumero.Text = PARAMETRO_NUMERO.ToString
            txtNumero.Enabled = False
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlCommand("SELECT * FROM TABLA_CHACRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @CLAVE", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CLAVE", PARAMETRO_NUMERO)
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        If dr.Read Then
                            txtNombre.Text = dr("NOMBRE").ToString
                        End If
                    End Using
                End Using
            End Using
        Else
            ' A new record is offered the next free number.
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                ' Next number is one above the highest for this REGISTRO_CUIT, or 1 when none
                ' exist; a highest of 41 gives 42.
                Using cmd As New SqlCommand("SELECT ISNULL(MAX(NUMERO), 0) + 1 FROM TABLA_CHACRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    txtNumero.Text = cmd.ExecuteScalar().ToString
                End Using
            End Using
        End If
    End Sub

    Private Sub frmArchivos_chacras_grabar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 goes through cmdGrabar_Click itself, so it applies all the same checks.
        If e.KeyCode = Keys.F12 Then cmdGrabar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim clave As Integer
        ' Integer here, so numbers up to 2147483647 parse; text, zero and negatives are refused.
        If Not Integer.TryParse(txtNumero.Text, clave) OrElse clave <= 0 Then
            MessageBox.Show("Número incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero.Focus()
            Exit Sub
        End If
        If txtNombre.Text.Trim = "" Then
            MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Exit Sub
        End If
        ' Decided by the loaded number, not by what is typed in the box.
        Dim nuevo As Boolean = (PARAMETRO_NUMERO = 0)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            If nuevo Then
                ' A duplicate check only when adding; an existing row keeps its locked number.
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_CHACRAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @CLAVE", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CLAVE", clave)
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        oMessageBox.MostrarError("El código ya existe.", "ARCHIVOS > CHACRAS > Grabar")
                        txtNumero.Focus()
                        Exit Sub
                    End If
                End Using
            End If
            ' The name is saved trimmed, matching the emptiness check above; F_ALTA is set on
            ' insert and F_MODI on update, each from the server's GETDATE().
            Dim sql As String = If(nuevo, "INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE, F_ALTA, USUARIO) VALUES (@REGISTRO_CUIT, @CLAVE, @NOMBRE, GETDATE(), @USUARIO)",
                                         "UPDATE TABLA_CHACRAS SET NOMBRE = @NOMBRE, F_MODI = GETDATE(), USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @CLAVE")
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CLAVE", clave)
                cmd.Parameters.AddWithValue("@NOMBRE", txtNombre.Text.Trim)
                cmd.Parameters.AddWithValue("@USUARIO", mDB.USUARIO)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Reported back so the caller knows which row was written.
        PARAMETRO_NUMERO = clave
        CANCELADO = False
        Me.Hide()
    End Sub

End Class
