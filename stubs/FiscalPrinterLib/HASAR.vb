' Stand-in for the HASAR first-generation fiscal printer OCX (FiscalPrinterLib.HASAR), a device that
' can't be had: the members that the drivers and the HASAR tools screen call, answered from the printer
' state kept in ImpresoraFiscalSimulada (open document, items, payments, totals, numbers, X and Z).
Imports ImpresoraFiscalSimulada

Public Enum ModelosDeImpresoras
    MODELO_614 = 1
    MODELO_615 = 2
    MODELO_PR4 = 3
    MODELO_950 = 4
    MODELO_951 = 5
    MODELO_262 = 6
    MODELO_PJ20 = 7
    MODELO_P320 = 8
    MODELO_715 = 9
    MODELO_PR5 = 10
    MODELO_272 = 11
    MODELO_P425 = 12
    MODELO_P330 = 13
    MODELO_P435 = 14
    MODELO_P441 = 15
End Enum

Public Enum DocumentosFiscales
    FACTURA_A = 1
    FACTURA_B = 2
    NOTA_DEBITO_A = 3
    NOTA_DEBITO_B = 4
    RECIBO_A = 5
    RECIBO_B = 6
    TICKET_C = 7
    TICKET_FACTURA_A = 8
    TICKET_FACTURA_B = 9
    TICKET_NOTA_DEBITO_A = 10
    TICKET_NOTA_DEBITO_B = 11
End Enum

Public Enum DocumentosNoFiscales
    NOTA_CREDITO_A = 1
    NOTA_CREDITO_B = 2
    TICKET_NOTA_CREDITO_A = 3
    TICKET_NOTA_CREDITO_B = 4
    REMITO = 5
    RECIBO_X = 6
End Enum

Public Enum TiposDeDocumento
    TIPO_NINGUNO = 0
    TIPO_CUIT = 1
    TIPO_CUIL = 2
    TIPO_DNI = 3
    TIPO_LE = 4
    TIPO_LC = 5
    TIPO_CI = 6
    TIPO_PASAPORTE = 7
End Enum

Public Enum TiposDeResponsabilidades
    RESPONSABLE_INSCRIPTO = 1
    RESPONSABLE_NO_INSCRIPTO = 2
    RESPONSABLE_EXENTO = 3
    NO_RESPONSABLE = 4
    CONSUMIDOR_FINAL = 5
    NO_CATEGORIZADO = 6
    MONOTRIBUTO = 7
    EVENTUAL = 8
    MONOTRIBUTO_SOCIAL = 9
    EVENTUAL_SOCIAL = 10
End Enum

Public Enum ParametrosDeConfiguracion
    REIMPRESION_CANCELADOS = 1
    IMPRESION_CAMBIO = 2
    IMPRESION_LEYENDAS = 3
    CORTE_PAPEL = 4
End Enum

