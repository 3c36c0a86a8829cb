' Imports a PKCS#12 certificate for the current REGISTRO_CUIT. Load describes the stored
' certificate in Label1, and the browse button fills the path box. Aceptar reads the file,
' test-opens it with the typed password, then stores the file bytes and the password through
' oTABLA_CUITS.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_importar_certificadoX509

    ' Stays True unless a certificate is saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_importar_certificadoX509_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Any exception while fetching or opening the stored certificate is caught and shown
            ' in the label, so the dialog still opens.
            Dim actual As System.Security.Cryptography.X509Certificates.X509Certificate2 = oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(mDB.REGISTRO_CUIT)
            If actual Is Nothing Then
                Label1.Text = "Certificado actual: ninguno"
            Else
                ' Shows the subject and the NotAfter date as day/month/year.
                Label1.Text = "Certificado actual: " & actual.Subject & " (vence " & Format(actual.NotAfter, "dd/MM/yyyy") & ")"
            End If
        Catch ex As Exception
            Label1.Text = "Certificado actual: no se puede abrir (" & ex.Message & ")"
        End Try
    End Sub

    Private Sub cmdExaminar_Click(sender As Object, e As EventArgs) Handles cmdExaminar.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "Certificados PKCS#12 (*.pfx;*.p12)|*.pfx;*.p12|Todos los archivos (*.*)|*.*"
            ' Cancelling the file dialog leaves the path unchanged.
            If ofd.ShowDialog() = DialogResult.OK Then txtArchivo.Text = ofd.FileName
        End Using
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Also refuses any text that does not name an existing file.
        If Not IO.File.Exists(txtArchivo.Text) Then
            oMessageBox.MostrarError("No se encuentra el archivo del certificado.", "ARCHIVOS > PARAMETROS > CERTIFICADO DIGITAL > Grabar", "", Nothing)
            txtArchivo.Focus()
            Exit Sub
        End If
        Dim datos As Byte() = IO.File.ReadAllBytes(txtArchivo.Text)
        ' The certificate is opened with the password before it is stored, so a wrong file or
        ' password is refused here rather than when invoicing.
        Try
            ' The test instance is disposed at once; only whether it can be constructed matters.
            Using New System.Security.Cryptography.X509Certificates.X509Certificate2(datos, txtPassword.Text)
            End Using
        Catch ex As Exception
            oMessageBox.MostrarError("El certificado no se puede abrir con esa contraseña: " & ex.Message, "ARCHIVOS > PARAMETROS > CERTIFICADO DIGITAL > Grabar", "", Nothing)
            txtPassword.Focus()
            Exit Sub
        End Try
        ' The stored bytes are the file exactly as read, not the test instance. The certificate
        ' and the password are written by two separate calls.
        oTABLA_CUITS.UPDATE_FE_CERTIFICADO_X509(mDB.REGISTRO_CUIT, datos)
        oTABLA_CUITS.UPDATE_FE_PASSWORD_CERTIFICADO_X509(mDB.REGISTRO_CUIT, txtPassword.Text)
        MessageBox.Show("El certificado ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
