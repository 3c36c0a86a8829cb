' Stand-in for the Epson fiscal printer OCX (EPSON_Impresora_Fiscal.PrinterFiscal), a device that can't
' be had: the commands that the drivers send, answered from the printer state kept in
' ImpresoraFiscalSimulada (open document, items, payments, totals, numbers, X and Z). Amounts travel as
' the OCX takes them: digits without a decimal separator (hundredths; quantities thousandths; VAT as a
' fraction in ten-thousandths). Each command sets PrinterStatus, FiscalStatus and AnswerField_3.. .
Imports ImpresoraFiscalSimulada

''' <summary>
''' Emulates the Epson fiscal printer OCX with no device behind it. Each command looks up
''' ControladorFiscal.Obtener with "EPSON:" plus the port number, so each PortNumber has its own
''' simulated printer, and its open document, lines and totals persist between calls. Responder then
''' turns that state into the status words and the answer fields.
''' </summary>
Public Class PrinterFiscal

    ' Fiscal status bits (hex word) as the driver reads them.
    Private Const BIT_DATOS_INVALIDOS As Integer = &H10
    Private Const BIT_COMANDO_INVALIDO_ESTADO As Integer = &H20
    Private Const BIT_DOCUMENTO_FISCAL_ABIERTO As Integer = &H2000
    Private Const BIT_DOCUMENTO_ABIERTO As Integer = &H1000

    Private _puerto As Short = 1
    Private ReadOnly campos(19) As String

    ''' <summary>
    ''' MessagesOn and BaudRate are kept but nothing in this stub reads them, so setting them has no
    ''' effect; no serial link is ever opened.
    ''' </summary>
    Public Property MessagesOn As Boolean
    Public Property BaudRate As String = "9600"
    Public Property PrinterStatus As String = ""
    Public Property FiscalStatus As String = ""

    Public Property PortNumber As Short
        Get
            Return _puerto
        End Get
        Set(value As Short)
            _puerto = value
        End Set
    End Property

    Private ReadOnly Property Impresora As ControladorFiscal
        Get
            Return ControladorFiscal.Obtener("EPSON:" & _puerto.ToString)
        End Get
    End Property

