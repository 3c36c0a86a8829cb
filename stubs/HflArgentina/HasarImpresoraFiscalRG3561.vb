' Stand-in for the HASAR second-generation fiscal printer .NET library (hfl.argentina), a device that
' can't be had: the members that the RG3561 driver calls, answered from the printer state kept in
' ImpresoraFiscalSimulada. Z amounts are in hundredths; the subtotal is the printer's reply text read
' with the current culture, as the library reads it. A refused command raises the library's error and
' leaves its flags in the last fiscal status.
Imports ImpresoraFiscalSimulada

Namespace Hasar_Funcs
    Public Class AtributosDeTexto
        Private borrado, centrado, dobleAncho, negrita As Boolean
        Public Sub setBorradoTexto(valor As Boolean)
            borrado = valor
        End Sub
        Public Function getBorradoTexto() As Boolean
            Return borrado
        End Function
        Public Sub setCentrado(valor As Boolean)
            centrado = valor
        End Sub
        Public Sub setDobleAncho(valor As Boolean)
            dobleAncho = valor
        End Sub
        Public Sub setNegrita(valor As Boolean)
            negrita = valor
        End Sub
    End Class
End Namespace

Namespace Estados_Fiscales_RG3561
    ''' <summary>
    ''' Every printer status flag here is fixed at False, so a paper-out, open cover, offline
    ''' printer or open drawer never shows up. The library fills these flags from the printer's
    ''' status reply.
    ''' </summary>
    Public Class EstadoImpresora
        Public Function getErrorImpresora() As Boolean
            Return False
        End Function
        Public Function getImpresoraOffLine() As Boolean
            Return False
        End Function
        Public Function getFaltaPapelJournal() As Boolean
            Return False
        End Function
        Public Function getFaltaPapelReceipt() As Boolean
            Return False
        End Function
        Public Function getTapaAbierta() As Boolean
            Return False
        End Function
        Public Function getCajonAbierto() As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Only the state and parameter errors come from the simulated printer. The other fiscal flags
    ''' are fixed at False here, whereas the library reads them from the printer's fiscal status
    ''' reply.
    ''' </summary>
    Public Class EstadoFiscal
        Private ReadOnly errorEstado, errorParametro As Boolean
        Public Sub New()
        End Sub
        Friend Sub New(p As ControladorFiscal)
            errorEstado = p.ErrorEstado
            errorParametro = p.ErrorParametro
        End Sub
        Public Function getErrorMemoriaFiscal() As Boolean
            Return False
        End Function
        Public Function getErrorMemoriaTrabajo() As Boolean
            Return False
        End Function
        Public Function getErrorEjecucion() As Boolean
            Return False
        End Function
        Public Function getErrorParametro() As Boolean
            Return errorParametro
        End Function
        Public Function getErrorEstado() As Boolean
            Return errorEstado
        End Function
        Public Function getErrorAritmetico() As Boolean
            Return False
        End Function
        Public Function getMemoriaFiscalLlena() As Boolean
            Return False
        End Function
    End Class
End Namespace

