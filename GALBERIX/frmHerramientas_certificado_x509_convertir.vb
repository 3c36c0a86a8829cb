''' <summary>
''' Turns a certificate file and its private-key file into a password-protected .pfx with
''' BouncyCastle. The two Examinar buttons only fill the path boxes. Convertir checks that both
''' files exist, parses them, checks that they belong together, writes the .pfx and may store it in
''' the company's record through oTABLA_CUITS. Each failure shows a message and returns with the
''' form still open.
''' </summary>
Public Class frmHerramientas_certificado_x509_convertir

    Private Const TITULO As String = "HERRAMIENTAS > CERTIFICADO DIGITAL X509 > Convertir"

    Private Sub cmdExaminarCertificado_Click(sender As Object, e As EventArgs) Handles cmdExaminarCertificado.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "Certificados (*.crt;*.cer;*.pem)|*.crt;*.cer;*.pem|Todos los archivos (*.*)|*.*"
            If ofd.ShowDialog() = DialogResult.OK Then txtCertificado.Text = ofd.FileName
        End Using
    End Sub

    Private Sub cmdExaminarClave_Click(sender As Object, e As EventArgs) Handles cmdExaminarClave.Click
        Using ofd As New OpenFileDialog
            ofd.Filter = "Claves privadas (*.key;*.pem)|*.key;*.pem|Todos los archivos (*.*)|*.*"
            If ofd.ShowDialog() = DialogResult.OK Then txtClave.Text = ofd.FileName
        End Using
    End Sub

    ''' <summary>
    ''' Joins the certificate AFIP returned (.crt) and the private key of its request (.key) into a
    ''' PKCS#12 file (.pfx beside the .crt) protected with the password, and offers to store it as
    ''' the company's certificate, as ARCHIVOS > PARAMETROS > CERTIFICADO DIGITAL does.
    ''' </summary>
    Private Sub cmdConvertir_Click(sender As Object, e As EventArgs) Handles cmdConvertir.Click
        ' Both paths are checked before any parsing, so a missing file gets its own message and
        ' focus goes to the box to correct.
        If Not IO.File.Exists(txtCertificado.Text) Then
            oMessageBox.MostrarError("No se encuentra el archivo del certificado.", TITULO, "", Nothing)
            txtCertificado.Focus()
            Exit Sub
        End If
        If Not IO.File.Exists(txtClave.Text) Then
            oMessageBox.MostrarError("No se encuentra el archivo de la clave privada.", TITULO, "", Nothing)
            txtClave.Focus()
            Exit Sub
        End If

        Dim certificado As Org.BouncyCastle.X509.X509Certificate
        Dim clave As Org.BouncyCastle.Crypto.Parameters.RsaPrivateCrtKeyParameters
        Try
            ' X509CertificateParser takes the certificate as DER or PEM bytes and returns Nothing
            ' when the file holds none, which the check below turns into an error.
            certificado = New Org.BouncyCastle.X509.X509CertificateParser().ReadCertificate(IO.File.ReadAllBytes(txtCertificado.Text))
            Using lector As New IO.StreamReader(txtClave.Text)
                Dim objeto As Object = New Org.BouncyCastle.OpenSsl.PemReader(lector).ReadObject()
                ' A "RSA PRIVATE KEY" reads as a key pair, a "PRIVATE KEY" (openssl 3) as the key alone.
                If TypeOf objeto Is Org.BouncyCastle.Crypto.AsymmetricCipherKeyPair Then objeto = DirectCast(objeto, Org.BouncyCastle.Crypto.AsymmetricCipherKeyPair).Private
                ' A key of another algorithm, or an encrypted PEM (PemReader gets no password),
                ' makes this cast or the read throw, and the catch reports the files as
                ' unreadable.
                clave = DirectCast(objeto, Org.BouncyCastle.Crypto.Parameters.RsaPrivateCrtKeyParameters)
            End Using
            ' Throwing here sends empty or unrecognised files through the same catch and message
            ' as parse errors.
            If certificado Is Nothing OrElse clave Is Nothing Then Throw New IO.InvalidDataException("El archivo está vacío o no tiene el formato esperado.")
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pueden leer el certificado o la clave privada.", TITULO, ex, Nothing)
            Exit Sub
        End Try
        ' The files match when the certificate's public key equals the public half rebuilt from
        ' the private key's modulus and public exponent; a key from another request has another
        ' modulus and fails.
        If Not certificado.GetPublicKey().Equals(New Org.BouncyCastle.Crypto.Parameters.RsaKeyParameters(False, clave.Modulus, clave.PublicExponent)) Then
            oMessageBox.MostrarError("El certificado no corresponde a la clave privada.", TITULO, "Elija la clave privada con la que se generó el pedido .csr de este certificado.", Nothing)
            txtClave.Focus()
            Exit Sub
        End If

        ' For example C:\AFIP\empresa.crt gives C:\AFIP\empresa.pfx; FileMode.Create overwrites
        ' any file already there.
        Dim archivo As String = IO.Path.ChangeExtension(txtCertificado.Text, ".pfx")
        Dim almacen As Org.BouncyCastle.Pkcs.Pkcs12Store = New Org.BouncyCastle.Pkcs.Pkcs12StoreBuilder().Build()
        ' The alias is that file name without extension (empresa in the example), and the chain
        ' holds only the one certificate.
        almacen.SetKeyEntry(IO.Path.GetFileNameWithoutExtension(archivo), New Org.BouncyCastle.Pkcs.AsymmetricKeyEntry(clave), {New Org.BouncyCastle.Pkcs.X509CertificateEntry(certificado)})
        Try
            Using fs As New IO.FileStream(archivo, IO.FileMode.Create)
                almacen.Save(fs, txtPassword.Text.ToCharArray, New Org.BouncyCastle.Security.SecureRandom)
            End Using
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo grabar el archivo " & archivo & ".", TITULO, ex, Nothing)
            Exit Sub
        End Try

        ' Only Yes stores the .pfx bytes and the password for the current company; either way the
        ' file stays on disk and the form closes.
        If oMessageBox.MostrarPregunta("Se generó el certificado " & archivo & "." & vbCrLf & vbCrLf & "¿Desea grabarlo como certificado digital de la empresa?", TITULO, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            oTABLA_CUITS.UPDATE_FE_CERTIFICADO_X509(mDB.REGISTRO_CUIT, IO.File.ReadAllBytes(archivo))
            oTABLA_CUITS.UPDATE_FE_PASSWORD_CERTIFICADO_X509(mDB.REGISTRO_CUIT, txtPassword.Text)
        End If
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

End Class