#Region "Respuestas"
    Public ReadOnly Property AnswerField_1 As String
        Get
            Return campos(1)
        End Get
    End Property
    Public ReadOnly Property AnswerField_2 As String
        Get
            Return campos(2)
        End Get
    End Property
    Public ReadOnly Property AnswerField_3 As String
        Get
            Return campos(3)
        End Get
    End Property
    Public ReadOnly Property AnswerField_4 As String
        Get
            Return campos(4)
        End Get
    End Property
    Public ReadOnly Property AnswerField_5 As String
        Get
            Return campos(5)
        End Get
    End Property
    Public ReadOnly Property AnswerField_6 As String
        Get
            Return campos(6)
        End Get
    End Property
    Public ReadOnly Property AnswerField_7 As String
        Get
            Return campos(7)
        End Get
    End Property
    Public ReadOnly Property AnswerField_8 As String
        Get
            Return campos(8)
        End Get
    End Property
    Public ReadOnly Property AnswerField_9 As String
        Get
            Return campos(9)
        End Get
    End Property
    Public ReadOnly Property AnswerField_10 As String
        Get
            Return campos(10)
        End Get
    End Property
    Public ReadOnly Property AnswerField_11 As String
        Get
            Return campos(11)
        End Get
    End Property
    Public ReadOnly Property AnswerField_12 As String
        Get
            Return campos(12)
        End Get
    End Property
    Public ReadOnly Property AnswerField_13 As String
        Get
            Return campos(13)
        End Get
    End Property
    Public ReadOnly Property AnswerField_14 As String
        Get
            Return campos(14)
        End Get
    End Property
    Public ReadOnly Property AnswerField_15 As String
        Get
            Return campos(15)
        End Get
    End Property
    Public ReadOnly Property AnswerField_16 As String
        Get
            Return campos(16)
        End Get
    End Property
    Public ReadOnly Property AnswerField_17 As String
        Get
            Return campos(17)
        End Get
    End Property
    Public ReadOnly Property AnswerField_18 As String
        Get
            Return campos(18)
        End Get
    End Property
    Public ReadOnly Property AnswerField_19 As String
        Get
            Return campos(19)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Sets the status words from the printer state and the reply fields given (from field 3 on).
    ''' </summary>
    Private Function Responder(aceptado As Boolean, ParamArray valores() As String) As Boolean
        For i = 0 To 19
            campos(i) = ""
        Next
        Dim fiscal As Integer = 0
        Dim p As ControladorFiscal = Impresora
        If p.ErrorEstado Then fiscal = fiscal Or BIT_COMANDO_INVALIDO_ESTADO
        If p.ErrorParametro Then fiscal = fiscal Or BIT_DATOS_INVALIDOS
        If p.HayDocumentoAbierto Then
            fiscal = fiscal Or If(p.Documento.EsFiscal, BIT_DOCUMENTO_FISCAL_ABIERTO, BIT_DOCUMENTO_ABIERTO)
        End If
        ' PrinterStatus is always "0000" in this stub, so the mechanism errors a real printer
        ' reports in this word (paper, cover and the like) never appear; only the fiscal word ever
        ' changes.
        PrinterStatus = "0000"
        FiscalStatus = fiscal.ToString("X4")
        campos(1) = PrinterStatus
        campos(2) = FiscalStatus
        For i = 0 To valores.Length - 1
            If i + 3 <= 19 Then campos(i + 3) = valores(i)
        Next
        Return aceptado
    End Function

    Private Shared Function Numero(texto As String, divisor As Decimal) As Decimal
        Dim v As Decimal
        If texto Is Nothing OrElse Not Decimal.TryParse(texto.Trim, Globalization.NumberStyles.Integer Or Globalization.NumberStyles.AllowLeadingSign, Globalization.CultureInfo.InvariantCulture, v) Then Return 0
        Return v / divisor
    End Function

    Private Shared Function Centavos(importe As Decimal) As String
        Return Math.Round(importe * 100).ToString("0", Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ClaseDe(tipo As String, letra As String) As ClaseDocumento
        Dim esA As Boolean = letra = "A"
        Select Case tipo
            Case "N"
                Return If(esA, ClaseDocumento.NotaCreditoA, ClaseDocumento.NotaCreditoBC)
            Case "R", "E"
                Return ClaseDocumento.RemitoX
            Case "L"
                Return ClaseDocumento.ReciboX
            Case Else
                If letra = "X" Then Return ClaseDocumento.DNFH
                Return If(esA, ClaseDocumento.DocumentoFiscalA, ClaseDocumento.DocumentoFiscalBC)
        End Select
    End Function

    ''' <summary>
    ''' Status: without a kind the plain status; "A" the last numbers (5 B/C, 7 A, 10 receipt,
    ''' 11 credit note A, 12 credit note B/C, 13 delivery note); "C" the taxpayer data (4 point of
    ''' sale); "D" the document in progress (3 number, 4 total).
    ''' </summary>
    Public Function Status(Optional tipo As String = Nothing) As Boolean
        Dim p As ControladorFiscal = Impresora
        p.ErrorEstado = False : p.ErrorParametro = False
        Select Case tipo
            Case "A"
                Return Responder(True, "", "",
                                 p.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalBC).ToString, "",
                                 p.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalA).ToString, "", "",
                                 p.UltimoNumeroDe(ClaseDocumento.ReciboX).ToString,
                                 p.UltimoNumeroDe(ClaseDocumento.NotaCreditoA).ToString,
                                 p.UltimoNumeroDe(ClaseDocumento.NotaCreditoBC).ToString,
                                 p.UltimoNumeroDe(ClaseDocumento.RemitoX).ToString)
            Case "C"
                Return Responder(True, "", p.NumeroPuntoDeVenta.ToString("0000"))
            Case "D"
                If p.HayDocumentoAbierto Then Return Responder(True, p.Documento.Numero.ToString, Centavos(p.Documento.Total))
                Return Responder(True, "0", "0")
            Case Else
                Return Responder(True)
        End Select
    End Function

    ''' <summary>
    ''' "G" reads the fiscal clock: field 3 YYMMDD, field 4 HHMMSS.
    ''' </summary>
    Public Function SetGetDateTime(modo As String, Optional fecha As String = Nothing, Optional hora As String = Nothing) As Boolean
        ' This stub ignores modo, fecha and hora. A set request answers like "G", with the
        ' simulated clock in fields 3 and 4, and never changes the clock.
        Dim f As Date = Impresora.FechaHora
        Return Responder(True, f.ToString("yyMMdd"), f.ToString("HHmmss"))
    End Function

    ''' <summary>
    ''' "S" writes header/trailer line numero (Chr(127) clears it), "G" reads it into field 3.
    ''' </summary>
    Public Function SetGetHeaderTrailer(modo As String, numero As String, Optional texto As String = Nothing) As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim n As Integer
        If Not Integer.TryParse(numero, n) Then
            p.ErrorParametro = True
            Return Responder(False)
        End If
        If modo = "S" Then
            If texto = Chr(127) OrElse texto Is Nothing Then p.Lineas.Remove(n) Else p.Lineas(n) = texto
            Return Responder(True)
        End If
        Dim actual As String = ""
        p.Lineas.TryGetValue(n, actual)
        Return Responder(True, actual)
    End Function

