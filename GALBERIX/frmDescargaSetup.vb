' Shows the installed and the newest version, builds the installer address from the versions
' service address, and downloads it to a temporary file. Each download gets a new WebClient in the
' WithEvents field, so the progress and completion handlers attach to it.
Imports System.Net

''' <summary>
''' Downloads the installer of the most recent version published by the versions web service and
''' offers to run it. The download runs in the background with its progress shown.
''' </summary>
Public Class frmDescargaSetup

    Dim WithEvents cliente As WebClient

    Private Sub frmDescargaSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtVersionInstalada.Text = Application.ProductVersion
        txtDestino.Text = IO.Path.Combine(IO.Path.GetTempPath(), "GT_SETUP.EXE")
        Try
            Dim ws As New wsVERSIONES.VERSIONES
            ws.Url = ZenlaNix.oConfiguracionLocal.wsVERSION
            ' Five seconds, so an unreachable service does not hold up the form's load.
            ws.Timeout = 5000
            txtVersionReciente.Text = ws.VersionGT()
            ' The installer is published beside the versions service, under the version number.
            Dim servicio As New Uri(ws.Url)
            txtURL.Text = New Uri(servicio, "GT_SETUP_" & txtVersionReciente.Text & ".EXE").ToString()
        Catch ex As Exception
            ' txtURL is not filled here, so Descargar stops at its empty check unless an address
            ' is typed.
            txtVersionReciente.Text = "No se pudo consultar el servicio de versiones."
        End Try
    End Sub

    Private Sub cmdDescargar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDescargar.Click
        If txtURL.Text.Trim() = "" OrElse txtDestino.Text.Trim() = "" Then
            MessageBox.Show("Indique el origen y el destino de la descarga.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Stops a second download from starting on the same destination; it is enabled again on
        ' completion or when the start fails.
        cmdDescargar.Enabled = False
        pb.Value = 0
        cliente = New WebClient()
        Try
            ' The call returns at once. Transfer errors arrive in e.Error of
            ' DownloadFileCompleted, while only start failures, such as an invalid address, reach
            ' the Catch.
            cliente.DownloadFileAsync(New Uri(txtURL.Text.Trim()), txtDestino.Text.Trim())
        Catch ex As Exception
            cmdDescargar.Enabled = True
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo iniciar la descarga.", "AYUDA > DESCARGAR ACTUALIZACION", ex, Nothing)
        End Try
    End Sub

    Private Sub cliente_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles cliente.DownloadProgressChanged
        ' Keeps the value inside the 0 to 100 range this form assumes for the bar.
        pb.Value = Math.Min(Math.Max(e.ProgressPercentage, 0), 100)
    End Sub

    Private Sub cliente_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles cliente.DownloadFileCompleted
        cmdDescargar.Enabled = True
        ' Set after CancelAsync from Cancelar, so no message is shown.
        If e.Cancelled Then
            Exit Sub
        End If
        If e.Error IsNot Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudo descargar la actualización.", "AYUDA > DESCARGAR ACTUALIZACION", e.Error, Nothing)
            Exit Sub
        End If
        pb.Value = 100
        If MessageBox.Show("La actualización fue descargada en " & txtDestino.Text & "." & vbCrLf & vbCrLf & "Desea ejecutar la instalación ahora? El sistema deberá cerrarse.", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Process.Start(txtDestino.Text)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        If cliente IsNot Nothing AndAlso cliente.IsBusy Then
            ' CancelAsync makes DownloadFileCompleted run with e.Cancelled set to True.
            cliente.CancelAsync()
        End If
        Me.Close()
    End Sub

End Class
