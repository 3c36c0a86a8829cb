' Stand-in for the Melrilia fiscal printer on a serial port, a device that can't be had: a small program
' that answers the framed protocol that EvriRex's oMelriliaFiscalDriver speaks (STX, sequence, command,
' FS-separated fields, ETX, four-character checksum) on its standard input and output. socat puts it
' behind a pseudo-terminal that the driver opens as its serial port (see the README). The printer's
' state (open document, items, payments, totals, numbers, X and Z) is kept in ImpresoraFiscalSimulada.
Imports System.IO
Imports System.Text
Imports ImpresoraFiscalSimulada

Module MelriliaResponder

    Private Const STX As Char = ChrW(2)
    Private Const ETX As Char = ChrW(3)
    Private Const FS As Char = ChrW(28)

    ' Fiscal status bits as the driver's screens describe them.
    Private Const BIT_COMANDO_DESCONOCIDO As Integer = &H8
    Private Const BIT_DATOS_INVALIDOS As Integer = &H10
    Private Const BIT_COMANDO_INVALIDO_ESTADO As Integer = &H20
    Private Const BIT_DOCUMENTO_FISCAL_ABIERTO As Integer = &H2000

    ' Commands (the driver's codes).
    Private Const CMD_ESTADO As Integer = 42            ' *
    Private Const CMD_CIERRE_JORNADA As Integer = 57    ' 9  p1: Z or X
    Private Const CMD_ABRIR_FISCAL As Integer = 64      ' @  p1: T ticket, A or B invoice
    Private Const CMD_ITEM As Integer = 66              ' B  desc, qty, price, VAT %, M/m
    Private Const CMD_SUBTOTAL As Integer = 67          ' C
    Private Const CMD_PAGO As Integer = 68              ' D  desc, amount
    Private Const CMD_CERRAR_FISCAL As Integer = 69     ' E
    Private Const CMD_ABRIR_NO_FISCAL As Integer = 72   ' H
    Private Const CMD_TEXTO_NO_FISCAL As Integer = 73   ' I
    Private Const CMD_CERRAR_NO_FISCAL As Integer = 74  ' J
    Private Const CMD_CANCELAR As Integer = &H98

    Private ReadOnly Impresora As ControladorFiscal = ControladorFiscal.Obtener("MELRILIA")

    Function Main(args As String()) As Integer
        Dim codificacion As Encoding = Encoding.GetEncoding(28591)
        Using entrada As New BinaryReader(Console.OpenStandardInput()), salida As Stream = Console.OpenStandardOutput()
            Do
                Dim trama As String = LeerTrama(entrada, codificacion)
                If trama Is Nothing Then Return 0
                Dim respuesta As String = Responder(trama)
                If respuesta IsNot Nothing Then
                    Dim bytes As Byte() = codificacion.GetBytes(respuesta)
                    salida.Write(bytes, 0, bytes.Length)
                    salida.Flush()
                End If
            Loop
        End Using
    End Function

    ''' <summary>
    ''' One frame from STX to ETX plus its four checksum characters; Nothing at end of input.
    ''' </summary>
    Private Function LeerTrama(entrada As BinaryReader, codificacion As Encoding) As String
        Dim sb As New StringBuilder
        Dim b As Integer
        Do
            b = LeerByte(entrada)
            If b < 0 Then Return Nothing
        Loop Until b = 2
        sb.Append(STX)
        Do
            b = LeerByte(entrada)
            If b < 0 Then Return Nothing
            sb.Append(codificacion.GetString(New Byte() {CByte(b)}))
        Loop Until b = 3
        For i = 1 To 4
            b = LeerByte(entrada)
            If b < 0 Then Return Nothing
            sb.Append(ChrW(b))
        Next
        Return sb.ToString
    End Function

    Private Function LeerByte(entrada As BinaryReader) As Integer
        Try
            Return entrada.ReadByte()
        Catch ex As EndOfStreamException
            Return -1
        End Try
    End Function

    Public Function Checksum(texto As String) As String
        Dim suma As Integer = 0
        For Each c As Char In texto
            suma += AscW(c)
        Next
        Return Right("    " & Hex(suma), 4)
    End Function

    Private Function Numero(texto As String) As Decimal
        Dim v As Decimal
        Decimal.TryParse(If(texto, "").Trim, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, v)
        Return v
    End Function

    Private Function Importe(v As Decimal) As String
        Return v.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The reply to one frame: same sequence and command, the printer and fiscal status words,
    ''' then the command's fields. A frame whose checksum does not match gets no reply.
    ''' </summary>
    Public Function Responder(trama As String) As String
        Dim fin As Integer = trama.IndexOf(ETX)
        If fin < 3 OrElse trama.Length < fin + 5 Then Return Nothing
        Dim cuerpo As String = trama.Substring(0, fin + 1)
        If Checksum(cuerpo) <> trama.Substring(fin + 1, 4) Then Return Nothing
        Dim secuencia As Char = trama(1)
        Dim comando As Integer = AscW(trama(2))
        Dim campos As New List(Of String)(cuerpo.Substring(3, cuerpo.Length - 4).Split(FS))
        If campos.Count > 0 AndAlso campos(0) = "" Then campos.RemoveAt(0)
        Dim p As Func(Of Integer, String) = Function(i) If(i < campos.Count, campos(i), "")

        Dim desconocido As Boolean = False
        Dim datos As New List(Of String)
        Select Case comando
            Case CMD_ESTADO
                Impresora.ErrorEstado = False : Impresora.ErrorParametro = False
                If p(0) = "N" OrElse p(0) = "" Then
                    datos.Add(Impresora.NumeroPuntoDeVenta.ToString)
                    datos.Add(Impresora.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalBC).ToString)
                    datos.Add(Impresora.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalA).ToString)
                    datos.Add(Impresora.UltimoZ.ToString)
                End If
            Case CMD_ABRIR_FISCAL
                Dim a As Boolean = p(0) = "A"
                If Impresora.Abrir(If(a, ClaseDocumento.DocumentoFiscalA, ClaseDocumento.DocumentoFiscalBC), If(a, "A", "B")) Then datos.Add(Impresora.Documento.Numero.ToString)
            Case CMD_ITEM
                Dim cantidad As Decimal = Numero(p(1))
                If p(4) = "m" Then cantidad = -cantidad
                Dim conIva As Boolean = Not (Impresora.HayDocumentoAbierto AndAlso Impresora.Documento.Letra = "A")
                Impresora.Item(p(0), cantidad, Numero(p(2)), Numero(p(3)), conIva)
            Case CMD_SUBTOTAL
                If Impresora.HayDocumentoAbierto Then
                    datos.Add(Impresora.Documento.Items.Count.ToString)
                    datos.Add(Importe(Impresora.Documento.Total))
                    datos.Add(Importe(Impresora.Documento.Iva))
                    datos.Add(Importe(Impresora.Documento.Pagado))
                Else
                    Impresora.Rechazar("No hay documento abierto.")
                End If
            Case CMD_PAGO
                If Impresora.Pago(p(0), Numero(p(1))) Then datos.Add(Importe(Math.Max(0D, Impresora.Documento.Saldo)))
            Case CMD_CERRAR_FISCAL, CMD_CERRAR_NO_FISCAL
                Dim n As Integer = Impresora.Cerrar()
                If n > 0 Then datos.Add(n.ToString)
            Case CMD_ABRIR_NO_FISCAL
                Impresora.Abrir(ClaseDocumento.NoFiscal)
            Case CMD_TEXTO_NO_FISCAL
                Impresora.Texto(p(0))
            Case CMD_CANCELAR
                Impresora.Cancelar()
            Case CMD_CIERRE_JORNADA
                Dim j As TotalesJornada = If(p(0) = "X", Impresora.CierreX(), Impresora.CierreZ())
                If j IsNot Nothing Then
                    datos.Add(j.Numero.ToString)
                    datos.Add(j.CantidadDF_BC.ToString)
                    datos.Add(j.CantidadDF_A.ToString)
                    datos.Add(j.UltimoDF_BC.ToString)
                    datos.Add(j.UltimoDF_A.ToString)
                    datos.Add(Importe(j.TotalDF))
                    datos.Add(Importe(j.IvaDF))
                    datos.Add(Importe(j.TributosDF))
                    datos.Add(j.CantidadNC.ToString)
                    datos.Add(Importe(j.TotalNC))
                    datos.Add(Importe(j.IvaNC))
                End If
            Case Else
                desconocido = True
        End Select

        Dim fiscal As Integer = 0
        If desconocido Then fiscal = fiscal Or BIT_COMANDO_DESCONOCIDO
        If Impresora.ErrorEstado Then fiscal = fiscal Or BIT_COMANDO_INVALIDO_ESTADO
        If Impresora.ErrorParametro Then fiscal = fiscal Or BIT_DATOS_INVALIDOS
        If Impresora.HayDocumentoAbierto Then fiscal = fiscal Or BIT_DOCUMENTO_FISCAL_ABIERTO

        Dim r As New StringBuilder
        r.Append(STX).Append(secuencia).Append(ChrW(comando))
        r.Append(FS).Append("0000").Append(FS).Append(fiscal.ToString("X4"))
        For Each d As String In datos
            r.Append(FS).Append(d)
        Next
        r.Append(ETX)
        Dim s As String = r.ToString
        Return s & Checksum(s)
    End Function

End Module