''' <summary>
''' The OCX's fiscal interface, as the drivers reach it by CType.
''' </summary>
Public Interface IFiscal
    Sub DatosCliente(nombre As String, numero As String, tipo As TiposDeDocumento, responsabilidad As TiposDeResponsabilidades, Optional direccion As String = "")
    Sub ObtenerCAIUltimoDocumentoA()
    Sub CapacidadRestante(ByRef total As Object, ByRef usado As Object)
End Interface

Public Class HASAR
    Implements IFiscal

    Private Const CAPACIDAD_MEMORIA As Integer = 2000

    Private _puerto As Integer = 1
    Private conectada As Boolean
    Private ReadOnly configuracion As New Dictionary(Of ParametrosDeConfiguracion, String)
    Private datosClienteA As Boolean
    Private respuestaCampos As String() = {}

    Public Property Modelo As ModelosDeImpresoras = ModelosDeImpresoras.MODELO_715
    Public Property kIVA As Boolean
    Public Property NombreArchivoLog As String = ""
    Public Property PrecioBase As Boolean
    Public Property Baudios As Integer = 9600
    Public Property CAI As String = ""

    Public Property Puerto As Integer
        Get
            Return _puerto
        End Get
        Set(value As Integer)
            _puerto = value
        End Set
    End Property

    Private ReadOnly Property Impresora As ControladorFiscal
        Get
            Return ControladorFiscal.Obtener("HASAR:" & _puerto.ToString)
        End Get
    End Property

    ''' <summary>
    ''' Text of the last state: empty when the last command was accepted.
    ''' </summary>
    Public ReadOnly Property DescripcionEstadoControlador As String
        Get
            Dim p As ControladorFiscal = Impresora
            If Not conectada Then Return "Controlador no conectado."
            If p.ErrorEstado Then Return "Comando no válido para el estado fiscal actual. " & p.MensajeError
            If p.ErrorParametro Then Return "Datos no válidos en un campo. " & p.MensajeError
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Raises the printer's refusal as the OCX does (an error the caller catches).
    ''' </summary>
    Private Sub Verificar(ok As Boolean)
        respuestaCampos = {}
        If Not conectada Then Throw New InvalidOperationException("Controlador fiscal no inicializado (Comenzar).")
        Responder()
        If Not ok Then Throw New InvalidOperationException(DescripcionEstadoControlador)
    End Sub

    ''' <summary>
    ''' The answer of the last command (Respuesta): the printer and fiscal status words, then the
    ''' command's own fields.
    ''' </summary>
    Private Sub Responder(ParamArray campos As String())
        Dim p As ControladorFiscal = Impresora
        Dim fiscal As Integer = If(p.ErrorParametro, &H10, 0) Or If(p.ErrorEstado, &H20, 0) Or If(p.HayDocumentoAbierto, &H2000, 0)
        respuestaCampos = {"0000", fiscal.ToString("X4")}.Concat(campos).ToArray()
    End Sub

    ''' <summary>
    ''' Answer of a status request: the last numbers of documents B/C and A, then of credit notes B/C and A.
    ''' </summary>
    Private Sub ResponderEstado()
        Dim p As ControladorFiscal = Impresora
        Responder(p.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalBC).ToString, p.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalA).ToString,
                  p.UltimoNumeroDe(ClaseDocumento.NotaCreditoBC).ToString, p.UltimoNumeroDe(ClaseDocumento.NotaCreditoA).ToString)
    End Sub

    ''' <summary>
    ''' Answer of an X or Z report: its number, the documents cancelled, non-fiscal, B/C and A, the last
    ''' B/C number, the amounts sold, VAT and other taxes, and the last A number.
    ''' </summary>
    Private Sub ResponderJornada(j As TotalesJornada)
        Dim ic As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Responder(j.Numero.ToString, j.CantidadCancelados.ToString, j.CantidadDNFH.ToString, j.CantidadDF_BC.ToString, j.CantidadDF_A.ToString,
                  j.UltimoDF_BC.ToString, j.TotalDF.ToString("0.00", ic), j.IvaDF.ToString("0.00", ic), j.TributosDF.ToString("0.00", ic), j.UltimoDF_A.ToString)
    End Sub

    Public Sub Comenzar()
        conectada = True
        ResponderEstado()
    End Sub

    ''' <summary>
    ''' This only clears the flag. No port is closed, since Comenzar opened none.
    ''' </summary>
    Public Sub Finalizar()
        conectada = False
    End Sub

    Public Sub AutodetectarControlador(Optional puerto As Integer = 0)
        If puerto <> 0 Then _puerto = puerto
        conectada = True
        ResponderEstado()
    End Sub

    Public Function ObtenerVersionDelControlador() As String
        Responder(Modelo.ToString)
        Return Modelo.ToString
    End Function

    Public Sub PedidoDeStatus()
        Verificar(True)
        ResponderEstado()
    End Sub

    Public Sub ConfigurarControlador(parametro As ParametrosDeConfiguracion, valor As String)
        Verificar(True)
        configuracion(parametro) = valor
    End Sub

    ''' <summary>
    ''' All seven arguments are ignored and nothing is stored, so ObtenerConfiguracion keeps
    ''' answering its fixed values. The OCX sends these limits and modes to the printer.
    ''' </summary>
    Public Sub ConfigurarControladorPorBloque(limiteConsumidorFinal As Double, limiteTicketFactura As Double, porcentajeIVANoInscripto As Double, tipoDeImpresora As Object, impresionCambio As Object, impresionLeyendas As Object, corteDePapel As Object)
        Verificar(True)
    End Sub

    Public Sub ObtenerConfiguracion(Optional ByRef a1 As Object = Nothing, Optional ByRef a2 As Object = Nothing, Optional ByRef a3 As Object = Nothing,
                                    Optional ByRef a4 As Object = Nothing, Optional ByRef a5 As Object = Nothing, Optional ByRef a6 As Object = Nothing,
                                    Optional ByRef a7 As Object = Nothing, Optional ByRef a8 As Object = Nothing, Optional ByRef a9 As Object = Nothing,
                                    Optional ByRef a10 As Object = Nothing, Optional ByRef a11 As Object = Nothing, Optional ByRef a12 As Object = Nothing,
                                    Optional ByRef a13 As Object = Nothing, Optional ByRef a14 As Object = Nothing, Optional ByRef a15 As Object = Nothing,
                                    Optional ByRef a16 As Object = Nothing, Optional ByRef a17 As Object = Nothing)
        Verificar(True)
        ' These are fixed answers, not values read from a printer, and only a12 follows
        ' PrecioBase. The OCX fills them from the printer's own configuration.
        a1 = 1000 : a2 = False : a3 = 21 : a4 = False : a5 = 99999 : a6 = "N" : a7 = "N" : a8 = "S"
        a9 = "N" : a10 = "N" : a11 = "I" : a12 = PrecioBase : a13 = 1 : a14 = "N" : a15 = "N" : a16 = "N" : a17 = "N"
        Responder({a1, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15, a16, a17}.Select(Function(a) CStr(a)).ToArray())
    End Sub

    Public Property Encabezado(numero As Integer) As String
        Get
            Dim t As String = ""
            Impresora.Lineas.TryGetValue(numero, t)
            Return If(t, "")
        End Get
        Set(value As String)
            Verificar(True)
            If value = Chr(127) OrElse String.IsNullOrEmpty(value) Then Impresora.Lineas.Remove(numero) Else Impresora.Lineas(numero) = value
        End Set
    End Property

    ''' <summary>
    ''' Field numero (from 1) of the answer to the last command; past the last field it throws.
    ''' </summary>
    Public ReadOnly Property Respuesta(numero As Integer) As String
        Get
            Return respuestaCampos(numero - 1)
        End Get
    End Property

    Public ReadOnly Property FechaHoraFiscal As Date
        Get
            Return Impresora.FechaHora
        End Get
    End Property

    ''' <summary>
    ''' Only the responsibility is looked at. The name, number, document type and address are
    ''' dropped, whereas the OCX sends them to the printer for the next document.
    ''' </summary>
    Public Sub DatosCliente(nombre As String, numero As String, tipo As TiposDeDocumento, responsabilidad As TiposDeResponsabilidades, Optional direccion As String = "") Implements IFiscal.DatosCliente
        Verificar(Not Impresora.HayDocumentoAbierto)
        datosClienteA = responsabilidad = TiposDeResponsabilidades.RESPONSABLE_INSCRIPTO
    End Sub

    Public Sub AbrirComprobanteFiscal(tipo As DocumentosFiscales)
        Dim a As Boolean
        Select Case tipo
            Case DocumentosFiscales.FACTURA_A, DocumentosFiscales.NOTA_DEBITO_A, DocumentosFiscales.RECIBO_A, DocumentosFiscales.TICKET_FACTURA_A, DocumentosFiscales.TICKET_NOTA_DEBITO_A
                a = True
        End Select
        Verificar(Impresora.Abrir(If(a, ClaseDocumento.DocumentoFiscalA, ClaseDocumento.DocumentoFiscalBC), If(a, "A", "B")))
    End Sub

    Public Sub AbrirDNFH(tipo As DocumentosNoFiscales)
        Dim clase As ClaseDocumento
        Select Case tipo
            Case DocumentosNoFiscales.NOTA_CREDITO_A, DocumentosNoFiscales.TICKET_NOTA_CREDITO_A : clase = ClaseDocumento.NotaCreditoA
            Case DocumentosNoFiscales.NOTA_CREDITO_B, DocumentosNoFiscales.TICKET_NOTA_CREDITO_B : clase = ClaseDocumento.NotaCreditoBC
            Case DocumentosNoFiscales.REMITO : clase = ClaseDocumento.RemitoX
            Case Else : clase = ClaseDocumento.ReciboX
        End Select
        Verificar(Impresora.Abrir(clase, If(clase = ClaseDocumento.NotaCreditoA, "A", "B")))
    End Sub

    ''' <summary>
    ''' A sale line; with PrecioBase the price is net of VAT, else it carries it.
    ''' </summary>
    Public Sub ImprimirItem(descripcion As String, cantidad As Double, precio As Double, iva As Double, impuestosInternos As Double)
        ' impuestosInternos is ignored, so no internal tax is added to the line, unlike the OCX,
        ' which passes it to the printer with the item.
        Verificar(Impresora.Item(descripcion, CDec(cantidad), CDec(precio), CDec(iva), Not PrecioBase))
    End Sub

    Public Sub ImprimirPago(descripcion As String, monto As Double)
        Verificar(Impresora.Pago(descripcion, CDec(monto)))
    End Sub

    Public Function Subtotal() As Double
        Verificar(Impresora.HayDocumentoAbierto)
        Return CDbl(Impresora.Documento.Total)
    End Function

    Public Function CerrarComprobanteFiscal() As Integer
        Dim n As Integer = Impresora.Cerrar()
        Verificar(n <> 0)
        Return n
    End Function

    Public Sub CancelarComprobante()
        Verificar(Impresora.Cancelar())
    End Sub

    ''' <summary>
    ''' Cancels whatever is open; nothing open is no error.
    ''' </summary>
    Public Sub TratarDeCancelarTodo()
        Verificar(True)
        If Impresora.HayDocumentoAbierto Then Impresora.Cancelar()
        Responder()
    End Sub

    ''' <summary>
    ''' A raw command: the status request ("*") and the daily closings ("9X", "9Z") are answered.
    ''' </summary>
    Public Function Enviar(comando As String) As String
        Verificar(True)
        Dim c As String = If(comando, "").Trim
        If c.StartsWith("9") Then
            Dim j As TotalesJornada = If(c.EndsWith("Z"), Impresora.CierreZ(), Impresora.CierreX())
            Verificar(j IsNot Nothing)
            ResponderJornada(j)
            Return j.Numero.ToString
        End If
        If c = "*" Then ResponderEstado()
        Return "0000" & Chr(28) & "0000"
    End Function

    Public Sub ReporteZ()
        Dim j As TotalesJornada = Impresora.CierreZ()
        Verificar(j IsNot Nothing)
        ResponderJornada(j)
    End Sub

    Public Sub ReporteX()
        Dim j As TotalesJornada = Impresora.CierreX()
        Verificar(j IsNot Nothing)
        ResponderJornada(j)
    End Sub

    Public Sub ObtenerCAIUltimoDocumentoA() Implements IFiscal.ObtenerCAIUltimoDocumentoA
        Verificar(True)
        CAI = Impresora.CAI
    End Sub

    ''' <summary>
    ''' Fiscal memory: room for CAPACIDAD_MEMORIA Z closings.
    ''' </summary>
    Public Sub CapacidadRestante(ByRef total As Object, ByRef usado As Object) Implements IFiscal.CapacidadRestante
        Verificar(True)
        ' A fixed capacity, not one read from the printer's fiscal memory.
        total = CAPACIDAD_MEMORIA
        usado = Impresora.UltimoZ
    End Sub

    Public ReadOnly Property UltimoDocumentoFiscalA As Integer
        Get
            Return Impresora.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalA)
        End Get
    End Property
    Public ReadOnly Property UltimoDocumentoFiscalBC As Integer
        Get
            Return Impresora.UltimoNumeroDe(ClaseDocumento.DocumentoFiscalBC)
        End Get
    End Property
    Public ReadOnly Property UltimaNotaCreditoA As Integer
        Get
            Return Impresora.UltimoNumeroDe(ClaseDocumento.NotaCreditoA)
        End Get
    End Property
    Public ReadOnly Property UltimaNotaCreditoBC As Integer
        Get
            Return Impresora.UltimoNumeroDe(ClaseDocumento.NotaCreditoBC)
        End Get
    End Property
    Public ReadOnly Property UltimoRemito As Integer
        Get
            Return Impresora.UltimoNumeroDe(ClaseDocumento.RemitoX)
        End Get
    End Property
    Public ReadOnly Property UltimoDocumentoFueCancelado As Boolean
        Get
            Return Impresora.UltimoFueCancelado
        End Get
    End Property

End Class
