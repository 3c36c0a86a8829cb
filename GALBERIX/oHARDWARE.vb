' Builds a machine fingerprint from WMI and network-adapter data and hashes it into a hex string.
' GetUniqueID concatenates the first processor ID, all adapters' physical addresses, the first
' baseboard serial number and the first matching physical-media serial. It then computes an
' HMAC-SHA1 over that text, keyed with the adapter addresses.
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text


Public Class oHARDWARE

    Private model_Renamed As String = Nothing
    Private type_Renamed As String = Nothing
    Private serialNo_Renamed As String = Nothing

    Public Sub New()
    End Sub


    Public Sub Init()

        Dim mc As New ManagementClass("Win32_BaseBoard")

    End Sub


    ''' <summary>
    ''' Returns the ProcessorId of the first processor instance enumerated, or an empty string when
    ''' WMI reports none.
    ''' </summary>
    Public Shared Function GetCPUId() As String
        Dim cpuInfo As String = String.Empty
        Dim temp As String = String.Empty

        Dim mc As New ManagementClass("Win32_Processor")
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        For Each mo As ManagementObject In moc
            If cpuInfo = String.Empty Then
                cpuInfo = mo.Properties("ProcessorId").Value.ToString()
            End If
        Next
        Return cpuInfo
    End Function

    ''' <summary>
    ''' Returns the SerialNumber property of the first Win32_BaseBoard instance enumerated.
    ''' </summary>
    Public Shared Function GetMacAddress() As String

        Dim moc As ManagementObjectCollection

        Dim mc As New ManagementClass("Win32_BaseBoard")
        moc = mc.GetInstances()

        Dim mo As ManagementObjectCollection.ManagementObjectEnumerator = moc.GetEnumerator

        mo.MoveNext()
        Return mo.Current.Properties("SerialNumber").Value.ToString

    End Function


    ''' <summary>
    ''' Concatenates the physical addresses of every network interface, in enumeration order, with
    ''' no separator; GetUniqueID also uses this string as the HMAC key.
    ''' </summary>
    Public Shared Function GetMotherBoardID() As String

        Dim mbInfo As String = ""
        '--This access Network card info
        Dim nics As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter As NetworkInterface In nics
            Dim addr As PhysicalAddress = adapter.GetPhysicalAddress()
            mbInfo += addr.ToString()
        Next
        Return mbInfo

    End Function

    ''' <summary>
    ''' Returns the trimmed serial of the first physical-media instance whose MediaType is 29 and
    ''' whose serial is non-empty. Instances that throw while being read are skipped, and an empty
    ''' string results when none match.
    ''' </summary>
    Public Shared Function GetVolumeSerial() As String

        Dim moc As ManagementObjectCollection

        Dim strID As String = ""
        Dim mc As New ManagementClass("Win32_PhysicalMedia")
        moc = mc.GetInstances()

        For Each mo As ManagementObject In moc

            Try

                Dim mt As UInt16 = Convert.ToUInt16(mo("MediaType"))

                If mt = 29 Then

                    Dim SN As String = mo("SerialNumber").ToString().Trim()

                    If Not String.IsNullOrEmpty(SN) Then
                        strID = SN
                        Exit For
                    End If

                End If

            Catch ex As Exception
            End Try

        Next

        Return strID

    End Function
    ''' <summary>
    ''' The 20-byte digest is written as 40 uppercase hex characters via X2. It changes if any
    ''' processor, adapter, board or disk reading changes, or if the adapters enumerate in a
    ''' different order.
    ''' </summary>
    Public Shared Function GetUniqueID() As String

        Dim mac As String = (GetCPUId() + GetMotherBoardID() + GetMacAddress() + GetVolumeSerial())
        Dim key As HMACSHA1 = New HMACSHA1()
        key.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(GetMotherBoardID())
        key.ComputeHash(System.Text.Encoding.ASCII.GetBytes(mac))
        Dim sb As StringBuilder = New StringBuilder()

        For i As Integer = 0 To key.Hash.Length - 1

            sb.Append(key.Hash(i).ToString("X2"))

        Next

        Return sb.ToString

    End Function

End Class
