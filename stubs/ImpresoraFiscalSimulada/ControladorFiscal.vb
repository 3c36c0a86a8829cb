' Stand-in for a fiscal printer's memory (the device that can't be had): the open document, its items,
' payments and totals, the document numbers and the day's totals for the X and Z reports. The HASAR,
' HASAR 2G and Epson interop stand-ins under stubs/ keep their printer's state here and answer from it;
' the fiscal memory of each printer is saved between runs (see Carpeta).

''' <summary>
''' Kind of document, as the fiscal memory counts it: fiscal documents and credit notes of letter A
''' apart from those of letters B and C, then the non-fiscal ones.
''' </summary>
Public Enum ClaseDocumento
    DocumentoFiscalA
    DocumentoFiscalBC
    NotaCreditoA
    NotaCreditoBC
    RemitoX
    ReciboX
    DNFH
    NoFiscal
End Enum

''' <summary>
''' One line of the open document.
''' </summary>
Public Class ItemDocumento
    Public Descripcion As String
    Public Cantidad As Decimal
    Public Importe As Decimal
    Public Iva As Decimal
End Class

''' <summary>
''' The document being printed.
''' </summary>
Public Class DocumentoFiscal
    Public Clase As ClaseDocumento
    Public Letra As String = ""
    Public Items As New List(Of ItemDocumento)
    Public Textos As New List(Of String)
    Public Total As Decimal
    Public Iva As Decimal
    Public Tributos As Decimal
    Public Pagado As Decimal
    Public Numero As Integer

    Public ReadOnly Property EsFiscal As Boolean
        Get
            Return Clase = ClaseDocumento.DocumentoFiscalA OrElse Clase = ClaseDocumento.DocumentoFiscalBC OrElse
                   Clase = ClaseDocumento.NotaCreditoA OrElse Clase = ClaseDocumento.NotaCreditoBC
        End Get
    End Property

    Public ReadOnly Property EsNotaCredito As Boolean
        Get
            Return Clase = ClaseDocumento.NotaCreditoA OrElse Clase = ClaseDocumento.NotaCreditoBC
        End Get
    End Property

    ''' <summary>
    ''' What is still to be paid: the total less the payments.
    ''' </summary>
    Public ReadOnly Property Saldo As Decimal
        Get
            Return Total - Pagado
        End Get
    End Property
End Class

''' <summary>
''' The figures of one day (jornada fiscal): what an X report shows and a Z closing prints and clears.
''' </summary>
Public Class TotalesJornada
    Public Numero As Integer
    Public CantidadDF_A As Integer
    Public CantidadDF_BC As Integer
    Public CantidadNC_A As Integer
    Public CantidadNC_BC As Integer
    Public CantidadDNFH As Integer
    Public CantidadCancelados As Integer
    Public TotalDF As Decimal
    Public IvaDF As Decimal
    Public TributosDF As Decimal
    Public TotalNC As Decimal
    Public IvaNC As Decimal
    Public TributosNC As Decimal
    Public UltimoDF_A As Integer
    Public UltimoDF_BC As Integer
    Public UltimoNC_A As Integer
    Public UltimoNC_BC As Integer

    Public ReadOnly Property CantidadDF As Integer
        Get
            Return CantidadDF_A + CantidadDF_BC
        End Get
    End Property
    Public ReadOnly Property CantidadNC As Integer
        Get
            Return CantidadNC_A + CantidadNC_BC
        End Get
    End Property

    Public Function Copia() As TotalesJornada
        Return DirectCast(Me.MemberwiseClone(), TotalesJornada)
    End Function
End Class

''' <summary>
''' One printer. Each port or address names its own printer (Obtener), so every driver object that
''' connects to the same port sees the same numbers and the same day.
''' </summary>
Public Class ControladorFiscal

    Private Shared ReadOnly impresoras As New Dictionary(Of String, ControladorFiscal)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Folder where each printer keeps its fiscal memory between runs (numbers, the day's totals,
    ''' header lines): IMPRESORA_FISCAL_SIMULADA_DIR, else ImpresoraFiscalSimulada in the temp folder.
    ''' </summary>
    Public Shared ReadOnly Property Carpeta As String
        Get
            Dim c As String = Environment.GetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR")
            If String.IsNullOrEmpty(c) Then c = IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada")
            Return c
        End Get
    End Property

    Private clave As String = ""

    Public Shared Function Obtener(clave As String) As ControladorFiscal
        SyncLock impresoras
            Dim c As ControladorFiscal = Nothing
            If Not impresoras.TryGetValue(If(clave, ""), c) Then
                c = New ControladorFiscal With {.clave = If(clave, "")}
                c.Leer()
                impresoras(c.clave) = c
            End If
            Return c
        End SyncLock
    End Function

    ''' <summary>
    ''' Forgets every printer and its saved memory (blank fiscal memories).
    ''' </summary>
    Public Shared Sub ReiniciarTodas()
        SyncLock impresoras
            impresoras.Clear()
            If IO.Directory.Exists(Carpeta) Then
                For Each f As String In IO.Directory.GetFiles(Carpeta, "*.txt")
                    IO.File.Delete(f)
                Next
            End If
        End SyncLock
    End Sub

    Private ReadOnly Property Archivo As String
        Get
            Dim nombre As String = clave.Replace(":"c, "_"c)
            For Each c As Char In IO.Path.GetInvalidFileNameChars()
                nombre = nombre.Replace(c, "_"c)
            Next
            Return IO.Path.Combine(Carpeta, nombre & ".txt")
        End Get
    End Property

    ''' <summary>
    ''' Saves the fiscal memory as name=value lines.
    ''' </summary>
    Private Sub Grabar()
        Dim ic As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim j As TotalesJornada = Jornada
        Dim l As New List(Of String) From {
            "PV=" & NumeroPuntoDeVenta, "Z=" & UltimoZ, "X=" & UltimoX,
            "J=" & String.Join(";", j.CantidadDF_A, j.CantidadDF_BC, j.CantidadNC_A, j.CantidadNC_BC, j.CantidadDNFH,
                               j.CantidadCancelados, j.UltimoDF_A, j.UltimoDF_BC, j.UltimoNC_A, j.UltimoNC_BC),
            "T=" & String.Join(";", j.TotalDF.ToString(ic), j.IvaDF.ToString(ic), j.TributosDF.ToString(ic),
                               j.TotalNC.ToString(ic), j.IvaNC.ToString(ic), j.TributosNC.ToString(ic))}
        For Each n In UltimoNumero
            l.Add("N" & CInt(n.Key) & "=" & n.Value)
        Next
        For Each n In Lineas
            l.Add("L" & n.Key & "=" & n.Value)
        Next
        Try
            IO.Directory.CreateDirectory(Carpeta)
            IO.File.WriteAllLines(Archivo, l)
        Catch ex As IO.IOException
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Private Sub Leer()
        If Not IO.File.Exists(Archivo) Then Return
        Dim ic As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        For Each linea As String In IO.File.ReadAllLines(Archivo)
            Dim i As Integer = linea.IndexOf("="c)
            If i < 1 Then Continue For
            Dim k As String = linea.Substring(0, i)
            Dim v As String = linea.Substring(i + 1)
            Select Case k
                Case "PV" : NumeroPuntoDeVenta = CInt(v)
                Case "Z" : UltimoZ = CInt(v)
                Case "X" : UltimoX = CInt(v)
                Case "J"
                    Dim a() As Integer = v.Split(";"c).Select(Function(x) Integer.Parse(x, ic)).ToArray()
                    Jornada.CantidadDF_A = a(0) : Jornada.CantidadDF_BC = a(1) : Jornada.CantidadNC_A = a(2)
                    Jornada.CantidadNC_BC = a(3) : Jornada.CantidadDNFH = a(4) : Jornada.CantidadCancelados = a(5)
                    Jornada.UltimoDF_A = a(6) : Jornada.UltimoDF_BC = a(7) : Jornada.UltimoNC_A = a(8) : Jornada.UltimoNC_BC = a(9)
                Case "T"
                    Dim a() As Decimal = v.Split(";"c).Select(Function(x) Decimal.Parse(x, ic)).ToArray()
                    Jornada.TotalDF = a(0) : Jornada.IvaDF = a(1) : Jornada.TributosDF = a(2)
                    Jornada.TotalNC = a(3) : Jornada.IvaNC = a(4) : Jornada.TributosNC = a(5)
                Case Else
                    If k.StartsWith("N") Then UltimoNumero(CType(CInt(k.Substring(1)), ClaseDocumento)) = CInt(v)
                    If k.StartsWith("L") Then Lineas(CInt(k.Substring(1))) = v
            End Select
        Next
    End Sub

    Public NumeroPuntoDeVenta As Integer = 1
    Public Documento As DocumentoFiscal
    Public Jornada As New TotalesJornada
    Public UltimoNumero As New Dictionary(Of ClaseDocumento, Integer)
    Public UltimoZ As Integer
    Public UltimoX As Integer
    Public UltimoFueCancelado As Boolean
    Public UltimoCerrado As DocumentoFiscal
    Public Lineas As New Dictionary(Of Integer, String)
    Public Impreso As New List(Of String)
    Public CAI As String = ""
    Public VigenciaCertificados As Date = Today.AddYears(1)

    ''' <summary>
    ''' Set by the last command refused because of the fiscal state (nothing open, already open,
    ''' a payment short of the total); cleared by the next accepted command.
    ''' </summary>
    Public ErrorEstado As Boolean
    Public ErrorParametro As Boolean
    Public MensajeError As String = ""

    Public ReadOnly Property HayDocumentoAbierto As Boolean
        Get
            Return Documento IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property FechaHora As Date
        Get
            Return Now
        End Get
    End Property

    Public Function Rechazar(mensaje As String, Optional deParametro As Boolean = False) As Boolean
        ErrorEstado = Not deParametro
        ErrorParametro = deParametro
        MensajeError = mensaje
        Return False
    End Function

    Private Function Aceptar() As Boolean
        ErrorEstado = False
        ErrorParametro = False
        MensajeError = ""
        Return True
    End Function

    Public Function Abrir(clase As ClaseDocumento, Optional letra As String = "") As Boolean
        If Documento IsNot Nothing Then Return Rechazar("Hay un documento abierto.")
        Documento = New DocumentoFiscal With {.Clase = clase, .Letra = If(letra, ""), .Numero = UltimoNumeroDe(clase) + 1}
        Impreso.Add("ABRIR " & clase.ToString & " " & Documento.Letra & " " & Documento.Numero)
        Return Aceptar()
    End Function

    ''' <summary>The number of the last document of this kind; while one is open, the open one's (as the printers report it).</summary>
    Public Function UltimoNumeroDe(clase As ClaseDocumento) As Integer
        If Documento IsNot Nothing AndAlso Documento.Clase = clase Then Return Documento.Numero
        Dim n As Integer = 0
        UltimoNumero.TryGetValue(clase, n)
        Return n
    End Function

    ''' <summary>
    ''' A sale line. With precioConIva the unit price already holds the VAT (B, C and tickets);
    ''' otherwise the VAT is added on top (A). A negative quantity or price returns the line.
    ''' </summary>
    Public Function Item(descripcion As String, cantidad As Decimal, precio As Decimal, tasaIva As Decimal, precioConIva As Boolean) As Boolean
        If Documento Is Nothing OrElse Not (Documento.EsFiscal OrElse Documento.Clase = ClaseDocumento.RemitoX) Then Return Rechazar("No hay comprobante fiscal abierto.")
        If cantidad = 0 Then Return Rechazar("Cantidad inválida.", True)
        Dim importe, iva As Decimal
        If precioConIva Then
            importe = Math.Round(cantidad * precio, 2)
            iva = Math.Round(importe - importe / (1 + tasaIva / 100), 2)
        Else
            Dim neto As Decimal = Math.Round(cantidad * precio, 2)
            iva = Math.Round(neto * tasaIva / 100, 2)
            importe = neto + iva
        End If
        Documento.Items.Add(New ItemDocumento With {.Descripcion = descripcion, .Cantidad = cantidad, .Importe = importe, .Iva = iva})
        Documento.Total += importe
        Documento.Iva += iva
        Impreso.Add(descripcion & " " & cantidad & " x " & precio & " = " & importe)
        Return Aceptar()
    End Function

    ''' <summary>
    ''' A discount (negative) or surcharge (positive) on the whole document; its VAT moves in the
    ''' same proportion as the total.
    ''' </summary>
    Public Function Ajuste(descripcion As String, monto As Decimal) As Boolean
        If Documento Is Nothing OrElse Not Documento.EsFiscal Then Return Rechazar("No hay comprobante fiscal abierto.")
        If Documento.Total + monto < 0 Then Return Rechazar("El ajuste supera el total.", True)
        If Documento.Total <> 0 Then Documento.Iva = Math.Round(Documento.Iva * (Documento.Total + monto) / Documento.Total, 2)
        Documento.Total += monto
        Impreso.Add(descripcion & " " & monto)
        Return Aceptar()
    End Function

    Public Function Tributo(descripcion As String, monto As Decimal) As Boolean
        If Documento Is Nothing OrElse Not Documento.EsFiscal Then Return Rechazar("No hay comprobante fiscal abierto.")
        Documento.Tributos += monto
        Documento.Total += monto
        Impreso.Add(descripcion & " " & monto)
        Return Aceptar()
    End Function

    Public Function Pago(descripcion As String, monto As Decimal) As Boolean
        If Documento Is Nothing OrElse Not Documento.EsFiscal Then Return Rechazar("No hay comprobante fiscal abierto.")
        If monto <= 0 Then Return Rechazar("Monto de pago inválido.", True)
        Documento.Pagado += monto
        Impreso.Add(descripcion & " " & monto)
        Return Aceptar()
    End Function

    Public Function Texto(linea As String) As Boolean
        If Documento Is Nothing Then Return Rechazar("No hay documento abierto.")
        Documento.Textos.Add(linea)
        Impreso.Add(linea)
        Return Aceptar()
    End Function

    ''' <summary>
    ''' Closes the open document: a fiscal one must be paid in full (an unpaid balance is taken as
    ''' paid in cash, as the printers do when the payment step is skipped). Returns its number, or
    ''' 0 when nothing was open.
    ''' </summary>
    Public Function Cerrar() As Integer
        If Documento Is Nothing Then
            Rechazar("No hay documento abierto.")
            Return 0
        End If
        Dim d As DocumentoFiscal = Documento
        If d.EsFiscal AndAlso d.Pagado < d.Total Then d.Pagado = d.Total
        UltimoNumero(d.Clase) = d.Numero
        Select Case d.Clase
            Case ClaseDocumento.DocumentoFiscalA
                Jornada.CantidadDF_A += 1 : Jornada.UltimoDF_A = d.Numero
            Case ClaseDocumento.DocumentoFiscalBC
                Jornada.CantidadDF_BC += 1 : Jornada.UltimoDF_BC = d.Numero
            Case ClaseDocumento.NotaCreditoA
                Jornada.CantidadNC_A += 1 : Jornada.UltimoNC_A = d.Numero
            Case ClaseDocumento.NotaCreditoBC
                Jornada.CantidadNC_BC += 1 : Jornada.UltimoNC_BC = d.Numero
            Case Else
                Jornada.CantidadDNFH += 1
        End Select
        If d.EsNotaCredito Then
            Jornada.TotalNC += d.Total : Jornada.IvaNC += d.Iva : Jornada.TributosNC += d.Tributos
        ElseIf d.EsFiscal Then
            Jornada.TotalDF += d.Total : Jornada.IvaDF += d.Iva : Jornada.TributosDF += d.Tributos
        End If
        If d.EsFiscal Then CAI = (d.Numero * 7919L + 10000000000000L).ToString
        Impreso.Add("CERRAR " & d.Numero & " TOTAL " & d.Total)
        UltimoCerrado = d
        UltimoFueCancelado = False
        Documento = Nothing
        Grabar()
        Aceptar()
        Return d.Numero
    End Function

    ''' <summary>
    ''' Cancels the open document, if any; a cancelled fiscal document keeps its number.
    ''' </summary>
    Public Function Cancelar() As Boolean
        If Documento Is Nothing Then Return Rechazar("No hay documento abierto.")
        If Documento.EsFiscal Then
            UltimoNumero(Documento.Clase) = Documento.Numero
            Jornada.CantidadCancelados += 1
        End If
        Impreso.Add("CANCELADO " & Documento.Numero)
        Documento = Nothing
        UltimoFueCancelado = True
        Grabar()
        Return Aceptar()
    End Function

    ''' <summary>
    ''' The X report: the day's figures so far, the day stays open.
    ''' </summary>
    Public Function CierreX() As TotalesJornada
        If Documento IsNot Nothing Then
            Rechazar("Hay un documento abierto.")
            Return Nothing
        End If
        UltimoX += 1
        Dim r As TotalesJornada = Jornada.Copia()
        r.Numero = UltimoX
        Grabar()
        Aceptar()
        Return r
    End Function

    ''' <summary>
    ''' The Z closing: the day's figures, then a new day begins.
    ''' </summary>
    Public Function CierreZ() As TotalesJornada
        If Documento IsNot Nothing Then
            Rechazar("Hay un documento abierto.")
            Return Nothing
        End If
        UltimoZ += 1
        Dim r As TotalesJornada = Jornada.Copia()
        r.Numero = UltimoZ
        Jornada = New TotalesJornada
        Impreso.Add("CIERRE Z " & UltimoZ)
        Grabar()
        Aceptar()
        Return r
    End Function

    ''' <summary>
    ''' Kind and letter of a document named as the second-generation libraries name their document
    ''' types (FacturaA, TiqueNotaCreditoB, NotaDeCreditoA, ReciboC, RemitoX, Tique, Generico...).
    ''' </summary>
    Public Shared Function ClaseSegunNombre(nombre As String, ByRef letra As String) As ClaseDocumento
        Dim n As String = If(nombre, "")
        letra = If(n.Length > 0 AndAlso "ABCM".Contains(n.Substring(n.Length - 1)), n.Substring(n.Length - 1), "")
        Dim esA As Boolean = letra = "A" OrElse letra = "M"
        If n.StartsWith("Remito") Then Return ClaseDocumento.RemitoX
        If n.Contains("Credito") Then Return If(esA, ClaseDocumento.NotaCreditoA, ClaseDocumento.NotaCreditoBC)
        If n.StartsWith("Factura") OrElse n.StartsWith("Tique") OrElse n.StartsWith("NotaDeDebito") OrElse n.StartsWith("Recibo") Then
            If letra = "" Then letra = "B"
            Return If(esA, ClaseDocumento.DocumentoFiscalA, ClaseDocumento.DocumentoFiscalBC)
        End If
        If n.Contains("DNF") Then Return ClaseDocumento.DNFH
        Return ClaseDocumento.NoFiscal
    End Function

End Class