#Region "Tique"
    Public Function OpenTicket(Optional modo As String = "G") As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim ok As Boolean = p.Abrir(ClaseDocumento.DocumentoFiscalBC, "B")
        Return Responder(ok, If(ok, p.Documento.Numero.ToString, ""))
    End Function

    Public Function SendTicketItem(descripcion As String, cantidad As String, precio As String, iva As String, calificador As String, bultos As String, tasaInterna As String, Optional impuestoInterno As String = Nothing) As Boolean
        ' bultos, tasaInterna and impuestoInterno are dropped in this stub, so an internal tax
        ' passed with the item never reaches the document total, unlike on the OCX, which adds it.
        Return Renglon(descripcion, cantidad, precio, iva, calificador, True)
    End Function

    Public Function SendTicketPayment(descripcion As String, monto As String, calificador As String) As Boolean
        Return Pago(descripcion, monto, calificador)
    End Function

    Public Function GetTicketSubtotal(impresion As String, texto As String) As Boolean
        Return Subtotal()
    End Function

    Public Function CloseTicket() As Boolean
        Return Cerrar()
    End Function
#End Region

#Region "Factura"
    Public Function OpenInvoice(tipo As String, formulario As String, letra As String, copias As String, tipoFormulario As String, tamanio As String,
                                ivaVendedor As String, ivaComprador As String, nombre1 As String, nombre2 As String, tipoDocumento As String,
                                numeroDocumento As String, bienDeUso As String, domicilio1 As String, domicilio2 As String, domicilio3 As String,
                                remito1 As String, remito2 As String, Optional formato As String = "C") As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim ok As Boolean = p.Abrir(ClaseDe(tipo, letra), letra)
        If ok Then p.Documento.Textos.Add(nombre1 & " " & tipoDocumento & " " & numeroDocumento)
        Return Responder(ok, If(ok, p.Documento.Numero.ToString, ""))
    End Function

    Public Function SendInvoiceItem(descripcion As String, cantidad As String, precio As String, iva As String, calificador As String, bultos As String,
                                    tasaInterna As String, extra1 As String, extra2 As String, extra3 As String, tasaAcrecentamiento As String,
                                    Optional impuestoInterno As String = Nothing) As Boolean
        ' Letter A prices are net of VAT; the rest carry it.
        Dim p As ControladorFiscal = Impresora
        Dim conIva As Boolean = Not (p.HayDocumentoAbierto AndAlso p.Documento.Letra = "A")
        Return Renglon(descripcion, cantidad, precio, iva, calificador, conIva)
    End Function

    Public Function SendExtraDescription(descripcion As String) As Boolean
        Return Responder(Impresora.Texto(descripcion))
    End Function

    Public Function SendInvoicePayment(descripcion As String, monto As String, calificador As String) As Boolean
        Return Pago(descripcion, monto, calificador)
    End Function

    ''' <summary>
    ''' A perception: "T" on VAT at a rate, "O" any other.
    ''' </summary>
    Public Function SendInvoicePerception(descripcion As String, calificador As String, monto As String, tasa As String) As Boolean
        Return Responder(Impresora.Tributo(descripcion, Numero(monto, 100)))
    End Function

    Public Function GetInvoiceSubtotal(impresion As String, texto As String) As Boolean
        Return Subtotal()
    End Function

    ''' <summary>
    ''' Field 3 the number given, field 4 the CAI.
    ''' </summary>
    Public Function CloseInvoice(tipo As String, letra As String, texto As String) As Boolean
        ' tipo, letra and texto are neither checked nor used here. Whatever document is open gets
        ' closed, and field 4 carries the controller's CAI whatever the class of document.
        Return Cerrar()
    End Function

    ''' <summary>
    ''' Unlike the other commands, this one does not call Responder. PrinterStatus, FiscalStatus and
    ''' the answer fields therefore still hold the previous command's reply.
    ''' </summary>
    Public Function CanDoLineItem() As Boolean
        Dim p As ControladorFiscal = Impresora
        Return p.HayDocumentoAbierto AndAlso p.Documento.Items.Count < 200
    End Function

    Public Function TransportOpen() As Boolean
        Return Responder(Impresora.Texto("TRANSPORTE"))
    End Function

    Public Function TransportClose() As Boolean
        Return Responder(Impresora.Texto("FIN TRANSPORTE"))
    End Function
#End Region

#Region "No fiscal"
    Public Function OpenNoFiscal() As Boolean
        Return Responder(Impresora.Abrir(ClaseDocumento.NoFiscal))
    End Function

    Public Function SendNoFiscalText(texto As String) As Boolean
        Return Responder(Impresora.Texto(texto))
    End Function

    Public Function CloseNoFiscal() As Boolean
        Dim p As ControladorFiscal = Impresora
        If Not p.HayDocumentoAbierto OrElse p.Documento.Clase <> ClaseDocumento.NoFiscal Then
            p.ErrorEstado = True
            Return Responder(False)
        End If
        Return Cerrar()
    End Function
