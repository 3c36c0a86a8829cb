' Adds or edits one accounting account of the current company in TABLA_CUENTAS_CONTABLES, keyed by
' REGISTRO_CUIT and a text CODIGO. The caller sets codigo ("" for new) before showing the form.
' Load fetches the description for an existing key. Grabar, reached by the button or by F12,
' checks the input, inserts or updates, and hides the form with CANCELADO False.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_contabilidad_cuentas_grabar

    ''' <summary>
    ''' Stays True unless Grabar saves. Cancel and every failed check leave it True.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ' The record being edited; "" for a new one. After a save it holds the saved key.
    Public codigo As String = ""

    Private Sub frmArchivos_contabilidad_cuentas_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' On edit the key box is locked, because the key is the WHERE value of the later UPDATE
        ' and cannot change.
        If codigo <> "" Then
            txtCodigo.Text = codigo
            txtCodigo.Enabled = False
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlCommand("SELECT * FROM TABLA_CUENTAS_CONTABLES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CLAVE", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CLAVE", codigo)
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        ' If the key no longer exists, dr.Read is False and the description stays
                        ' empty. Nothing is reported.
                        If dr.Read Then
                            txtDescripcion.Text = dr("DESCRIPCION").ToString
                        End If
                    End Using
                End Using
            End Using
        End If
    End Sub

    Private Sub frmArchivos_contabilidad_cuentas_grabar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 calls the Grabar handler directly, so it goes through the same checks as the button.
        If e.KeyCode = Keys.F12 Then cmdGrabar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        ' The code is trimmed before use, so "  A1 " is checked and saved as "A1".
        Dim clave As String = txtCodigo.Text.Trim
        If clave = "" Then
            MessageBox.Show("Falta el código.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        If txtDescripcion.Text.Trim = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If
        ' Whether this is an insert depends on how the form was opened, not on the text typed.
        Dim nuevo As Boolean = (codigo = "")
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            If nuevo Then
                Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_CUENTAS_CONTABLES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CLAVE", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CLAVE", clave)
                    ' COUNT(*) always yields one integer row, so CInt never receives Nothing here.
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        oMessageBox.MostrarError("El código ya existe.", "ARCHIVOS > CUENTAS CONTABLES > Grabar")
                        txtCodigo.Focus()
                        Exit Sub
                    End If
                End Using
            End If
            Dim sql As String = If(nuevo, "INSERT INTO TABLA_CUENTAS_CONTABLES (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@REGISTRO_CUIT, @CLAVE, @DESCRIPCION)",
                                         "UPDATE TABLA_CUENTAS_CONTABLES SET DESCRIPCION = @DESCRIPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CLAVE")
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CLAVE", clave)
                cmd.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text.Trim)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        codigo = clave
        CANCELADO = False
        Me.Hide()
    End Sub

End Class
