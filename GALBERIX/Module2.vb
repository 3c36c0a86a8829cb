' Collects standalone helpers. They round amounts, validate dates and MM/YYYY periods, and convert
' periods to and from YYYY/MM. They spell amounts out in Spanish words and adapt number text to
' the culture's separators. They also compute barcode check digits, pack serial strings into
' 16-bit words and back, read files, query an SNTP server, send mail and change a database's
' compatibility level. Most functions stand alone; MontoLetras is the one that delegates, passing
' the integer part to the recursive TraduceEnteroEnLetras. Several helpers read
' CultureInfo.CurrentCulture, so their output follows the machine's regional settings. The period
' helpers take fixed character positions and assume MM/YYYY or YYYY/MM input.
Imports Fenix_Mensajes_Pantalla.oMensaje
Imports Fenix_Datos_GT.mDB
Imports System.ComponentModel
Imports System.Globalization
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports System.Drawing.Printing
Imports GALBERIX.oBarcode
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT
Imports System.Runtime.InteropServices
Imports System.IO
Imports Newtonsoft.Json
Imports System.Net
Imports System.Text.RegularExpressions

Module Module2

    ''' <summary>
    ''' Example with 2 decimals: 1.235 becomes 123.5 + 0.5 = 124, which truncates to 124 and gives
    ''' 1.24. Int only ever sees a non-negative value here, so it acts as plain truncation.
    ''' </summary>
    Public Function Redondeo(ByVal importe As Decimal, ByVal decimales As Integer) As Decimal
        ' Rounds half away from zero: with 0 decimals, 2.5 gives 3 and -2.5 gives -3. The power of
        ' ten is converted to Decimal, so the arithmetic runs in Decimal.
        Return Math.Sign(importe) * Int(Math.Abs(importe) * CDec(10 ^ decimales) + 0.5D) / CDec(10 ^ decimales)
    End Function


    '*************************
    ' validacion de una fecha
    '*************************
    Public Function FechaOk(ByVal fecha As Date) As Boolean
        ' Both bounds are inclusive at midnight. A date later in the day on 1 January 2999, or any
        ' later date, is rejected.
        If fecha < DateSerial(1900, 1, 1) Then
            Return False 'FECHA INFERIOR
        ElseIf fecha > DateSerial(2999, 1, 1) Then
            Return False 'FECHA SUPERIOR
        Else
            Return True 'OK
        End If
    End Function

    '*************************
    ' validacion de un cheque
    '*************************
    Public Function FechaChequesOk(ByVal sFecha As String) As Boolean
        Dim dFecha As Date
        ' Length is checked before parsing, so a parseable short form such as "1/1/2020" (8
        ' characters) is rejected. TryParse then reads the text with the current culture's date
        ' order.
        If sFecha.Length < 10 Then
            Return False
        End If
        If Not DateTime.TryParse(sFecha, dFecha) Then
            Return False
        ElseIf dFecha < DateSerial(2000, 1, 1) Then
            Return False 'FECHA INFERIOR
        ElseIf dFecha > DateSerial(2050, 1, 1) Then
            Return False 'FECHA SUPERIOR
        Else
            Return True 'OK
        End If
    End Function

    '*************************
    ' validacion de un periodo
    '*************************
    Public Function PeriodoOk(ByVal periodo As String) As Boolean
        ' Accepts only the 7-character MM/YYYY shape. "99/9999" and "00/0000" pass as special
        ' values without any date check.
        If periodo.Length <> 7 Then
            Return False
        ElseIf periodo <> "99/9999" And periodo <> "00/0000" Then
            'valida si existe la fecha
            If Not IsDate(("01" & "/" & periodo.Substring(0, 2) & "/" & periodo.Substring(3, 4))) Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    '*******************************************************
    'Retorna el periodo en formato YYYY/MM
    '*******************************************************
    Public Function GetPeriodoYYYYMM(ByVal anio As Int16, ByVal mes As Int16) As String
        ' Zero-pads both parts: year 2024, month 3 gives "2024/03".
        Return Format(anio, "0000") & "/" & Format(mes, "00")
    End Function

    '*******************************************************
    'Retorna el periodo en formato MM/YYYY
    '*******************************************************
    Public Function GetPeriodoMMYYYY(ByVal anio As Int16, ByVal mes As Int16) As String
        ' Year 2024, month 3 gives "03/2024".
        Return Format(mes, "00") & "/" & Format(anio, "0000")
    End Function

    '*******************************************************
    'Retorna el periodo en formato YYYY/MM a partir de MM/YYYY
    '*******************************************************
    Public Function GetPeriodoYYYYMM(ByVal periodo As String) As String
        ' Expects MM/YYYY: "03/2024" gives "2024/03". Input shorter than 7 characters throws
        ' ArgumentOutOfRangeException.
        Return periodo.Substring(3, 4) & "/" & periodo.Substring(0, 2)
    End Function

    '*******************************************************
    'Retorna el periodo en formato MM/YYYY a partir de YYYY/MM
    '*******************************************************
    Public Function GetPeriodoMMYYYY(ByVal periodo As String) As String
        ' Expects YYYY/MM: "2024/03" gives "03/2024".
        Return periodo.Substring(5, 2) & "/" & periodo.Substring(0, 4)
    End Function

    '*******************************************************
    'Retorna el ultimo periodo en formato MM/YYYY
    '*******************************************************
    Public Function PeriodoUnMesAtras() As String
        ' Day 0 rolls back to the last day of the previous month, so a date in March 2024 yields
        ' "02/2024" and any January date yields December of the year before. In a .NET custom
        ' format the "/" becomes the culture's date separator.
        Return Format(DateSerial(Year(Today), Month(Today), 0), "MM/yyyy")
    End Function

    '*******************************************************
    ' convierte un monto...
    'en un escrito en letras
    '*******************************************************
    Public Function MontoLetras(ByVal Importe As Decimal) As String
        ' Traced example: 1234.567 becomes "mil doscientos treinta y cuatro con 56/100 .-". Cents
        ' are truncated, not rounded.
        Dim unidad As Decimal
        Dim decimales As Decimal
        Dim sDecimales As String
        '*****************************
        ' manejo el signo
        Dim SignoNumerico As Decimal
        ' SignoNumerico is the absolute value truncated to cents. Sign times Fix keeps both signs
        ' positive, e.g. -1234.567 gives Fix(-123456.7) / 100 = -1234.56, and multiplying by the
        ' sign -1 gives 1234.56.
        Dim SignoLetras As String
        '*****************************
        SignoNumerico = Math.Sign(Importe) * Fix(Importe * 100) / 100
        'descompone el numero en unidades y decimales
        unidad = Fix(SignoNumerico)
        ' Since SignoNumerico is non-negative, this is the fractional part in the range 0 to 0.99.
        decimales = (SignoNumerico - Fix(SignoNumerico))
        '*****************************
        ' analiza los decimales
        'descompone decimales
        If decimales <> 0 Then
            ' The fraction already has at most two decimals, so times 100 it is an exact 1 to 99.
            ' Single digits are not padded: 0.05 gives " con 5/100 .-".
            sDecimales = " con " & Convert.ToInt32((decimales - Fix(decimales)) * 100) & "/100 .-"
        Else : sDecimales = " .-"
        End If
        '*****************************
        ' maneja el signo
        If Importe >= 0 OrElse SignoNumerico = 0 Then
            ' Amounts that truncate to zero cents, such as -0.004, get no "menos" prefix.
            SignoLetras = ""
        Else : SignoLetras = "menos "
        End If
        '*****************************
        ' traduce en letras la unidad
        Return SignoLetras & TraduceEnteroEnLetras(Convert.ToInt64(Fix(unidad))) & sDecimales
    End Function

    '*******************************************************
    'Traduce a letras un entero...
    '*******************************************************
    Private Function TraduceEnteroEnLetras(ByVal monto_entero As Long) As String
        ' Stays empty when no Select case matches, which happens for negatives and for values of
        ' 1,000,000,000 or more.
        Dim monto_a_letras As String = ""
        ' Values 0 to 29 each have their own word, because in Spanish 21 to 29 are single words.
        ' Index 1 is "un", so composed numbers end in "un".
        Dim unidades(29) As String
        Dim decenas(10) As String
        ' Indexed by the hundreds digit. Exactly 100 is handled separately as "cien".
        Dim centenas(10) As String
        '************************************************************************************************
        '************************************************************************************************
        unidades(0) = "cero"
        unidades(1) = "un"
        unidades(2) = "dos"
        unidades(3) = "tres"
        unidades(4) = "cuatro"
        unidades(5) = "cinco"
        unidades(6) = "seis"
        unidades(7) = "siete"
        unidades(8) = "ocho"
        unidades(9) = "nueve"
        unidades(10) = "diez"
        unidades(11) = "once"
        unidades(12) = "doce"
        unidades(13) = "trece"
        unidades(14) = "catorce"
        unidades(15) = "quince"
        unidades(16) = "dieciseis"
        unidades(17) = "diecisiete"
        unidades(18) = "dieciocho"
        unidades(19) = "diecinueve"
        unidades(20) = "veinte"
        unidades(21) = "veintiuno"
        unidades(22) = "veintidos"
        unidades(23) = "veintitres"
        unidades(24) = "veinticuatro"
        unidades(25) = "veinticinco"
        unidades(26) = "veintiseis"
        unidades(27) = "veintisiete"
        unidades(28) = "veintiocho"
        unidades(29) = "veintinueve"
        '******************************
        decenas(1) = "diez"
        decenas(2) = "veinte"
        decenas(3) = "treinta"
        decenas(4) = "cuarenta"
        decenas(5) = "cincuenta"
        decenas(6) = "sesenta"
        decenas(7) = "setenta"
        decenas(8) = "ochenta"
        decenas(9) = "noventa"
        '******************************
        centenas(1) = "ciento"
        centenas(2) = "doscientos"
        centenas(3) = "trescientos"
        centenas(4) = "cuatrocientos"
        centenas(5) = "quinientos"
        centenas(6) = "seiscientos"
        centenas(7) = "setecientos"
        centenas(8) = "ochocientos"
        centenas(9) = "novecientos"
        '********************************************
        ' descompone el monto en variantes para letras
        Dim monto_a_letras1 As String = Trim(monto_entero.ToString)
        Select Case monto_entero
            Case 0 To 29 '-----------------------------------------------
                ' The decimal string is converted implicitly to the array index.
                monto_a_letras = unidades(monto_a_letras1)
            Case 30 To 99 '----------------------------------------------
                ' Tens digit picks the word. A non-zero units digit adds " y " and the unit: 47
                ' gives "cuarenta y siete", 40 gives "cuarenta", 31 gives "treinta y un".
                monto_a_letras = decenas(Integer.Parse(monto_a_letras1.Substring(0, 1)))
                If Integer.Parse(monto_a_letras1.Substring(monto_a_letras1.Length - 1, 1)) <> 0 Then
                    monto_a_letras = monto_a_letras & " y " _
                                      & unidades(Integer.Parse(monto_a_letras1.Substring(monto_a_letras1.Length - 1, 1)))
                End If
            Case 100 To 999 '--------------------------------------------
                ' Only exactly 100 is "cien". 101 to 199 start with "ciento".
                If CLng(monto_a_letras1) = 100 Then
                    monto_a_letras = "cien"
                Else
                    monto_a_letras = centenas(Integer.Parse(monto_a_letras1.Substring(0, 1)))
                    ' The last two digits recurse only when non-zero: 305 gives "trescientos" then
                    ' "cinco", while 300 stays "trescientos".
                    If CLng(monto_a_letras1.Substring(monto_a_letras1.Length - 2, 2)) <> 0 Then
                        monto_a_letras = monto_a_letras & " " & TraduceEnteroEnLetras(Long.Parse(monto_a_letras1.Substring(monto_a_letras1.Length - 2, 2)))
                    End If
                End If
            Case 1000 To 999999 '----------------------------------------
                ' Everything before the last three digits counts thousands. A count of 1 is just
                ' "mil"; otherwise it recurses, so 21000 gives "veintiuno mil".
                If Long.Parse(monto_a_letras1.Substring(0, monto_a_letras1.Length - 3)) = 1 Then
                    monto_a_letras = "mil"
                Else
                    monto_a_letras = TraduceEnteroEnLetras(Long.Parse(monto_a_letras1.Substring(0, monto_a_letras1.Length - 3))) & " mil"
                End If
                ' The remainder below 1000 is appended only when non-zero: 1234 gives "mil
                ' doscientos treinta y cuatro".
                If CLng(monto_a_letras1.Substring(monto_a_letras1.Length - 3, 3)) <> 0 Then
                    monto_a_letras = monto_a_letras & " " & TraduceEnteroEnLetras(Long.Parse(monto_a_letras1.Substring(monto_a_letras1.Length - 3, 3)))
                End If
            Case 1000000 To 999999999 '---------------------------------
                ' The same scheme one level up: a count of 1 gives "un millon". 2,500,000 gives
                ' "dos millones" plus Traduce(500000), which is "quinientos mil".
                If Integer.Parse(monto_a_letras1.Substring(0, monto_a_letras1.Length - 6)) = 1 Then
                    monto_a_letras = "un millon"
                Else
                    monto_a_letras = TraduceEnteroEnLetras(Long.Parse(monto_a_letras1.Substring(0, monto_a_letras1.Length - 6))) & " millones"
                End If
                If Long.Parse(monto_a_letras1.Substring(monto_a_letras1.Length - 6, 6)) <> 0 Then
                    monto_a_letras = monto_a_letras _
                                     & " " & TraduceEnteroEnLetras(Long.Parse(monto_a_letras1.Substring(monto_a_letras1.Length - 6, 6)))
                End If
        End Select
        '**************************************************
        Return monto_a_letras
    End Function

    Public Function ValidaDireccionEmail(email As String) As Boolean
        ' VB string equality treats Nothing as empty, so a Nothing address also returns False
        ' before the regex runs.
        If email = String.Empty Then
            Return False
        Else
            Dim strRegex As String = "^[\w._%-]+@[\w.-]+\.[a-zA-Z]{2,4}$"
            Dim re As Regex = New Regex(strRegex)
            ' A failed match has no captures, so a non-zero count means the whole pattern matched.
            Return re.Match(email).Captures.Count <> 0
        End If
    End Function

    'Reemplaza el punto decimal por el separador decimal de windows, a veces es la coma, a veces el punto, depende de la configuracion regional de windows
    Public Function ReemplazoPuntoDecimalConSeparadorDecimalWindows(ByVal texto As String) As String
        ' InStr gives the 1-based position of the first dot, or 0 when there is none.
        Dim bReemplazo = InStr(texto, ".")
        Dim textoLocal = texto
        Dim separadorDecimal = SeparadorDecimalWindows()

        While bReemplazo > 0
            ' Positions are found in the original text but applied to the copy. The two stay
            ' aligned while the separator is one character, e.g. "1.234.5" with a comma becomes
            ' "1,234,5".
            textoLocal = Left$(textoLocal, bReemplazo - 1) & separadorDecimal & Mid$(textoLocal, bReemplazo + 1)
            ' Searching resumes just past the dot that was replaced.
            bReemplazo = InStr(bReemplazo + 1, texto, ".")
        End While

        Return textoLocal
    End Function

    '****************************************************
    ' genera el codigo de barras propio
    ' el codigo tiene 12 digitos + 1 del checksum
    Public Function GenerarCodigoBarrasPropio(ByVal codigo_item_venta As String) As String
        Dim tmp As String
        '********************************************
        tmp = "901" & Format(Long.Parse(codigo_item_venta), "000000000")
        '********************************************
        Return tmp & oBarcode.DigitoVerificadorEAN13(tmp)
        '********************************************

    End Function

    Public Function CadenaNumeroSinError(ByVal s As String) As String
        ' Replaces every dot with the current culture's decimal separator in one call.
        Return Replace(s, ".", SeparadorDecimalWindows())
    End Function

    Public Function SeparadorDecimalWindows() As String
        ' Read from the current thread culture on each call, so it follows the regional settings
        ' in effect.
        Return System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    End Function

    Public Function SeparadorMillares() As String
        Return System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator
    End Function

    Public Function GetMesPeriodo(ByVal periodo As String) As Int16
        ' Expects MM/YYYY: the month is the first two characters.
        Return Int16.Parse(periodo.Substring(0, 2))
    End Function

    Public Function GetAnioPeriodo(ByVal periodo As String) As Int16
        ' The year is read from index 3, skipping the separator at index 2.
        Return Int16.Parse(periodo.Substring(3, 4))
    End Function

    Public Function FormatoCuit(ByVal cuit As String) As String
        ' Needs at least 11 characters: "12345678901" gives "12-34567890-1". Shorter input throws.
        Return cuit.Substring(0, 2) & "-" & cuit.Substring(2, 8) & "-" & cuit.Substring(10, 1)
    End Function

    Public Function Sincomas(ByVal texto As String) As String
        Dim txt = texto
        ' Replace removes every comma at once, so the loop exits after a single pass.
        While Not InStr(txt, ",") = 0
            txt = Replace(txt, ",", "")
        End While
        Return txt
    End Function

    Public Function SinSeparadorDecimal(ByVal texto As String) As String
        Dim txt = texto
        Dim point As String

        ' Removes the culture's decimal separator, not necessarily a dot.
        point = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        While Not InStr(txt, point) = 0
            txt = Replace(txt, point, "")
        End While
        Return txt

    End Function

    Public Sub SEND_MAIL(ByVal address_to As String, ByVal address_from As String, ByVal displayName As String, ByVal subject As String, ByVal body As String, ByVal Attachments As String(), ByVal enviarme_copia As Boolean)

        ' Reads each SMTP setting for REGISTRO_CUIT from oTABLA_CUITS. Passes them, with the
        ' recipient, subject, body and attachment paths, to AlsaTro.oMail.Send.
        AlsaTro.oMail.Send(oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(REGISTRO_CUIT),
                              oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PASSWORD(REGISTRO_CUIT),
                              oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(REGISTRO_CUIT),
                              oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(REGISTRO_CUIT),
                              oTABLA_CUITS.SELECT_FE_MAIL_SMTP_ENABLE_SSL(REGISTRO_CUIT),
                              oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(REGISTRO_CUIT),
                              oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(REGISTRO_CUIT), address_to, "", subject, body, Attachments)

    End Sub

    '*****************************************************
    Public Function DecodificaNumeroSerie(ByVal word1 As UInt16, ByVal word2 As UInt16, ByVal word3 As UInt16, ByVal word4 As UInt16) As String
        ' Splits each 16-bit word into high byte then low byte and turns the eight bytes into
        ' eight characters with Chr. This reverses CodificaNumeroSerieWord for words 1 to 4.
        Dim bytes(7) As Byte
        '************************************************************************
        bytes(0) = word1 >> 8
        bytes(1) = word1 And &HFF
        bytes(2) = word2 >> 8
        bytes(3) = word2 And &HFF
        bytes(4) = word3 >> 8
        bytes(5) = word3 And &HFF
        bytes(6) = word4 >> 8
        bytes(7) = word4 And &HFF
        '************************************************************************
        Return Chr(bytes(0)) & Chr(bytes(1)) & Chr(bytes(2)) & Chr(bytes(3)) & Chr(bytes(4)) & Chr(bytes(5)) & Chr(bytes(6)) & Chr(bytes(7))
        '************************************************************************

    End Function

    '###################################################################################################
    Public Function CodificaNumeroSerieWord(ByVal serial As String, ByVal indice As Integer) As UInt16
        Dim word As UInt16
        Dim byte1 As Byte
        Dim byte2 As Byte
        '***************************************************************************
        byte1 = Asc(serial.Substring((indice * 2 - 2), 1))
        byte2 = Asc(serial.Substring((indice * 2 - 1), 1))
        ' The first character is the high byte: "AB" gives 65 * 256 + 66 = 16706.
        word = CUShort(byte1) << 8 Or byte2
        '***************************************************************************
        Return word
        '***************************************************************************
    End Function

    Public Function CODIGO_BARRAS_FE_VERIFICADOR(ByVal Entrada As String) As String
        ' Digits are weighted from the right, 3, 1, 3, 1 and so on, summed, and the check digit is
        ' (10 - sum mod 10) mod 10. Example "123": 3*3 + 2*1 + 1*3 = 14, 14 mod 10 = 4, result
        ' "6".
        Dim Accumulator As Integer = 0
        Dim MultiplicationFactor As Integer = 1
        Dim Checksum As Integer
        Dim StringLen As Integer
        Dim RightString As Integer

        Entrada = Entrada.Trim
        StringLen = Entrada.Length
        '###################################################################
        ' calcula desde la derecha
        For RightString = StringLen - 1 To 0 Step -1
            ' MultiplicationFactor starts at 1 (odd, weight 3) for the rightmost digit. A
            ' non-digit character makes CInt throw. Empty input sums to 0 and returns "0".
            Accumulator = Accumulator + (CInt(Entrada.Substring(RightString, 1)) * CInt(IIf(MultiplicationFactor Mod 2 = 0, 1, 3)))
            MultiplicationFactor = MultiplicationFactor + 1
        Next RightString
        '###################################################################
        Checksum = Accumulator Mod 10
        ' IIf returns Object, so the chosen Integer is converted to its text form here.
        Return IIf(Checksum = 0, 0, 10 - Checksum).ToString.Trim
        '###################################################################
    End Function

    Public Function ReadBinaryFile(ByVal fileName As String) As Byte()
        Dim size As Integer
        Dim bytes As Byte()

        Using strmReader As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            ' ReDim takes an upper bound, hence Length - 1. An empty file gives bound -1, a
            ' zero-length array. Files of 2 GB or more overflow Convert.ToInt32.
            size = Convert.ToInt32(strmReader.Length - 1)
            ReDim bytes(size)
            strmReader.Read(bytes, 0, bytes.Length)
        End Using
        '************************************
        Return bytes
    End Function

    Public Function ObtenerHoraDesdeSNTP(ByVal ntpServer As String) As Date

        ' Port 0 lets the system pick any free local port for the reply.
        Dim LocalEndPoint As New System.Net.IPEndPoint(IPAddress.Any, 0)
        Using udpClient As New System.Net.Sockets.UdpClient(LocalEndPoint) 'Creamos un cliente UDP
        Dim ntpData(47) As Byte 'Creamos un margen de 48 bytes para datos de fecha y hora
        ntpData(0) = &HB 'Es la versión 1 y solicitud del modo 3 (cliente)
        ' With a 1-second limit, Receive throws SocketException when the server does not answer in
        ' time.
        udpClient.Client.ReceiveTimeout = 1000 'Establecemos el tiempo de espera antes de recibir un tiempo de espera de lectura
        udpClient.Client.SendTimeout = 1000
        udpClient.Send(ntpData, ntpData.GetLength(0), ntpServer, 123) 'Enviamos los datos del NTP al servidor NTP 123
        ' Receive also overwrites LocalEndPoint with the address the reply came from.
        ntpData = udpClient.Receive(LocalEndPoint) 'obtenemos los datos recibidos

        'De los datos recibidos se extraen los datos de tiempo de transmisión del servidor NTP (bytes 40 a 47)
        'Obtenemos los segundos desde 1900 para poder hacer la primera conversiòn a hora
        Dim intPart As Long = ntpData(40) * (2 ^ 24) + ntpData(41) * (2 ^ 16) + ntpData(42) * (2 ^ 8) + ntpData(43)
        ' intPart is the big-endian whole-second count from bytes 40 to 43. The fractional bytes
        ' 44 to 47 are ignored, so sub-second precision is lost.
        Dim days As Long = intPart \ 86400 'Obtenemos el total de dias
        Dim hours, minutes, seconds As Long
        Dim restSeconds As Long = intPart Mod 86400 'Obtenemos las horas, minutos y segundos restantes
        hours = restSeconds \ 3600 : restSeconds = restSeconds Mod 3600
        minutes = restSeconds \ 60 : seconds = restSeconds Mod 60
        'Obtenemos la hora
        Dim TiempoServidor As Date = #1/1/1900# 'Establecemos la fecha de inicio (1900) con la que trabaja esta medida
        ' Example: intPart 90061 is 1 day, 1 h, 1 min, 1 s, giving 1900-01-02 01:01:01. After the
        ' shift below it becomes 1900-01-01 22:01:01.
        TiempoServidor = TiempoServidor.AddDays(days) 'Agregamos los dias
        TiempoServidor = TiempoServidor.AddHours(hours) 'Agregamos las horas
        TiempoServidor = TiempoServidor.AddMinutes(minutes) 'Agregamos los minutos
        TiempoServidor = TiempoServidor.AddSeconds(seconds) 'Agregamos los segundos
        ' A fixed three-hour shift back from UTC, independent of the machine's time zone setting.
        TiempoServidor = TiempoServidor.AddHours(-3)
        Return TiempoServidor 'devolvemos la fecha con hora
        End Using

    End Function


    ''' <summary>Sets the compatibility level of the database (100 is SQL Server 2008's).</summary>
    Public Sub COMPATIBILITY_LEVEL(ByVal nombre_base_datos As String, ByVal nivel As Integer)
        ' Opens its own connection from CADENA_CONEXION_SQLSERVER(0) and closes it when done.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(0))
            cn.Open()
            ' Doubling each "]" keeps the name inside the bracketed identifier. nivel is an
            ' Integer, so it is appended as plain digits.
            Using cmd As New SqlClient.SqlCommand("ALTER DATABASE [" & nombre_base_datos.Replace("]", "]]") & "] SET COMPATIBILITY_LEVEL = " & nivel, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Module
