' SQL Server stand-in: one client connection speaking TDS 7.4 (PRELOGIN, LOGIN7, SQL batch, RPC sp_executesql, transactions, attention, reset).
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>A parameter value as the client sent it in an RPC.</summary>
Public Class TdsParam
    Public Name As String
    ''' <summary>INT, SMALLINT, TINYINT, BIGINT, BIT, DECIMAL, FLOAT, REAL, DATETIME, DATE, TIME, STRING, BINARY, GUID.</summary>
    Public Type As String
    Public Value As Object
End Class

Public Class TdsConnection
    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private session As Session

    Public Sub New(c As TcpClient)
        client = c
        client.NoDelay = True
        stream = c.GetStream()
    End Sub

    Private Function ReadExact(n As Integer) As Byte()
        Dim a(n - 1) As Byte
        Dim got = 0
        While got < n
            Dim k = stream.Read(a, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return a
    End Function

    ''' <summary>Reads one message (all packets up to EOM): its type, first status byte and payload.</summary>
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            Dim len = (CInt(h(2)) << 8) Or h(3)
            If first Then
                type = h(0)
                status = h(1)
                first = False
            End If
            Dim body = ReadExact(len - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (h(1) And 1) = 1 Then Exit Do
        Loop
        Return ms.ToArray()
    End Function

    Public Sub Run()
        Try
            Do
                Dim type = 0, status = 0
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If (status And &H18) <> 0 AndAlso session IsNot Nothing Then
                    ' RESETCONNECTION: a pooled connection is reused
                    session.Reset((status And &H10) <> 0)
                End If
                ' while a request runs, an attention from the client cancels the statement; the check looks at the
                ' packet type, since a tick that comes after the answer may already see the client's next request
                Dim watch As Threading.Timer = Nothing
                If session IsNot Nothing AndAlso (type = 1 OrElse type = 3) Then
                    session.Cancelled = False
                    ' The attention is noticed only on a 100 ms timer tick that peeks at the
                    ' socket, so a statement may keep running for up to about that long after the
                    ' client cancels.
                    watch = New Threading.Timer(Sub()
                                                    Try
                                                        Dim first(0) As Byte
                                                        If client.Available > 0 AndAlso client.Client.Receive(first, 0, 1, SocketFlags.Peek) = 1 AndAlso first(0) = 6 Then session.Cancel()
                                                    Catch
                                                    End Try
                                                End Sub, Nothing, 100, 100)
                End If
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10
                        If Not Login(msg) Then Exit Do
                    Case &H1 : SqlBatch(msg)
                    Case &H3 : Rpc(msg)
                    Case &HE : TransactionManager(msg)
                    Case &H6
                        If session IsNot Nothing Then session.Cancelled = False
                        Dim w As New TdsWriter
                        w.Done(&HFD, TdsWriter.DONE_ATTN, 0, 0)
                        w.SendTo(stream, packetSize)
                End Select
                watch?.Dispose()
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Finally
            If session IsNot Nothing Then session.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The client's PRELOGIN options are ignored, and the reply always says encryption is not
    ''' supported and MARS is off. Clients that require encryption cannot connect here, unlike SQL
    ''' Server, which can negotiate TLS.
    ''' </summary>
    Private Sub PreLogin()
        Dim w As New TdsWriter
        ' option table: VERSION, ENCRYPTION, INSTOPT, THREADID, MARS
        Dim dataStart = 5 * 5 + 1
        Dim opts = {(0, 6), (1, 1), (2, 1), (3, 0), (4, 1)}
        Dim off = dataStart
        For Each o In opts
            w.B(o.Item1) : w.B(off >> 8) : w.B(off) : w.B(o.Item2 >> 8) : w.B(o.Item2)
            off += o.Item2
        Next
        w.B(&HFF)
        w.Bytes({13, 0, &HF, &HA0, 0, 0}) ' version
        w.B(2) ' ENCRYPT_NOT_SUP
        w.B(0) ' instance
        w.B(0) ' MARS off
        w.SendTo(stream, packetSize)
    End Sub

    Private Shared Function LoginString(msg As Byte(), pos As Integer) As String
        Dim off = BitConverter.ToUInt16(msg, pos)
        Dim len = BitConverter.ToUInt16(msg, pos + 2)
        If len = 0 Then Return ""
        Return Encoding.Unicode.GetString(msg, off, len * 2)
    End Function

    ''' <summary>
    ''' The user name and password in LOGIN7 are never checked, so any login that names an openable
    ''' database succeeds, whereas SQL Server authenticates the credentials.
    ''' </summary>
    Private Function Login(msg As Byte()) As Boolean
        Dim requested = BitConverter.ToInt32(msg, 8)
        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        Dim user = LoginString(msg, 40)
        Dim database = LoginString(msg, 68)
        Dim w As New TdsWriter
        Try
            session = New Session(database)
        Catch ex As Exception
            w.Error(4060, "Cannot open database """ & database & """ requested by the login. " & ex.Message, 11)
            w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
            w.SendTo(stream, packetSize)
            Return False
        End Try
        w.EnvChange(1, session.DatabaseName, "master")
        w.EnvChangeBytes(7, TdsWriter.Collation, New Byte() {})
        w.EnvChange(2, "us_english", "")
        w.LoginAck()
        w.EnvChange(4, packetSize.ToString(), "4096")
        w.Done(&HFD, TdsWriter.DONE_FINAL, 0, 0)
        w.SendTo(stream, packetSize)
        Return True
    End Function

    ''' <summary>Skips ALL_HEADERS (TDS 7.2+) and returns the offset after it.</summary>
    Private Shared Function SkipHeaders(msg As Byte()) As Integer
        If msg.Length < 4 Then Return 0
        Dim total = BitConverter.ToInt32(msg, 0)
        If total >= 4 AndAlso total <= msg.Length Then Return total
        Return 0
    End Function

    Private Sub SqlBatch(msg As Byte())
        Dim start = SkipHeaders(msg)
        Dim sql = Encoding.Unicode.GetString(msg, start, msg.Length - start)
        Dim w As New TdsWriter
        session.ExecuteBatch(sql, New Dictionary(Of String, TdsParam)(StringComparer.OrdinalIgnoreCase), w, False)
        w.SendTo(stream, packetSize)
    End Sub

    ''' <summary>
    ''' Only begin, commit and rollback requests act here. Any other request type, such as a save
    ''' point, gets a plain DONE and does nothing. The transaction name and isolation level sent
    ''' with the request are ignored, unlike SQL Server.
    ''' </summary>
    Private Sub TransactionManager(msg As Byte())
        Dim p = SkipHeaders(msg)
        Dim req = BitConverter.ToUInt16(msg, p)
        Dim w As New TdsWriter
        Try
            Select Case req
                Case 5 ' begin
                    Dim id = session.BeginTransaction()
                    w.EnvChangeBytes(8, BitConverter.GetBytes(id), New Byte() {})
                Case 7 ' commit
                    Dim id = session.Commit()
                    w.EnvChangeBytes(9, New Byte() {}, BitConverter.GetBytes(id))
                Case 8 ' rollback
                    Dim id = session.Rollback()
                    w.EnvChangeBytes(10, New Byte() {}, BitConverter.GetBytes(id))
            End Select
            w.Done(&HFD, TdsWriter.DONE_FINAL, 0, 0)
        Catch ex As Exception
            w.Error(3902, ex.Message)
            w.Done(&HFD, TdsWriter.DONE_ERROR, 0, 0)
        End Try
        w.SendTo(stream, packetSize)
    End Sub

    Private Sub Rpc(msg As Byte())
        Dim p = SkipHeaders(msg)
        Dim w As New TdsWriter
        Try
            Dim nameLen = BitConverter.ToUInt16(msg, p) : p += 2
            Dim procName As String
            If nameLen = &HFFFF Then
                Dim procId = BitConverter.ToUInt16(msg, p) : p += 2
                procName = If(procId = 10, "sp_executesql", "#" & procId)
            Else
                procName = Encoding.Unicode.GetString(msg, p, nameLen * 2) : p += nameLen * 2
            End If
            p += 2 ' option flags
            Dim params As New List(Of TdsParam)
            While p < msg.Length
                If msg(p) = &H80 OrElse msg(p) = &HFF Then Exit While ' batched RPCs are not sent by the program
                params.Add(ReadParam(msg, p))
            End While
            ' Only sp_executesql runs; any other procedure, whether named or given by id, gets
            ' error 2812 here, whereas SQL Server executes any existing stored procedure.
            If procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim sql = CStr(params(0).Value)
                Dim dict As New Dictionary(Of String, TdsParam)(StringComparer.OrdinalIgnoreCase)
                For i = 2 To params.Count - 1
                    dict(params(i).Name) = params(i)
                Next
                session.ExecuteBatch(sql, dict, w, True)
            Else
                w.Error(2812, "Could not find stored procedure '" & procName & "'.")
                w.Done(&HFE, TdsWriter.DONE_ERROR, 0, 0)
            End If
        Catch ex As Exception
            ' Every failure while parsing or running the call is reported as error 50000 with the
            ' exception text, rather than the specific error number SQL Server would send.
            w.Error(50000, ex.Message)
            w.Done(&HFE, TdsWriter.DONE_ERROR, 0, 0)
        End Try
        w.SendTo(stream, packetSize)
    End Sub

    Private Shared Function ReadPlp(msg As Byte(), ByRef p As Integer) As Byte()
        Dim total = BitConverter.ToUInt64(msg, p) : p += 8
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim chunk = BitConverter.ToInt32(msg, p) : p += 4
            If chunk = 0 Then Exit Do
            ms.Write(msg, p, chunk)
            p += chunk
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function LeUnsigned(msg As Byte(), p As Integer, n As Integer) As Long
        Dim v As Long = 0
        For i = n - 1 To 0 Step -1
            v = (v << 8) Or msg(p + i)
        Next
        Return v
    End Function

    ''' <summary>Reads one RPC parameter: B_VARCHAR name, status, TYPE_INFO, value.</summary>
    Public Shared Function ReadParam(msg As Byte(), ByRef p As Integer) As TdsParam
        Dim r As New TdsParam
        Dim nameLen = msg(p) : p += 1
        r.Name = Encoding.Unicode.GetString(msg, p, nameLen * 2) : p += nameLen * 2
        p += 1 ' status
        Dim t = msg(p) : p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                p += 1 ' max len
                Dim len = msg(p) : p += 1
                If len = 0 Then
                    r.Type = If(t = &H26, "INT", If(t = &H68, "BIT", If(t = &H6D, "FLOAT", If(t = &H6E, "DECIMAL", If(t = &H6F, "DATETIME", "GUID")))))
                    Return r
                End If
                Select Case t
                    Case &H26
                        Select Case len
                            Case 1 : r.Type = "TINYINT" : r.Value = CShort(msg(p))
                            Case 2 : r.Type = "SMALLINT" : r.Value = BitConverter.ToInt16(msg, p)
                            Case 4 : r.Type = "INT" : r.Value = BitConverter.ToInt32(msg, p)
                            Case Else : r.Type = "BIGINT" : r.Value = BitConverter.ToInt64(msg, p)
                        End Select
                    Case &H68 : r.Type = "BIT" : r.Value = CShort(If(msg(p) <> 0, 1, 0))
                    Case &H6D
                        If len = 4 Then
                            r.Type = "REAL" : r.Value = BitConverter.ToSingle(msg, p)
                        Else
                            r.Type = "FLOAT" : r.Value = BitConverter.ToDouble(msg, p)
                        End If
                    Case &H6E
                        r.Type = "DECIMAL"
                        If len = 4 Then
                            r.Value = BitConverter.ToInt32(msg, p) / 10000D
                        Else
                            Dim hi = CLng(BitConverter.ToInt32(msg, p))
                            Dim lo = CLng(BitConverter.ToUInt32(msg, p + 4))
                            r.Value = ((hi << 32) Or lo) / 10000D
                        End If
                    Case &H6F
                        r.Type = "DATETIME"
                        If len = 4 Then
                            r.Value = New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(msg, p)).AddMinutes(BitConverter.ToUInt16(msg, p + 2))
                        Else
                            Dim days = BitConverter.ToInt32(msg, p)
                            Dim ticks = BitConverter.ToUInt32(msg, p + 4)
                            r.Value = New DateTime(1900, 1, 1).AddDays(days).AddTicks(CLng(Math.Round(ticks * (TimeSpan.TicksPerSecond / 300.0))))
                        End If
                    Case &H24
                        Dim g(15) As Byte
                        Array.Copy(msg, p, g, 0, 16)
                        r.Type = "GUID" : r.Value = New Guid(g)
                End Select
                p += len
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                p += 1
                p += 1 ' precision
                Dim scale = msg(p) : p += 1
                Dim len = msg(p) : p += 1
                r.Type = "DECIMAL"
                If len > 0 Then
                    Dim sign = msg(p)
                    Dim mag(len - 1) As Byte
                    Array.Copy(msg, p + 1, mag, 0, len - 1)
                    Dim bi = New Numerics.BigInteger(mag)
                    Dim d = CDec(bi) / CDec(Math.Pow(10, scale))
                    r.Value = If(sign = 0, -d, d)
                    p += len
                End If
            Case &H28 ' DATEN
                Dim len = msg(p) : p += 1
                r.Type = "DATE"
                If len > 0 Then
                    r.Value = DateTime.MinValue.AddDays(LeUnsigned(msg, p, 3))
                    p += len
                End If
            Case &H29, &H2A, &H2B ' TIMEN, DATETIME2N, DATETIMEOFFSETN
                Dim scale = msg(p) : p += 1
                Dim len = msg(p) : p += 1
                r.Type = If(t = &H29, "TIME", "DATETIME")
                If len > 0 Then
                    Dim timeLen = If(scale <= 2, 3, If(scale <= 4, 4, 5))
                    Dim units = LeUnsigned(msg, p, timeLen)
                    Dim tod = New TimeSpan(CLng(units * Math.Pow(10, 7 - scale)))
                    If t = &H29 Then
                        r.Value = tod
                    Else
                        Dim days = LeUnsigned(msg, p + timeLen, 3)
                        r.Value = DateTime.MinValue.AddDays(days).Add(tod)
                    End If
                    p += len
                End If
            Case &HE7, &HEF, &HA7, &HAF ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim maxLen = BitConverter.ToUInt16(msg, p) : p += 2
                p += 5 ' collation
                Dim unicode = (t = &HE7 OrElse t = &HEF)
                Dim data As Byte()
                If maxLen = &HFFFF Then
                    data = ReadPlp(msg, p)
                Else
                    Dim len = BitConverter.ToUInt16(msg, p) : p += 2
                    If len = &HFFFF Then
                        data = Nothing
                    Else
                        data = New Byte(len - 1) {}
                        Array.Copy(msg, p, data, 0, len)
                        p += len
                    End If
                End If
                r.Type = "STRING"
                If data IsNot Nothing Then r.Value = If(unicode, Encoding.Unicode.GetString(data), Encoding.Latin1.GetString(data))
            Case &HA5, &HAD ' VARBINARY, BINARY
                Dim maxLen = BitConverter.ToUInt16(msg, p) : p += 2
                r.Type = "BINARY"
                If maxLen = &HFFFF Then
                    r.Value = ReadPlp(msg, p)
                Else
                    Dim len = BitConverter.ToUInt16(msg, p) : p += 2
                    If len <> &HFFFF Then
                        Dim data(len - 1) As Byte
                        Array.Copy(msg, p, data, 0, len)
                        r.Value = data
                        p += len
                    End If
                End If
            Case &H22, &H23, &H63 ' IMAGE, TEXT, NTEXT
                p += 4 ' max len
                If t <> &H22 Then p += 5
                Dim len = BitConverter.ToInt32(msg, p) : p += 4
                r.Type = If(t = &H22, "BINARY", "STRING")
                If len >= 0 Then
                    Dim data(len - 1) As Byte
                    Array.Copy(msg, p, data, 0, len)
                    p += len
                    If t = &H22 Then
                        r.Value = data
                    ElseIf t = &H63 Then
                        r.Value = Encoding.Unicode.GetString(data)
                    Else
                        r.Value = Encoding.Latin1.GetString(data)
                    End If
                End If
            Case Else
                Throw New NotSupportedException("parameter type 0x" & t.ToString("X2"))
        End Select
        Return r
    End Function

End Class