#End Region

    ''' <summary>
    ''' "Z" closes the day, "X" reports it. Fields: 3 number, 7 count B/C, 8 count A, 9 last B/C,
    ''' 10 total, 11 VAT, 12 perceptions, 13 last A, 14 last credit note A, 15 last credit note B/C,
    ''' 16 credit notes, 17 credit-note total, 18 credit-note VAT, 19 cancelled.
    ''' </summary>
    Public Function CloseJournal(tipo As String, Optional impresion As String = Nothing) As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim j As TotalesJornada = If(tipo = "Z", p.CierreZ(), p.CierreX())
        If j Is Nothing Then Return Responder(False)
        Return Responder(True, j.Numero.ToString, "", "", "",
                         j.CantidadDF_BC.ToString, j.CantidadDF_A.ToString, j.UltimoDF_BC.ToString,
                         Centavos(j.TotalDF), Centavos(j.IvaDF), Centavos(j.TributosDF),
                         j.UltimoDF_A.ToString, j.UltimoNC_A.ToString, j.UltimoNC_BC.ToString,
                         j.CantidadNC.ToString, Centavos(j.TotalNC), Centavos(j.IvaNC), j.CantidadCancelados.ToString)
    End Function

    ''' <summary>
    ''' The weekly/period report by Z numbers (";" command): accepted, field 3 the Z count asked.
    ''' </summary>
    Public Function SysCommand(comando As String, p1 As String, p2 As String, p3 As String, p4 As String, p5 As String, p6 As String, p7 As String, p8 As String, p9 As String) As Boolean
        ' comando and p3 to p9 are ignored in this stub. Nothing is printed or recorded, and the
        ' reply only echoes p1 and p2 as fields 3 and 4.
        Return Responder(True, p1, p2)
    End Function

    Private Function Renglon(descripcion As String, cantidad As String, precio As String, iva As String, calificador As String, conIva As Boolean) As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim c As Decimal = Numero(cantidad, 1000)
        Dim pr As Decimal = Numero(precio, 100)
        Dim tasa As Decimal = Numero(iva, 100)
        Dim ok As Boolean
        Select Case calificador
            Case "M" ' venta
                ok = p.Item(descripcion, c, pr, tasa, conIva)
            Case "m" ' devolución o anulación de ítem
                ok = p.Item(descripcion, -Math.Abs(c), pr, tasa, conIva)
            Case "R" ' bonificación
                ok = p.Ajuste(descripcion, -Math.Abs(c * pr))
            Case "r" ' anulación de bonificación
                ok = p.Ajuste(descripcion, Math.Abs(c * pr))
            Case Else
                p.ErrorParametro = True
                ok = False
        End Select
        Return Responder(ok)
    End Function

    ''' <summary>
    ''' "T" a payment, "C" cancels the document, "D" a discount, "R" a surcharge. Field 3: what is
    ''' still owed.
    ''' </summary>
    Private Function Pago(descripcion As String, monto As String, calificador As String) As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim m As Decimal = Numero(monto, 100)
        Dim ok As Boolean
        Select Case calificador
            Case "C"
                ok = p.HayDocumentoAbierto AndAlso p.Documento.EsFiscal AndAlso p.Cancelar()
                If Not ok Then p.ErrorEstado = True
                Return Responder(ok)
            Case "D"
                ok = p.Ajuste(descripcion, -m)
            Case "R"
                ok = p.Ajuste(descripcion, m)
            Case Else
                ok = p.Pago(descripcion, m)
        End Select
        Return Responder(ok, If(p.HayDocumentoAbierto, Centavos(Math.Max(0D, p.Documento.Saldo)), "0"))
    End Function

    ''' <summary>
    ''' Field 3 the item count, 5 the total, 6 the VAT.
    ''' </summary>
    Private Function Subtotal() As Boolean
        Dim p As ControladorFiscal = Impresora
        If Not p.HayDocumentoAbierto Then
            p.ErrorEstado = True
            Return Responder(False)
        End If
        p.ErrorEstado = False : p.ErrorParametro = False
        Dim d As DocumentoFiscal = p.Documento
        Return Responder(True, d.Items.Count.ToString, "", Centavos(d.Total), Centavos(d.Iva))
    End Function

    Private Function Cerrar() As Boolean
        Dim p As ControladorFiscal = Impresora
        Dim n As Integer = p.Cerrar()
        If n = 0 Then Return Responder(False)
        Return Responder(True, n.ToString, p.CAI)
    End Function

End Class
