' Drives a fiscal device over a serial port. Abrir sets up and opens the shared port, Enviar
' frames a numbered command with its parameters and checksum and writes it, and the DataReceived
' handler gathers the reply and splits it into fields. All state is shared. Abrir must run first.
' Enviar clears buff and nmsn before each write, so sending again before a reply arrives discards
' what was buffered.
Imports System.IO.Ports
Imports System.Text

Public Class oMelriliaFiscalDriver
    Public Shared WithEvents SerialPort As New SerialPort
    ''' <summary>
    ''' Frame sequence number, sent as a single character. It runs from 32 through 127 and then
    ''' starts again at 32.
    ''' </summary>
    Private Shared nsec As Integer = 32
    Private Shared nmsn As Integer 'para verificar si está completa la cadena de caracteres de respuesta

    Public Shared buff As String
    ''' <summary>
    ''' Fields of the latest reply that follow its first FS, in 21 slots (indices 0 to 20).
    ''' </summary>
    Public Shared resp(20) As String

    Public Shared Sub Abrir(nombre As String, baudrate As Integer)
        SerialPort.PortName = nombre
        SerialPort.BaudRate = baudrate
        SerialPort.DataBits = 8
        SerialPort.Parity = Parity.None
        SerialPort.DtrEnable = False
        SerialPort.ReadBufferSize = 20448
        SerialPort.WriteBufferSize = 1024 '0400
        SerialPort.WriteTimeout = 10000

        SerialPort.Encoding = System.Text.Encoding.Default
        SerialPort.Open()
        ' Each newly opened port restarts frame numbering at 32.
        nsec = 32
    End Sub

    Public Shared Sub Enviar(ncomando As Integer, Optional p1 As String = "", Optional p2 As String = "", Optional p3 As String = "", Optional p4 As String = "", Optional p5 As String = "", Optional p6 As String = "", Optional p7 As String = "", Optional p8 As String = "", Optional p9 As String = "", Optional p10 As String = "", Optional p11 As String = "", Optional p12 As String = "")
        'envia un comando estructurado
        'inicio=02h; nsec=<32>; ncomando=<&C20(32+)-&D4FF(32+) Down; parámetro [<FS=1C>; parámetro]...; fin=03h; csum=<Suma Acumulada>
        Dim Comando As String = ""

        ' Keeps the sequence character between 32 and 127. After 127 is sent, nsec becomes 128, so
        ' the next frame uses 32.
        If nsec > 127 Then nsec = 32
        Comando = Chr(2)
        Comando &= Chr(nsec)
        Comando &= Chr(ncomando)


        ' Trailing empty parameters are left out; an empty parameter before a non-empty one still
        ' gets its FS, so later parameters keep their positions.
        If (p1 & p2 & p3 & p4 & p5 & p6 & p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p1
        If (p2 & p3 & p4 & p5 & p6 & p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p2
        If (p3 & p4 & p5 & p6 & p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p3
        If (p4 & p5 & p6 & p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p4
        If (p5 & p6 & p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p5
        If (p6 & p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p6
        If (p7 & p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p7
        If (p8 & p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p8
        If (p9 & p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p9
        If (p10 & p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p10
        If (p11 & p12) <> "" Then Comando &= EPSON_CHAR_FS & p11
        If p12 <> "" Then Comando &= EPSON_CHAR_FS & p12

        Comando &= Chr(3)

        'CALCULOS DEL CHECKSUM
        Dim csum As Integer = 0
        For i = 0 To Comando.Length - 1
            csum += Asc(Comando(i))
        Next

        ' The checksum is the sum of character codes from STX through ETX, written in hex and
        ' padded on the left with spaces to four characters. If it is longer, only the last four
        ' digits are kept. Example: STX(2), nsec 32, command 42 and ETX(3) sum to 79, which is
        ' sent as two spaces and "4F".
        Comando &= Right("    " & Hex(csum), 4)

        ' Clearing the reply state before writing keeps bytes of an earlier reply out of the new
        ' parse.
        nmsn = 0
        buff = ""

        'enviar comando
        SerialPort.Write(Comando)

        nsec = nsec + 1
    End Sub


    Public Shared Sub SerialPort_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        Try
            Dim data As String = SerialPort.ReadExisting()
            For X As Integer = 0 To data.Length - 1
                buff &= data(X)
            Next
            ' Counts the chunks received since the last Enviar, because one reply may arrive
            ' across several events.
            nmsn += 1


        Catch ex As Exception
            ' After an error, the handler still goes on to parse whatever buff already holds.
            MsgBox(ex.Message)
        End Try

        ' resp is rebuilt from the whole of buff on every event, so a partly received reply yields
        ' only partial fields.
        For i = 0 To 20
            resp(i) = ""
        Next

        Dim ic = 0
        While ic < buff.Length - 1
            If Asc(buff.Substring(ic, 1)) = 28 Then
                Exit While
            End If
            ic = ic + 1
        End While
        ' Everything up to and including the first FS is skipped. If no FS appears before the last
        ' character, ic moves past the end and no fields are filled.
        ic = ic + 1
        If ic > buff.Length - 1 Then Exit Sub
        Dim ir = 0
        ' Each field ends at FS or ETX, and characters after ETX form one more field. resp has 21
        ' slots, so fields beyond those are not stored.
        While (ic <= buff.Length - 1) AndAlso ir <= resp.Length - 1
            Dim isp = ic
            While ic <= buff.Length - 1
                If Asc(buff.Substring(ic, 1)) = 28 Or Asc(buff.Substring(ic, 1)) = 3 Then
                    Exit While
                End If
                ic = ic + 1
            End While
            Dim fsp = ic - 1
            ' Two adjacent delimiters give an empty field, because fsp - isp + 1 is then zero.
            resp(ir) = buff.Substring(isp, fsp - isp + 1)
            ir = ir + 1
            ic = ic + 1
        End While

    End Sub



End Class
