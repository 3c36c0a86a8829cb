' Proposes a backup file named after the database and the current time, and lets the user choose
' another path through a save dialog. It then runs a BACKUP DATABASE statement with no timeout. On
' success it reports, sets DialogResult to OK and closes. On failure it shows the exception and
' stays open so the user can retry.
Option Explicit On
''' <summary>
''' Backs up the session's database (mDB.NOMBRE_BASE_DATOS) to a file that the user names; the file is
''' written by the database server, so the path is one the server can reach.
''' </summary>
Public Class frmBase_backup

    Private Sub frmBase_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtBase_datos.Text = Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS
        ' The default name is the database name, an underscore, the date as yyyyMMdd, an
        ' underscore, the time as HHmm, and the extension .bak.
        txtArchivo.Text = Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS & "_" & Format(Now, "yyyyMMdd_HHmm") & ".bak"
    End Sub

    Private Sub cmdExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExaminar.Click
        SaveFileDialog1.FileName = txtArchivo.Text
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then txtArchivo.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If txtArchivo.Text.Trim = "" Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExclamacion("Ingrese el archivo de destino.", "HERRAMIENTAS > Backup de la base de datos.")
            txtArchivo.Focus()
            Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            Using cn As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(0))
                cn.Open()
                ' A database name cannot be passed as a parameter, so it is bracket-quoted with
                ' any ] doubled to keep it one identifier; the path goes in as a parameter. WITH
                ' INIT overwrites any backup sets already in the file.
                Using cmd As New System.Data.SqlClient.SqlCommand("BACKUP DATABASE [" & Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS.Replace("]", "]]") & "] TO DISK = @ARCHIVO WITH INIT", cn)
                    ' A timeout of 0 means no limit, because large backups can outlast the
                    ' default.
                    cmd.CommandTimeout = 0
                    cmd.Parameters.AddWithValue("@ARCHIVO", txtArchivo.Text.Trim)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El backup ha concluido.", "HERRAMIENTAS > Backup de la base de datos.")
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' The cursor is reset on the failure path too.
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo realizar el backup.", "HERRAMIENTAS > Backup de la base de datos.", ex, Nothing)
        End Try
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

End Class