Public Class HasarImpresoraFiscalRG3561

    Public Enum Baudios
        vel1200 = 1200
        vel2400 = 2400
        vel4800 = 4800
        vel9600 = 9600
        vel19200 = 19200
        vel38400 = 38400
        vel57600 = 57600
        vel115200 = 115200
    End Enum
    Public Enum Configuracion
        Idioma = 1
    End Enum
    Public Enum TiposComprobante
        NoDocumento = 0
        FacturaA = 1
        NotaDeDebitoA = 2
        NotaDeCreditoA = 3
        ReciboA = 4
        FacturaB = 6
        NotaDeDebitoB = 7
        NotaDeCreditoB = 8
        ReciboB = 9
        FacturaC = 11
        NotaDeDebitoC = 12
        NotaDeCreditoC = 13
        ReciboC = 15
        FacturaM = 51
        NotaDeDebitoM = 52
        NotaDeCreditoM = 53
        TiqueFacturaA = 81
        TiqueFacturaB = 82
        Tique = 83
        TiqueFacturaC = 111
        TiqueNotaCreditoA = 112
        TiqueNotaCreditoB = 113
        TiqueNotaCreditoC = 114
        TiqueNotaDebitoA = 115
        TiqueNotaDebitoB = 116
        TiqueNotaDebitoC = 117
        RemitoX = 901
        DocumentoNoFiscalCongeladoConEtiquetaDNF = 910
    End Enum
    Public Enum CondicionesIVA
        NoGravado = 1
        Exento = 2
        Gravado = 7
    End Enum
    Public Enum ModosDePrecio
        ConImpuestosInternos = 0
        SinImpuestosInternos = 1
    End Enum
    Public Enum ModosDeDisplay
        NoPantalla = 0
        Pantalla = 1
    End Enum
    Public Enum ModosDeMonto
        SoloPrecioUnitario = 0
        ModoRestaMonto = 1
    End Enum
    Public Enum ModosDeImpuestosInternos
        NoInformaImpuesto = 0
        ImpuestoFijoPorUnidadDeProducto = 1
    End Enum
    Public Enum ModosDePago
        Pagar = 0
        Anular = 1
    End Enum
    Public Enum TiposDeAjustes
        Descuento = 0
        Recargo = 1
    End Enum
    Public Enum TipoReporte
        ReporteX = 0
        ReporteZ = 1
    End Enum
    Public Enum TiposDeDocumentoCliente
        SinCalificador = 0
        CUIT = 80
        CUIL = 86
        CedulaIdentidad = 87
        LibretaEnrolamiento = 89
        LibretaCivica = 90
        Pasaporte = 94
        DNI = 96
    End Enum
    Public Enum TiposDeResponsabilidadesCliente
        ResponsableInscripto = 1
        ConsumidorFinal = 3
        ResponsableExento = 4
        NoAlcanzado = 5
        ResponsableMonotributo = 6
        PequenoContribuyenteEventual = 7
        NoCategorizado = 10
        MonotributistaSocial = 13
        PequenoContribuyenteEventualSocial = 14
    End Enum
    Public Enum TiposTributos
        ImpuestosInternos = 4
        PercepcionIVA = 6
        PercepcionIIBB = 7
        PercepcionImpuestosMunicipales = 8
        OtrasPercepciones = 9
        OtrosTributos = 99
    End Enum
    Public Enum TiposDeEstacion
        Remito = 0
        Tique = 1
    End Enum
    Public Enum ZonasDeLineasDeUsuario
        Encabezado = 1
        PieDeCupon = 5
    End Enum
    Public Enum UnidadesMedida
        Unidad = 7
    End Enum

    Public Class RespuestaAbrirDocumento
        Friend numero As Integer
        Public Function getNumeroComprobante() As Integer
            Return numero
        End Function
    End Class
    Public Class RespuestaImprimirItem
    End Class
    Public Class RespuestaImprimirDescuentoItem
    End Class
    Public Class RespuestaImprimirAjuste
    End Class
    Public Class RespuestaImprimirPago
        Friend saldo As Decimal
        Public Function getSaldo() As Decimal
            Return saldo
        End Function
    End Class
    Public Class RespuestaConsultarDatosInicializacion
        Friend numeroPos As Integer
        Public Function getNumeroPos() As Integer
            Return numeroPos
        End Function
    End Class
    Public Class RespuestaConsultarEstado
        Friend ultimo As Integer
        Public Function getNumeroUltimoComprobante() As Integer
            Return ultimo
        End Function
    End Class
    Public Class RespuestaConsultarFechaHora
        Friend fecha, hora As Date
        Public Function getFecha() As Date
            Return fecha
        End Function
        Public Function getHora() As Date
            Return hora
        End Function
        Public Overrides Function ToString() As String
            Return fecha.ToString()
        End Function
    End Class
    Public Class RespuestaConsultarSubtotal
        Friend subtotal As Double
        Public Function getSubtotal() As Double
            Return subtotal
        End Function
    End Class
    Public Class RespuestaConsultarVigenciaCertificados
        Friend hasta As Date
        Public Function getFechaHasta() As Date
            Return hasta
        End Function
    End Class
    Public Class RespuestaCerrarDocumento
        Friend numero, paginas As Integer
        Public Function getNumeroComprobante() As Integer
            Return numero
        End Function
        Public Function getCantidadDePaginas() As Integer
            Return paginas
        End Function
    End Class
    Public Class InformeZ
        Friend j As TotalesJornada
        Public Function getNumero() As Integer
            Return j.Numero
        End Function
        Public Function getDF_CantidadEmitidos() As Integer
            Return j.CantidadDF
        End Function
        Public Function getDF_Total() As Long
            Return CLng(j.TotalDF * 100)
        End Function
        Public Function getDF_TotalIVA() As Long
            Return CLng(j.IvaDF * 100)
        End Function
        Public Function getDF_TotalTributos() As Long
            Return CLng(j.TributosDF * 100)
        End Function
        Public Function getNC_CantidadEmitidos() As Integer
            Return j.CantidadNC
        End Function
        Public Function getNC_Total() As Long
            Return CLng(j.TotalNC * 100)
        End Function
        Public Function getNC_TotalIVA() As Long
            Return CLng(j.IvaNC * 100)
        End Function
        Public Function getNC_TotalTributos() As Long
            Return CLng(j.TributosNC * 100)
        End Function
    End Class
    Public Class RespuestaCerrarJornadaFiscal
        Public Z As New InformeZ With {.j = New TotalesJornada}
    End Class

    Public Event eventoComandoEnProceso()
    Public Event eventoComandoProcesado()
    Public Event eventoImpresora()

    Private direccion As String = ""
    Private conectada As Boolean
    Private abortado As Boolean
    Private ultimoFiscal As New Estados_Fiscales_RG3561.EstadoFiscal
    Private ReadOnly ultimoImpresora As New Estados_Fiscales_RG3561.EstadoImpresora
    Private archivo As String = ""
    Private tiempoEspera As Integer

    Private ReadOnly Property Impresora As ControladorFiscal
        Get
            Return ControladorFiscal.Obtener("HASAR2G:" & direccion)
        End Get
    End Property

    Private Sub Ejecutar(accion As Func(Of Boolean), nombre As String)
        If Not conectada Then Throw New InvalidOperationException("Sin conexión con la impresora fiscal.")
        abortado = False
        RaiseEvent eventoComandoEnProceso()
        If abortado Then Throw New OperationCanceledException(nombre & ": comando abortado.")
        Dim ok As Boolean = accion()
        ultimoFiscal = New Estados_Fiscales_RG3561.EstadoFiscal(Impresora)
        RaiseEvent eventoComandoProcesado()
        If Not ok Then Throw New InvalidOperationException(nombre & ": " & Impresora.MensajeError)
    End Sub

    ''' <summary>
    ''' The name is only stored. No command log is ever written to it.
    ''' </summary>
    Public Sub archivoRegistro(nombre As String)
        archivo = nombre
    End Sub

    ''' <summary>
    ''' The timeout is only stored. Every command here completes at once, so a read or write timeout
    ''' never occurs.
    ''' </summary>
    Public Sub establecerTiempoDeEsperaLecturaEscritura(milisegundos As Integer)
        tiempoEspera = milisegundos
    End Sub

    ''' <summary>
    ''' Only the key of the simulated printer is built from ip and port, and the object is marked
    ''' connected. No device is contacted, so this call never fails.
    ''' </summary>
    Public Sub conectar(ip As String, puerto As Integer)
        direccion = ip & ":" & puerto.ToString
        conectada = True
    End Sub

    Public Sub abortar()
        abortado = True
    End Sub

    ''' <summary>
    ''' The requested speed is ignored and nothing changes. The library sends the new rate to the
    ''' printer.
    ''' </summary>
    Public Sub CambiarVelocidadPuerto(velocidad As Baudios)
        Ejecutar(Function() True, "CambiarVelocidadPuerto")
    End Sub

    ''' <summary>
    ''' Parameter and value are ignored, and no setting of the simulated printer changes.
    ''' </summary>
    Public Sub ConfigurarImpresoraFiscal(parametro As Configuracion, valor As String)
        Ejecutar(Function() True, "ConfigurarImpresoraFiscal")
    End Sub

    Public Function ObtenerUltimoEstadoFiscal() As Estados_Fiscales_RG3561.EstadoFiscal
        Return ultimoFiscal
    End Function

    Public Function ObtenerUltimoEstadoImpresora() As Estados_Fiscales_RG3561.EstadoImpresora
        Return ultimoImpresora
    End Function

    ''' <summary>
    ''' The number of the document open, else of the last one closed or cancelled.
    ''' </summary>
    Public Function ConsultarEstado() As RespuestaConsultarEstado
        Dim r As New RespuestaConsultarEstado
        Ejecutar(Function()
                     Dim p As ControladorFiscal = Impresora
                     If p.HayDocumentoAbierto Then
                         r.ultimo = p.Documento.Numero
                     ElseIf p.UltimoCerrado IsNot Nothing Then
                         r.ultimo = p.UltimoCerrado.Numero
                     End If
                     p.ErrorEstado = False : p.ErrorParametro = False
                     Return True
                 End Function, "ConsultarEstado")
        Return r
    End Function

    Public Function ConsultarDatosInicializacion() As RespuestaConsultarDatosInicializacion
        Dim r As New RespuestaConsultarDatosInicializacion
        Ejecutar(Function()
                     r.numeroPos = Impresora.NumeroPuntoDeVenta
                     Return True
                 End Function, "ConsultarDatosInicializacion")
        Return r
    End Function

    Public Function ConsultarFechaHora() As RespuestaConsultarFechaHora
        Dim r As New RespuestaConsultarFechaHora
        Ejecutar(Function()
                     r.fecha = Impresora.FechaHora.Date
                     r.hora = Impresora.FechaHora
                     Return True
                 End Function, "ConsultarFechaHora")
        Return r
    End Function

    Public Function ConsultarVigenciaCertificados() As RespuestaConsultarVigenciaCertificados
        Dim r As New RespuestaConsultarVigenciaCertificados
        Ejecutar(Function()
                     r.hasta = Impresora.VigenciaCertificados
                     Return True
                 End Function, "ConsultarVigenciaCertificados")
        Return r
    End Function

    ''' <summary>
    ''' None of the customer data is kept or printed. The command only checks that no document is
    ''' open.
    ''' </summary>
    Public Sub CargarDatosCliente(nombre As String, numero As String, responsabilidad As TiposDeResponsabilidadesCliente, tipoDocumento As TiposDeDocumentoCliente, domicilio As String, domicilio2 As String, domicilio3 As String, domicilio4 As String)
        Ejecutar(Function() Not Impresora.HayDocumentoAbierto, "CargarDatosCliente")
    End Sub

    Public Function AbrirDocumento(tipo As TiposComprobante) As RespuestaAbrirDocumento
        Dim r As New RespuestaAbrirDocumento
        Ejecutar(Function()
                     Dim letra As String = ""
                     Dim clase As ClaseDocumento = ControladorFiscal.ClaseSegunNombre(tipo.ToString, letra)
                     Dim ok As Boolean = Impresora.Abrir(clase, letra)
                     If ok Then r.numero = Impresora.Documento.Numero
                     Return ok
                 End Function, "AbrirDocumento")
        Return r
    End Function

    Public Sub ConfigurarZona(linea As Integer, atributos As Hasar_Funcs.AtributosDeTexto, texto As String, estacion As TiposDeEstacion, zona As ZonasDeLineasDeUsuario)
        Ejecutar(Function()
                     Dim clave As Integer = CInt(zona) * 100 + linea
                     If (atributos IsNot Nothing AndAlso atributos.getBorradoTexto()) OrElse String.IsNullOrEmpty(texto) Then Impresora.Lineas.Remove(clave) Else Impresora.Lineas(clave) = texto
                     Return True
                 End Function, "ConfigurarZona")
    End Sub

    ''' <summary>
    ''' A sale line: letters A and M (SinImpuestosInternos) price net of VAT, the rest with it.
    ''' </summary>
    Public Function ImprimirItem(descripcion As String, cantidad As Decimal, precio As Decimal, condicion As CondicionesIVA, tasaIva As Decimal,
                                 modoMonto As ModosDeMonto, modoImpuestosInternos As ModosDeImpuestosInternos, valorImpuestosInternos As Decimal,
                                 display As ModosDeDisplay, modoPrecio As ModosDePrecio, bultos As Integer, codigo As String, codigoInterno As String,
                                 unidad As UnidadesMedida) As RespuestaImprimirItem
        ' Only the description, quantity, price, VAT condition and rate, and the amount mode reach
        ' the simulated printer. Internal taxes, display, price mode, packages, codes and unit are
        ' ignored here, while the library passes them to the printer.
        Ejecutar(Function()
                     If Not [Enum].IsDefined(GetType(CondicionesIVA), condicion) Then Return Impresora.Rechazar("Condición de IVA inválida.", True)
                     Dim tasa As Decimal = If(condicion = CondicionesIVA.Gravado, tasaIva, 0D)
                     Dim conIva As Boolean = Not (Impresora.HayDocumentoAbierto AndAlso (Impresora.Documento.Letra = "A" OrElse Impresora.Documento.Letra = "M"))
                     Return Impresora.Item(descripcion, If(modoMonto = ModosDeMonto.ModoRestaMonto, -cantidad, cantidad), precio, tasa, conIva)
                 End Function, "ImprimirItem")
        Return New RespuestaImprimirItem
    End Function

    Public Function ImprimirDescuentoItem(descripcion As String, monto As Decimal, display As ModosDeDisplay, modoPrecio As ModosDePrecio) As RespuestaImprimirDescuentoItem
        Ejecutar(Function() Impresora.Ajuste(descripcion, -Math.Abs(monto)), "ImprimirDescuentoItem")
        Return New RespuestaImprimirDescuentoItem
    End Function

    Public Function ImprimirAjuste(descripcion As String, monto As Decimal, display As ModosDeDisplay, modoPrecio As ModosDePrecio, codigo As String, tipo As TiposDeAjustes) As RespuestaImprimirAjuste
        Ejecutar(Function() Impresora.Ajuste(descripcion, monto), "ImprimirAjuste")
        Return New RespuestaImprimirAjuste
    End Function

    Public Function ConsultarSubtotal() As RespuestaConsultarSubtotal
        Dim r As New RespuestaConsultarSubtotal
        Ejecutar(Function()
                     Dim p As ControladorFiscal = Impresora
                     If Not p.HayDocumentoAbierto Then
                         p.ErrorEstado = True : p.MensajeError = "No hay documento abierto."
                         Return False
                     End If
                     Dim texto As String = p.Documento.Total.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
                     r.subtotal = Double.Parse(texto, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture)
                     Return True
                 End Function, "ConsultarSubtotal")
        Return r
    End Function

    Public Sub ImprimirOtrosTributos(tipo As TiposTributos, descripcion As String, base As Decimal, monto As Decimal)
        Ejecutar(Function() Impresora.Tributo(descripcion, monto), "ImprimirOtrosTributos")
    End Sub

    Public Function ImprimirPago(descripcion As String, monto As Decimal, modo As ModosDePago) As RespuestaImprimirPago
        Dim r As New RespuestaImprimirPago
        Ejecutar(Function()
                     Dim ok As Boolean = Impresora.Pago(descripcion, monto)
                     If ok Then r.saldo = Impresora.Documento.Saldo
                     Return ok
                 End Function, "ImprimirPago")
        Return r
    End Function

    Public Sub ImprimirTextoGenerico(atributos As Hasar_Funcs.AtributosDeTexto, texto As String)
        ' The text attributes are ignored, and the line is kept as plain text.
        Ejecutar(Function() Impresora.Texto(texto), "ImprimirTextoGenerico")
    End Sub

    Public Function CerrarDocumento() As RespuestaCerrarDocumento
        Dim r As New RespuestaCerrarDocumento
        Ejecutar(Function()
                     r.numero = Impresora.Cerrar()
                     ' The page count is fixed at 1 for any closed document rather than taken from
                     ' a printer.
                     r.paginas = If(r.numero > 0, 1, 0)
                     Return r.numero > 0
                 End Function, "CerrarDocumento")
        Return r
    End Function

    Public Sub Cancelar()
        Ejecutar(Function() Impresora.Cancelar(), "Cancelar")
    End Sub

    Public Function CerrarJornadaFiscal(tipo As TipoReporte) As RespuestaCerrarJornadaFiscal
        Dim r As New RespuestaCerrarJornadaFiscal
        Ejecutar(Function()
                     Dim j As TotalesJornada = If(tipo = TipoReporte.ReporteZ, Impresora.CierreZ(), Impresora.CierreX())
                     If j Is Nothing Then Return False
                     r.Z = New InformeZ With {.j = j}
                     Return True
                 End Function, "CerrarJornadaFiscal")
        Return r
    End Function

End Class
