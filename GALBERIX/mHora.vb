Imports System.Runtime.InteropServices

''' <summary>
''' Date and time of another computer of the network, read with the Windows network API
''' (NetRemoteTOD). Used by the start-up clock check against the central server.
''' </summary>
Module mHora

    <StructLayout(LayoutKind.Sequential)>
    Private Structure TIME_OF_DAY_INFO
        Public tod_elapsedt As Integer
        Public tod_msecs As Integer
        Public tod_hours As Integer
        Public tod_mins As Integer
        Public tod_secs As Integer
        Public tod_hunds As Integer
        Public tod_timezone As Integer
        Public tod_tinterval As Integer
        Public tod_day As Integer
        Public tod_month As Integer
        Public tod_year As Integer
        Public tod_weekday As Integer
    End Structure

    <DllImport("netapi32.dll", CharSet:=CharSet.Unicode)>
    Private Function NetRemoteTOD(ByVal UncServerName As String, ByRef BufferPtr As IntPtr) As Integer
    End Function

    <DllImport("netapi32.dll")>
    Private Function NetApiBufferFree(ByVal Buffer As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' The server's local date and time, or Date.MinValue when it cannot be read (server
    ''' unreachable, access denied, or no network API on this system).
    ''' </summary>
    Public Function GetNetRemoteTOD(ByVal servidor As String) As Date
        Dim buffer As IntPtr = IntPtr.Zero
        Try
            If NetRemoteTOD("\\" & servidor, buffer) <> 0 OrElse buffer = IntPtr.Zero Then
                Return Date.MinValue
            End If
            Dim tod As TIME_OF_DAY_INFO = CType(Marshal.PtrToStructure(buffer, GetType(TIME_OF_DAY_INFO)), TIME_OF_DAY_INFO)
            ' The API answers in UTC (GMT); the comparison in Main is made with the local clock.
            Dim utc As New Date(tod.tod_year, tod.tod_month, tod.tod_day, tod.tod_hours, tod.tod_mins, tod.tod_secs, DateTimeKind.Utc)
            Return utc.ToLocalTime()
        Catch ex As Exception
            Return Date.MinValue
        Finally
            If buffer <> IntPtr.Zero Then
                Try
                    NetApiBufferFree(buffer)
                Catch
                End Try
            End If
        End Try
    End Function

End Module
