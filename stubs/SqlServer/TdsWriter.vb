' SQL Server stand-in: builds TDS response tokens (LOGINACK, ENVCHANGE, COLMETADATA, ROW, DONE, ERROR) and frames them into packets.
Imports System.IO
Imports System.Numerics
Imports System.Text

''' <summary>TDS wire type of one result column.</summary>
Public Class TdsColumn
    Public Name As String
    ''' <summary>INT1, INT2, INT4, INT8, BIT, MONEY, SMALLMONEY, DECIMAL, REAL, FLOAT, DATETIME, DATE, NVARCHAR, NVARCHARMAX, VARBINARYMAX.</summary>
    Public Type As String
    Public Scale As Integer
End Class

Public Class TdsWriter
    Public ReadOnly Buf As New MemoryStream

    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub
    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub
    Public Sub I32(v As Integer)
        Dim a = BitConverter.GetBytes(v)
        Buf.Write(a, 0, 4)
    End Sub
    Public Sub I64(v As Long)
        Dim a = BitConverter.GetBytes(v)
        Buf.Write(a, 0, 8)
    End Sub
    Public Sub Bytes(a As Byte())
        Buf.Write(a, 0, a.Length)
    End Sub
    Public Sub BVarChar(s As String)
        B(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Sub UsVarChar(s As String)
        U16(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Writes a token whose body is built by body, with a 2-byte length.</summary>
    Private Sub LenToken(token As Integer, body As Action(Of TdsWriter))
        Dim w As New TdsWriter
        body(w)
        B(token)
        U16(CInt(w.Buf.Length))
        Bytes(w.Buf.ToArray())
    End Sub

    Public Sub EnvChange(type As Integer, newValue As String, oldValue As String)
        LenToken(&HE3, Sub(w)
                           w.B(type)
                           w.BVarChar(newValue)
                           w.BVarChar(oldValue)
                       End Sub)
    End Sub

    Public Sub EnvChangeBytes(type As Integer, newValue As Byte(), oldValue As Byte())
        LenToken(&HE3, Sub(w)
                           w.B(type)
                           w.B(newValue.Length) : w.Bytes(newValue)
                           w.B(oldValue.Length) : w.Bytes(oldValue)
                       End Sub)
    End Sub

    ''' <summary>
    ''' Every login acknowledgement sends the same fixed interface and version bytes and the same
    ''' product name, whatever the client asked for, whereas SQL Server reports its own TDS version
    ''' and build.
    ''' </summary>
    Public Sub LoginAck()
        LenToken(&HAD, Sub(w)
                           w.B(1)
                           w.Bytes({&H74, 0, 0, 4})
                           w.BVarChar("Microsoft SQL Server")
                           w.Bytes({13, 0, &HF, &HA0})
                       End Sub)
    End Sub

    ''' <summary>
    ''' Every error is sent with state 1, the fixed server name SQLSTANDIN, an empty procedure name
    ''' and line number 1, whereas SQL Server reports the real state, server, procedure and line of
    ''' the statement that failed.
    ''' </summary>
    Public Sub [Error](number As Integer, message As String, Optional cls As Integer = 16)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        LenToken(&HAA, Sub(w)
                           w.I32(number)
                           w.B(1)
                           w.B(cls)
                           w.UsVarChar(message)
                           w.BVarChar("SQLSTANDIN")
                           w.BVarChar("")
                           w.I32(1)
                       End Sub)
    End Sub

    Public Const DONE_FINAL = 0, DONE_MORE = 1, DONE_ERROR = 2, DONE_COUNT = &H10, DONE_ATTN = &H20

    Public Sub Done(token As Integer, status As Integer, curCmd As Integer, rowCount As Long)
        B(token)
        U16(status)
        U16(curCmd)
        I64(rowCount)
    End Sub

    Public Sub ReturnStatus(v As Integer)
        B(&H79)
        I32(v)
    End Sub

    ''' <summary>
    ''' Every column is described with user type 0 and the same flags, and every DECIMAL is
    ''' described as precision 38 with only its scale taken from the column, whereas SQL Server
    ''' describes each column's declared nullability and precision.
    ''' </summary>
    Public Sub ColMetadata(cols As List(Of TdsColumn))
        B(&H81)
        U16(cols.Count)
        For Each c In cols
            I32(0)
            U16(&H9) ' nullable, updatable
            Select Case c.Type
                Case "INT1" : B(&H26) : B(1)
                Case "INT2" : B(&H26) : B(2)
                Case "INT4" : B(&H26) : B(4)
                Case "INT8" : B(&H26) : B(8)
                Case "BIT" : B(&H68) : B(1)
                Case "MONEY" : B(&H6E) : B(8)
                Case "SMALLMONEY" : B(&H6E) : B(4)
                Case "DECIMAL" : B(&H6A) : B(17) : B(38) : B(c.Scale)
                Case "REAL" : B(&H6D) : B(4)
                Case "FLOAT" : B(&H6D) : B(8)
                Case "DATETIME" : B(&H6F) : B(8)
                Case "DATE" : B(&H28)
                Case "NVARCHAR" : B(&HE7) : U16(8000) : Bytes(Collation)
                Case "NVARCHARMAX" : B(&HE7) : U16(&HFFFF) : Bytes(Collation)
                Case "VARBINARYMAX" : B(&HA5) : U16(&HFFFF)
                Case Else : Throw New InvalidOperationException("type " & c.Type)
            End Select
            BVarChar(c.Name)
        Next
    End Sub

    Private Shared ReadOnly BaseDate As New DateTime(1900, 1, 1)

    Public Sub Row(cols As List(Of TdsColumn), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Value(cols(i), values(i))
        Next
    End Sub

    Private Sub Plp(data As Byte())
        If data Is Nothing Then
            I64(-1)
            Return
        End If
        I64(data.Length)
        If data.Length > 0 Then
            I32(data.Length)
            Bytes(data)
        End If
        I32(0)
    End Sub

    Private Sub Value(c As TdsColumn, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case c.Type
            Case "NVARCHAR"
                If isNull Then U16(&HFFFF) : Return
                Dim a = Encoding.Unicode.GetBytes(TextOf(v))
                U16(a.Length) : Bytes(a)
                Return
            Case "NVARCHARMAX"
                Plp(If(isNull, Nothing, Encoding.Unicode.GetBytes(TextOf(v))))
                Return
            Case "VARBINARYMAX"
                Plp(If(isNull, Nothing, DirectCast(v, Byte())))
                Return
        End Select
        If isNull Then
            B(0)
            Return
        End If
        Select Case c.Type
            Case "INT1" : B(1) : B(CInt(Convert.ToInt64(v)))
            Case "INT2" : B(2) : U16(CInt(Convert.ToInt64(v)))
            Case "INT4" : B(4) : I32(CInt(Convert.ToInt64(v)))
            Case "INT8" : B(8) : I64(Convert.ToInt64(v))
            Case "BIT"
                B(1)
                If TypeOf v Is Boolean Then B(If(CBool(v), 1, 0)) Else B(If(Convert.ToInt64(v) <> 0, 1, 0))
            Case "MONEY"
                Dim m = CLng(Math.Round(Convert.ToDecimal(v) * 10000D))
                Dim low = m And &HFFFFFFFFL
                B(8) : I32(CInt(m >> 32)) : I32(CInt(If(low > Integer.MaxValue, low - &H100000000L, low)))
            Case "SMALLMONEY"
                B(4) : I32(CInt(Math.Round(Convert.ToDecimal(v) * 10000D)))
            Case "DECIMAL"
                Dim d = Math.Round(Convert.ToDecimal(v), c.Scale, MidpointRounding.AwayFromZero)
                Dim bi = New BigInteger(d * CDec(Math.Pow(10, c.Scale)))
                B(17)
                B(If(bi.Sign < 0, 0, 1))
                Dim mag = BigInteger.Abs(bi).ToByteArray()
                Dim a(15) As Byte
                Array.Copy(mag, a, Math.Min(mag.Length, 16))
                Bytes(a)
            Case "REAL" : B(4) : Bytes(BitConverter.GetBytes(Convert.ToSingle(v)))
            Case "FLOAT" : B(8) : Bytes(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case "DATETIME"
                Dim dt = ToDateTime(v)
                Dim days = CInt(Math.Floor((dt.Date - BaseDate).TotalDays))
                Dim ticks = CLng(Math.Round(dt.TimeOfDay.Ticks / (TimeSpan.TicksPerSecond / 300.0)))
                B(8) : I32(days) : I32(CInt(ticks))
            Case "DATE"
                Dim days = CInt((ToDateTime(v).Date - DateTime.MinValue).TotalDays)
                B(3) : B(days) : B(days >> 8) : B(days >> 16)
        End Select
    End Sub

    Private Shared Function ToDateTime(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return DirectCast(v, DateTime)
        If TypeOf v Is DateOnly Then Return DirectCast(v, DateOnly).ToDateTime(TimeOnly.MinValue)
        If TypeOf v Is DateTimeOffset Then Return DirectCast(v, DateTimeOffset).DateTime
        Return Convert.ToDateTime(v)
    End Function

    Public Shared Function TextOf(v As Object) As String
        If TypeOf v Is String Then Return DirectCast(v, String)
        If TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
        Return v.ToString()
    End Function

    ''' <summary>Frames the buffer into packets of the given type and size and writes them.</summary>
    Public Sub SendTo(stream As Stream, packetSize As Integer, Optional type As Integer = 4)
        Dim data = Buf.ToArray()
        Dim maxBody = packetSize - 8
        Dim offset = 0
        Dim id = 1
        Do
            Dim n = Math.Min(maxBody, data.Length - offset)
            Dim last = offset + n >= data.Length
            ' The two session id bytes of the header are always 0, whereas SQL Server writes the
            ' connection's session id there.
            Dim hdr As Byte() = {CByte(type), CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}
            stream.Write(hdr, 0, 8)
            stream.Write(data, offset, n)
            offset += n
            id += 1
            If last Then Exit Do
        Loop
        stream.Flush()
        Buf.SetLength(0)
    End Sub
End Class
