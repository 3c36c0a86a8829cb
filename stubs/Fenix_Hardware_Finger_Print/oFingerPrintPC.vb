' Stand-in for the hardware fingerprint of this PC and its remote licence check: the licence server can't be reached, so no licence is ever granted.
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The PC's fingerprint as the licence screens show it: a hash of the machine name, the operating
''' system and the processor count, grouped as XXXX-XXXX-XXXX-XXXX.
''' </summary>
Public Class oFingerPrintPC

    Public Shared Function GetUniqueSystemFingerprint() As String
        Dim datos As String = Environment.MachineName & "|" & Environment.OSVersion.VersionString & "|" & Environment.ProcessorCount.ToString
        Using sha As SHA256 = SHA256.Create()
            Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(datos))
            Dim grupos As New List(Of String)
            For i As Integer = 0 To 7 Step 2
                grupos.Add(hash(i).ToString("X2") & hash(i + 1).ToString("X2"))
            Next
            Return String.Join("-", grupos)
        End Using
    End Function

End Class

''' <summary>
''' The remote licence of a fingerprint subscription. With no licence server there is no licence:
''' the expiry date is always Date.MinValue and no renewal succeeds.
''' </summary>
Public Class oHabilitacionLicenciaUsoRemotaFingerprint

    ''' <summary>Asks the server for a renewed licence ahead of time; none ever arrives.</summary>
    Public Shared Sub ActualizacionRemotaLicenciaFingerPrintProactiva(ByVal timeout_ms As Integer)
    End Sub

    ''' <summary>Date.MinValue: no licence was granted.</summary>
    Public Shared Function FechaVencidaFingerprint() As Date
        Return Date.MinValue
    End Function

    ''' <summary>Always False: no licence is granted.</summary>
    Public Shared Function HbilitacionRemotaAutomatica(ByVal timeout_ms As Integer) As Boolean
        Return False
    End Function

End Class
