''' <summary>
''' Builds the files that a company needs to request its AFIP certificate, for the company selected
''' by mDB.REGISTRO_CUIT. Load shows that company's name and CUIT. Generar checks the folder, then
''' creates the key pair and the signed request in memory. It writes both through GrabarPem and
''' points the user to Convertir, which reads the same .key back.
''' </summary>
Public Class frmHerramientas_certificado_x509_pedido_csr

    Private Const TITULO As String = "HERRAMIENTAS > CERTIFICADO DIGITAL X509 > Generar pedido .csr"

    Private Sub frmHerramientas_certificado_x509_pedido_csr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblEmpresa.Text = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT) & " - CUIT " & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
    End Sub

    Private Sub cmdExaminar_Click(sender As Object, e As EventArgs) Handles cmdExaminar.Click
        Using fbd As New FolderBrowserDialog
            If fbd.ShowDialog() = DialogResult.OK Then txtCarpeta.Text = fbd.SelectedPath
        End Using
    End Sub

    ''' <summary>
    ''' Makes the company's 2048-bit RSA key and the certificate signing request that AFIP asks for
    ''' (subject: the company's name and serialNumber "CUIT nnnnnnnnnnn"), and saves both as PEM,
    ''' &lt;CUIT&gt;.key and &lt;CUIT&gt;.csr, in the chosen folder.
    ''' </summary>
    Private Sub cmdGenerar_Click(sender As Object, e As EventArgs) Handles cmdGenerar.Click
        If Not IO.Directory.Exists(txtCarpeta.Text) Then
            oMessageBox.MostrarError("No se encuentra la carpeta de destino.", TITULO, "", Nothing)
            txtCarpeta.Focus()
            Exit Sub
        End If
        Dim nombre As String = oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
        ' Dashes are removed so the CUIT serves both in the subject and as the file name:
        ' 30-71234567-8 becomes 30712345678.
        Dim cuit As String = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT).Replace("-", "").Trim

        Dim generador As New Org.BouncyCastle.Crypto.Generators.RsaKeyPairGenerator
        generador.Init(New Org.BouncyCastle.Crypto.KeyGenerationParameters(New Org.BouncyCastle.Security.SecureRandom, 2048))
        Dim claves As Org.BouncyCastle.Crypto.AsymmetricCipherKeyPair = generador.GenerateKeyPair()
        ' The two lists pair up by position: C=AR, O and CN both the company name, and
        ' SERIALNUMBER "CUIT" followed by the digits.
        Dim sujeto As New Org.BouncyCastle.Asn1.X509.X509Name(
            New List(Of Org.BouncyCastle.Asn1.DerObjectIdentifier) From {Org.BouncyCastle.Asn1.X509.X509Name.C, Org.BouncyCastle.Asn1.X509.X509Name.O, Org.BouncyCastle.Asn1.X509.X509Name.CN, Org.BouncyCastle.Asn1.X509.X509Name.SerialNumber},
            New List(Of String) From {"AR", nombre, nombre, "CUIT " & cuit})
        ' The request is signed with SHA-256 and the new private key, which ties it to the public
        ' key it carries; Nothing means no extra attributes.
        Dim pedido As New Org.BouncyCastle.Pkcs.Pkcs10CertificationRequest(New Org.BouncyCastle.Crypto.Operators.Asn1SignatureFactory("SHA256WITHRSA", claves.Private), sujeto, claves.Public, Nothing)

        Dim archivo As String = IO.Path.Combine(txtCarpeta.Text, cuit)
        Try
            ' The key is written first, so if the .csr then fails the .key stays behind. An
            ' earlier pair with the same CUIT in that folder is overwritten.
            GrabarPem(archivo & ".key", claves.Private)
            GrabarPem(archivo & ".csr", pedido)
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudieron grabar los archivos del pedido.", TITULO, ex, Nothing)
            Exit Sub
        End Try
        oMessageBox.MostrarInformacion("Se generaron " & archivo & ".csr y su clave privada " & archivo & ".key." & vbCrLf & vbCrLf &
                                       "Presente el pedido .csr en AFIP y, con el certificado .crt que le devuelva y la clave privada, use Convertir.", TITULO)
        Me.Close()
    End Sub

    Private Shared Sub GrabarPem(ByVal archivo As String, ByVal objeto As Object)
        ' Disposing the StreamWriter flushes what PemWriter wrote. The private key goes out as an
        ' unencrypted RSA PRIVATE KEY block, which PemReader reads back as a key pair.
        Using escritor As New IO.StreamWriter(archivo)
            Dim pem As New Org.BouncyCastle.OpenSsl.PemWriter(escritor)
            pem.WriteObject(objeto)
        End Using
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

End Class
