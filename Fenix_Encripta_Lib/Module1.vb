' Encryption of the passwords the program keeps in its configuration and tables (SQL Server, proxy, cash-box supervisor).
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' DES in CBC mode with the text key's first 8 bytes as key and the IV's as IV; the cipher text is
''' Base64. An empty text encrypts and decrypts to an empty text, so an unset password stays empty.
''' </summary>
Public Module Module1

    ''' <summary>The key the callers pass as both key and IV.</summary>
    Public ReadOnly Property KeyDES As String
        Get
            Return "GTFenix8"
        End Get
    End Property

    Public Function EncriptaDES(ByVal texto As String, ByVal key As String, ByVal iv As String) As String
        If String.IsNullOrEmpty(texto) Then Return ""
        Using des As DES = CrearDES(key, iv)
            Using enc As ICryptoTransform = des.CreateEncryptor()
                Dim datos As Byte() = Encoding.UTF8.GetBytes(texto)
                Return Convert.ToBase64String(enc.TransformFinalBlock(datos, 0, datos.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Throws FormatException or CryptographicException when the text was not encrypted with this
    ''' key; callers that read user-edited files catch it.
    ''' </summary>
    Public Function DesencriptaDES(ByVal texto As String, ByVal key As String, ByVal iv As String) As String
        If String.IsNullOrEmpty(texto) Then Return ""
        Using des As DES = CrearDES(key, iv)
            Using dec As ICryptoTransform = des.CreateDecryptor()
                Dim datos As Byte() = Convert.FromBase64String(texto)
                Return Encoding.UTF8.GetString(dec.TransformFinalBlock(datos, 0, datos.Length))
            End Using
        End Using
    End Function

    Private Function CrearDES(ByVal key As String, ByVal iv As String) As DES
        Dim des As DES = DES.Create()
        des.Mode = CipherMode.CBC
        des.Padding = PaddingMode.PKCS7
        des.Key = Bytes8(key)
        des.IV = Bytes8(iv)
        Return des
    End Function

    Private Function Bytes8(ByVal texto As String) As Byte()
        Dim b(7) As Byte
        Dim origen As Byte() = Encoding.UTF8.GetBytes(If(texto, ""))
        Array.Copy(origen, b, Math.Min(8, origen.Length))
        Return b
    End Function

End Module

''' <summary>The same encryption, reached as oEncripta.X.</summary>
Public Class oEncripta

    Public Shared ReadOnly Property KeyDES As String
        Get
            Return Module1.KeyDES
        End Get
    End Property

    Public Shared Function EncriptaDES(ByVal texto As String, ByVal key As String, ByVal iv As String) As String
        Return Module1.EncriptaDES(texto, key, iv)
    End Function

    Public Shared Function DesencriptaDES(ByVal texto As String, ByVal key As String, ByVal iv As String) As String
        Return Module1.DesencriptaDES(texto, key, iv)
    End Function

End Class
