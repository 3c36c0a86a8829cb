' AFIP's certificate procedure as Herramientas > Certificado digital X509 runs it: the
' company's key and signing request (frmHerramientas_certificado_x509_pedido_csr), a test CA that
' signs the request into a .crt, and the .pfx made from .crt and key (frmHerramientas_certificado_x509_convertir),
' stored as the company's certificate. One database on the SQL Server stand-in with one company.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Fenix_Datos_GT
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.OpenSsl
Imports Org.BouncyCastle.Pkcs
Imports Xunit

''' <summary>
''' The tests share mDB's globals, so xUnit runs the tests of this collection one at a time.
''' </summary>
<Collection("mDB")>
Public Class CertificateTests
    Implements IDisposable

    ''' <summary>Answers every message box with Yes (its first choice) and keeps its text.</summary>
    Private Class Respondedor
        Implements IDisposable
        ''' <summary>
        ''' Each captured text, in order; a box whose text field cannot be found adds an empty
        ''' entry, so counts still hold.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread's message loop, so it still fires while a
        ''' modal box holds that loop.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 100}

        Public Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            ' Copied into a list first, because setting DialogResult closes the box and would
            ' change OpenForms in the middle of the loop.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f.Visible AndAlso f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                    ' Mono's message box draws its text itself, from a private field.
                    Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    Mensajes.Add(If(texto Is Nothing, "", CStr(texto.GetValue(f))))
                    ' Setting DialogResult on a modal form closes it and hands Yes back to the
                    ' code that showed it.
                    f.DialogResult = DialogResult.Yes
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    Private Const SERVIDOR As String = "127.0.0.1,1433"
    Private Const CUIT As String = "30712345671"
    ''' <summary>
    ''' A fresh folder per test instance; xUnit makes one instance per test, so the files of two
    ''' tests never mix.
    ''' </summary>
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "gt-x509-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly registroCuit As Integer

    Public Sub New()
        ' The database name takes the first 8 hex digits of a new GUID, upper-cased, so each test
        ' gets its own database.
        Dim base As String = "GT_X509_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The company table is created and filled in one transaction, committed before any
            ' screen reads it.
            Dim trs = cn.BeginTransaction()
            oTABLA_CUITS.CREATE(trs)
            ' The company's CUIT with dashes; the files the screens write are expected under the
            ' constant CUIT, the same digits without dashes.
            registroCuit = oTABLA_CUITS.INSERT(trs, "YERBATERA, DEL ALTO SA", mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO, mTiposGeneral.TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones, "30-71234567-1", "", "", Today, "", "", "", "CALLE", "1", "", "", "", "", "", "POSADAS", "3300", 14, mTiposGeneral.TiposPersonaEnum.Juridica, "", "", "", "", "", "", "", "", "", Nothing)
            trs.Commit()
        End Using
        ' Set so that the screens opened by the tests work on this company.
        mDB.REGISTRO_CUIT = registroCuit
        Directory.CreateDirectory(carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Recursive, so the key, request, certificate and pfx written during the test go with the
        ' folder.
        Directory.Delete(carpeta, True)
    End Sub

    ''' <summary>Generar pedido .csr on the screen, for the test's folder; returns the .csr's path.</summary>
    Private Function GenerarPedido() As String
        ' The form is disposed on leaving Using; generation runs inside the click, so the files
        ' exist by then.
        Using frm As New GALBERIX.frmHerramientas_certificado_x509_pedido_csr()
            frm.Show()
            frm.txtCarpeta.Text = carpeta
            frm.cmdGenerar.PerformClick()
        End Using
        Return Path.Combine(carpeta, CUIT & ".csr")
    End Function

    ''' <summary>
    ''' PemReader returns the object its PEM header names; callers cast it to a certification
    ''' request or to a key pair.
    ''' </summary>
    Private Shared Function LeerPem(ByVal archivo As String) As Object
        Using lector As New StreamReader(archivo)
            Return New PemReader(lector).ReadObject()
        End Using
    End Function

    ''' <summary>A test CA, as AFIP would, signs a certificate for the subject with that public key; written as PEM .crt.</summary>
    Private Function FirmarCertificado(ByVal sujeto As Org.BouncyCastle.Asn1.X509.X509Name, ByVal publica As AsymmetricKeyParameter) As String
        ' A fresh 1024-bit CA key on each call; only its signature on the certificate is used.
        Dim generador As New Generators.RsaKeyPairGenerator()
        generador.Init(New KeyGenerationParameters(New Org.BouncyCastle.Security.SecureRandom(), 1024))
        Dim ca = generador.GenerateKeyPair()
        Dim gen As New Org.BouncyCastle.X509.X509V3CertificateGenerator()
        ' Clock ticks give a serial that differs from call to call.
        gen.SetSerialNumber(Org.BouncyCastle.Math.BigInteger.ValueOf(Date.Now.Ticks))
        gen.SetIssuerDN(New Org.BouncyCastle.Asn1.X509.X509Name("CN=AC de prueba, O=AFIP, C=AR"))
        gen.SetSubjectDN(sujeto)
        ' Validity starts a day back, so the certificate is already valid when converted, and it
        ' lasts two years.
        gen.SetNotBefore(Date.UtcNow.AddDays(-1))
        gen.SetNotAfter(Date.UtcNow.AddYears(2))
        ' The request's own key, so the certificate matches the .key the screen wrote; the
        ' mismatch test passes another key here.
        gen.SetPublicKey(publica)
        Dim crt = gen.Generate(New Operators.Asn1SignatureFactory("SHA256WITHRSA", ca.Private))
        ' Named by CUIT in the same folder, so Path.ChangeExtension on this path gives the .key's
        ' path.
        Dim archivo As String = Path.Combine(carpeta, CUIT & ".crt")
        Using escritor As New StreamWriter(archivo)
            Dim pem As New PemWriter(escritor)
            pem.WriteObject(crt)
        End Using
        Return archivo
    End Function

    Private Function Convertir(ByVal crt As String, ByVal clave As String) As GALBERIX.frmHerramientas_certificado_x509_convertir
        ' Returned undisposed after the click; callers dispose it with Using.
        Dim frm As New GALBERIX.frmHerramientas_certificado_x509_convertir()
        frm.Show()
        frm.txtCertificado.Text = crt
        frm.txtClave.Text = clave
        ' The password that the pfx is later opened with.
        frm.txtPassword.Text = "prueba"
        frm.cmdConvertir.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub Generar_pedido_escribe_la_clave_y_un_csr_con_el_CUIT_de_la_empresa_firmado_por_ella()
        Using respondedor As New Respondedor()
            ' The .csr and the .key both come from the single click inside GenerarPedido.
            Dim pedido = DirectCast(LeerPem(GenerarPedido()), Pkcs10CertificationRequest)
            Dim claves = DirectCast(LeerPem(Path.Combine(carpeta, CUIT & ".key")), AsymmetricCipherKeyPair)

            ' Verify checks the request's signature against its own public key, showing that the
            ' key written beside it signed it.
            Assert.True(pedido.Verify())
            Assert.Equal(claves.Public, pedido.GetPublicKey())
            Assert.Equal(2048, DirectCast(claves.Public, Parameters.RsaKeyParameters).Modulus.BitLength)
            Dim sujeto = pedido.GetCertificationRequestInfo().Subject
            ' The subject's serialNumber is "CUIT " followed by the 11 digits; the organization
            ' keeps its comma inside one value.
            Assert.Equal({"CUIT " & CUIT}, sujeto.GetValueList(Org.BouncyCastle.Asn1.X509.X509Name.SerialNumber).ToArray())
            Assert.Equal({"YERBATERA, DEL ALTO SA"}, sujeto.GetValueList(Org.BouncyCastle.Asn1.X509.X509Name.O).ToArray())
            ' Exactly one message box appeared and was answered.
            Assert.Single(respondedor.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub Convertir_hace_el_pfx_que_abre_con_la_contraseña_firma_y_queda_como_certificado_de_la_empresa()
        Using respondedor As New Respondedor()
            Dim pedido = DirectCast(LeerPem(GenerarPedido()), Pkcs10CertificationRequest)
            ' The request's subject and key are copied into the certificate.
            Dim crt As String = FirmarCertificado(pedido.GetCertificationRequestInfo().Subject, pedido.GetPublicKey())

            ' Conversion happens inside the click, so nothing has to be done between creating the
            ' form and disposing of it.
            Using Convertir(crt, Path.ChangeExtension(crt, ".key"))
            End Using

            Using pfx As New X509Certificate2(File.ReadAllBytes(Path.Combine(carpeta, CUIT & ".pfx")), "prueba")
                Assert.True(pfx.HasPrivateKey)
                Assert.Contains("CUIT " & CUIT, pfx.Subject)
                Dim datos As Byte() = Text.Encoding.UTF8.GetBytes("<loginTicketRequest/>")
                ' Signing with the pfx's private key and verifying with its public key shows that
                ' the pair inside belongs together.
                Dim firma As Byte() = DirectCast(pfx.PrivateKey, RSACryptoServiceProvider).SignData(datos, "SHA256")
                Assert.True(DirectCast(pfx.PublicKey.Key, RSACryptoServiceProvider).VerifyData(datos, "SHA256", firma))
            End Using
            ' The question was answered Yes: the company now signs with it.
            Using guardado = oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(registroCuit)
                Assert.True(guardado.HasPrivateKey)
                Assert.Contains("CUIT " & CUIT, guardado.Subject)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Convertir_rechaza_un_certificado_que_no_es_de_la_clave()
        Using respondedor As New Respondedor()
            Dim pedido = DirectCast(LeerPem(GenerarPedido()), Pkcs10CertificationRequest)
            Dim otra As New Generators.RsaKeyPairGenerator()
            otra.Init(New KeyGenerationParameters(New Org.BouncyCastle.Security.SecureRandom(), 1024))
            ' The right subject, but a key from an unrelated pair.
            Dim crt As String = FirmarCertificado(pedido.GetCertificationRequestInfo().Subject, otra.GenerateKeyPair().Public)

            Using Convertir(crt, Path.ChangeExtension(crt, ".key"))
            End Using

            ' The error's text is found among the answered boxes; no pfx file is written and
            ' nothing is stored for the company.
            Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("El certificado no corresponde a la clave privada."))
            Assert.False(File.Exists(Path.Combine(carpeta, CUIT & ".pfx")))
            Assert.Null(oTABLA_CUITS.SELECT_FE_CERTIFICADO_X509(registroCuit))
        End Using
    End Sub

End Class
