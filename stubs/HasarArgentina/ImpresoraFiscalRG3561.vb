' Stand-in for the HASAR second-generation fiscal printer OCX (HasarArgentina.ImpresoraFiscalRG3561), a
' device that can't be had: the members that the 2G driver and the HASAR 2G tools screen call, answered
' from the printer state kept in ImpresoraFiscalSimulada. Amounts in the Z report are in hundredths, as
' the driver reads them. A refused command raises the error the OCX raises and leaves its flags in the
' last fiscal status (COM True = -1).
Imports ImpresoraFiscalSimulada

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
    Tique = 83
    TiqueFacturaA = 81
    TiqueFacturaB = 82
    TiqueFacturaC = 111
    TiqueNotaCreditoA = 112
    TiqueNotaCreditoB = 113
    TiqueNotaCreditoC = 114
    TiqueNotaDebitoA = 115
    TiqueNotaDebitoB = 116
    TiqueNotaDebitoC = 117
    RemitoX = 901
    Generico = 910
End Enum

Public Enum CondicionesIVA
    NoGravado = 1
    Exento = 2
    Gravado = 7
End Enum

Public Enum ModosDePrecio
    ModoPrecioTotal = 0
    ModoPrecioBase = 1
End Enum

Public Enum ModosDeDisplay
    DisplayNo = 0
    DisplaySi = 1
End Enum

Public Enum ModosDeMonto
    ModoSumaMonto = 0
    ModoRestaMonto = 1
End Enum

Public Enum ModosDeImpuestosInternos
    IIVariableKIVA = 0
    IIVariablePorcentual = 1
    IIFijoKIVA = 2
    IIFijoMonto = 3
End Enum

Public Enum ModosDePago
    Pagar = 0
    Anular = 1
End Enum

Public Enum TiposPago
    Efectivo = 8
    TarjetaDeCredito = 20
    Otros = 99
End Enum

Public Enum TiposDeAjustes
    AjusteNeg = 0
    AjustePos = 1
    BonificacionGeneral = 2
End Enum

Public Enum ImpresionSubtotal
    NoImprimeSubtotal = 0
    ImprimeSubtotal = 1
End Enum

Public Enum TipoReporte
    ReporteX = 0
    ReporteZ = 1
End Enum

Public Enum TiposDeDocumentoCliente
    TipoNinguno = 0
    TipoCUIT = 80
    TipoCUIL = 86
    TipoDNI = 96
    TipoLE = 89
    TipoLC = 90
    TipoCI = 87
    TipoPasaporte = 94
End Enum

Public Enum TiposDeResponsabilidadesCliente
    ResponsableInscripto = 1
    ResponsableExento = 4
    NoResponsable = 5
    ConsumidorFinal = 3
    Monotributo = 6
    MonotributoSocial = 13
    Eventual = 7
    EventualSocial = 14
    NoCategorizado = 10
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
    EstacionPorDefecto = 0
    EstacionTique = 1
End Enum

Public Enum ZonasDeLineasDeUsuario
    Zona1Encabezado = 1
    Zona1Cola = 5
End Enum

Public Enum UnidadesMedida
    Unidad = 7
End Enum

Public Structure AtributosDeTexto
    Public BorradoTexto As Integer
    Public Centrado As Integer
    Public DobleAncho As Integer
    Public Negrita As Integer
End Structure

''' <summary>
''' Printer flags of the last command (-1 raised).
''' </summary>
Public Class EstadoImpresora
    Public ReadOnly Property ErrorImpresora As Integer
    Public ReadOnly Property ImpresoraOffLine As Integer
    Public ReadOnly Property FaltaPapelJournal As Integer
    Public ReadOnly Property FaltaPapelReceipt As Integer
    Public ReadOnly Property TapaAbierta As Integer
    Public ReadOnly Property CajonAbierto As Integer
    Public ReadOnly Property ImpresoraOcupada As Integer
End Class

''' <summary>
''' Fiscal flags of the last command (-1 raised).
''' </summary>
Public Class EstadoFiscal
    Public Sub New()
    End Sub
    Friend Sub New(p As ControladorFiscal)
        ErrorEstado = If(p.ErrorEstado, -1, 0)
        ErrorParametro = If(p.ErrorParametro, -1, 0)
        DocumentoAbierto = If(p.HayDocumentoAbierto, -1, 0)
    End Sub
    Public ReadOnly Property ErrorMemoriaFiscal As Integer
    Public ReadOnly Property ErrorMemoriaTrabajo As Integer
    Public ReadOnly Property ErrorEjecucion As Integer
    Public ReadOnly Property ErrorParametro As Integer
    Public ReadOnly Property ErrorEstado As Integer
    Public ReadOnly Property ErrorAritmetico As Integer
    Public ReadOnly Property MemoriaFiscalLlena As Integer
    Public ReadOnly Property DocumentoAbierto As Integer
End Class

Public Class RespuestaAbrirDocumento
    Public Property NumeroComprobante As Integer
End Class
Public Class RespuestaImprimirItem
End Class
Public Class RespuestaImprimirDescuentoItem
End Class
Public Class RespuestaImprimirAjuste
End Class
Public Class RespuestaImprimirPago
    Public Property Saldo As Decimal
End Class
Public Class RespuestaConsultarDatosInicializacion
    Public Property NumeroPos As Integer
End Class
Public Class RespuestaConsultarEstado
    Public Property NumeroUltimoComprobante As Integer
    Public Property DocumentoEnCurso As TiposComprobante
End Class
Public Class RespuestaConsultarFechaHora
    Public Property Fecha As Date
    Public Property Hora As Date
    Public Overrides Function ToString() As String
        Return Fecha.ToString()
    End Function
End Class
Public Class RespuestaConsultarSubtotal
    Public Property Subtotal As Decimal
    Public Property MontoIVA As Decimal
End Class
Public Class RespuestaCerrarDocumento
    Public Property NumeroComprobante As Integer
    Public Property CantidadDePaginas As Integer
End Class

''' <summary>
''' The Z (or X) report figures; amounts in hundredths.
''' </summary>
Public Class InformeDiario
    Public Property Numero As Integer
    Public Property DF_CantidadEmitidos As Integer
    Public Property DF_CantidadCancelados As Integer
    Public Property DF_Total As Long
    Public Property DF_TotalIVA As Long
    Public Property DF_TotalTributos As Long
    Public Property NC_CantidadEmitidos As Integer
    Public Property NC_Total As Long
    Public Property NC_TotalIVA As Long
    Public Property NC_TotalTributos As Long
    Public Property DNFH_CantidadEmitidos As Integer
End Class
Public Class RespuestaCerrarJornadaFiscal
    Public Property Numero As Integer
    Public Property Z As New InformeDiario
End Class

Public Class ImpresoraFiscalRG3561

    Public Event ComandoEnProceso()
    Public Event ComandoProcesado()
    Public Event EstadoEspera(ByRef EstadoImpresion As EstadoImpresora)

    Private direccion As String = ""
    Private conectada As Boolean
    Private abortado As Boolean
    Private ultimoEstadoFiscal As New EstadoFiscal
    ''' <summary>
    ''' This is never replaced. Every flag stays 0 and EstadoEspera is never raised, whereas the OCX
    ''' reports the printer's paper, cover and busy state here.
    ''' </summary>
    Private ReadOnly ultimoEstadoImpresora As New EstadoImpresora
    Private clienteA As Boolean

    Public Property NombreArchivoRegistro As String = ""

    Private ReadOnly Property Impresora As ControladorFiscal
        Get
            Return ControladorFiscal.Obtener("HASAR2G:" & direccion)
        End Get
    End Property

    ''' <summary>
    ''' Runs one command on the printer: raises ComandoEnProceso (the caller may Abortar), does
    ''' the work, records the status and raises the OCX error when refused.
    ''' </summary>
    Private Sub Ejecutar(accion As Func(Of Boolean), nombre As String)
        If Not conectada Then Throw New InvalidOperationException("Sin conexión con la impresora fiscal.")
        abortado = False
        RaiseEvent ComandoEnProceso()
        If abortado Then Throw New OperationCanceledException(nombre & ": comando abortado.")
        Dim ok As Boolean = accion()
        ultimoEstadoFiscal = New EstadoFiscal(Impresora)
        RaiseEvent ComandoProcesado()
        If Not ok Then Throw New InvalidOperationException(nombre & ": " & Impresora.MensajeError)
    End Sub

    ''' <summary>
    ''' Only the file name is kept. nivel is ignored and nothing is written, while the OCX logs its
    ''' exchanges with the printer to that file.
    ''' </summary>
    Public Sub ArchivoRegistro(archivo As String, nivel As Integer)
        NombreArchivoRegistro = archivo
    End Sub

    ''' <summary>
    ''' No connection is opened and both timeouts are ignored. ip and puerto only form the key that
    ''' Impresora hands to ControladorFiscal.Obtener.
    ''' </summary>
    Public Sub Conectar(ip As String, puerto As Integer, tiempoLectura As Integer, tiempoEscritura As Integer)
        direccion = ip & ":" & puerto.ToString
        conectada = True
    End Sub

    Public Sub CambiarVelocidadPuerto(velocidad As Integer)
        ' The speed is ignored and the command always succeeds while connected.
        Ejecutar(Function() True, "CambiarVelocidadPuerto")
    End Sub

    Public Sub Abortar()
        abortado = True
    End Sub

    Public Function ObtenerUltimoEstadoFiscal() As EstadoFiscal
        Return ultimoEstadoFiscal
    End Function

    Public Function ObtenerUltimoEstadoImpresora() As EstadoImpresora
        Return ultimoEstadoImpresora
    End Function

    Public Function ConsultarEstado(tipo As TiposComprobante) As RespuestaConsultarEstado
        Dim r As New RespuestaConsultarEstado
        Ejecutar(Function()
                     Dim p As ControladorFiscal = Impresora
                     Dim ultimo As Integer = 0
                     For Each n In p.UltimoNumero.Values
                         ultimo = Math.Max(ultimo, n)
                     Next
                     If tipo <> TiposComprobante.NoDocumento Then
                         Dim letra As String = ""
                         ultimo = p.UltimoNumeroDe(ControladorFiscal.ClaseSegunNombre(tipo.ToString, letra))
                     ElseIf p.HayDocumentoAbierto Then
                         ultimo = p.Documento.Numero
                     ElseIf p.UltimoCerrado IsNot Nothing Then
                         ultimo = p.UltimoCerrado.Numero
                     End If
                     r.NumeroUltimoComprobante = ultimo
                     p.ErrorEstado = False : p.ErrorParametro = False
                     Return True
                 End Function, "ConsultarEstado")
        Return r
    End Function

    Public Function ConsultarDatosInicializacion() As RespuestaConsultarDatosInicializacion
        Dim r As New RespuestaConsultarDatosInicializacion
        Ejecutar(Function()
                     r.NumeroPos = Impresora.NumeroPuntoDeVenta
                     Return True
                 End Function, "ConsultarDatosInicializacion")
        Return r
    End Function

    Public Function ConsultarFechaHora() As RespuestaConsultarFechaHora
        Dim r As New RespuestaConsultarFechaHora
        Ejecutar(Function()
                     r.Fecha = Impresora.FechaHora.Date
                     r.Hora = Impresora.FechaHora
                     Return True
                 End Function, "ConsultarFechaHora")
        Return r
    End Function

    Public Sub CargarDatosCliente(nombre As String, numero As String, responsabilidad As TiposDeResponsabilidadesCliente, tipoDocumento As TiposDeDocumentoCliente, domicilio As String, domicilio2 As String, domicilio3 As String, domicilio4 As String)
        Ejecutar(Function()
                     clienteA = responsabilidad = TiposDeResponsabilidadesCliente.ResponsableInscripto
                     Return Not Impresora.HayDocumentoAbierto
                 End Function, "CargarDatosCliente")
    End Sub

    Public Function AbrirDocumento(tipo As TiposComprobante) As RespuestaAbrirDocumento
        Dim r As New RespuestaAbrirDocumento
        Ejecutar(Function()
                     Dim letra As String = ""
                     Dim clase As ClaseDocumento = ControladorFiscal.ClaseSegunNombre(tipo.ToString, letra)
                     Dim ok As Boolean = Impresora.Abrir(clase, letra)
                     If ok Then r.NumeroComprobante = Impresora.Documento.Numero
                     Return ok
                 End Function, "AbrirDocumento")
        Return r
    End Function

    Public Sub ConfigurarZona(linea As Integer, atributos As AtributosDeTexto, texto As String, estacion As TiposDeEstacion, zona As ZonasDeLineasDeUsuario)
        Ejecutar(Function()
                     Dim clave As Integer = CInt(zona) * 100 + linea
                     If atributos.BorradoTexto <> 0 OrElse String.IsNullOrEmpty(texto) Then Impresora.Lineas.Remove(clave) Else Impresora.Lineas(clave) = texto
                     Return True
                 End Function, "ConfigurarZona")
    End Sub

    ''' <summary>
    ''' A sale line; in ModoPrecioBase the price is net of VAT, in ModoPrecioTotal it carries it.
    ''' </summary>
    Public Function ImprimirItem(descripcion As String, cantidad As Decimal, precio As Decimal, condicion As CondicionesIVA, tasaIva As Decimal,
                                 modoMonto As ModosDeMonto, modoImpuestosInternos As ModosDeImpuestosInternos, valorImpuestosInternos As Decimal,
                                 display As ModosDeDisplay, modoPrecio As ModosDePrecio, bultos As Integer, codigo As String, codigo2 As String,
                                 unidad As UnidadesMedida) As RespuestaImprimirItem
        ' display, bultos, both codes, the unit and the internal-tax mode and value are ignored.
        ' Only the description, the signed quantity, the price, the VAT rate and the price mode
        ' reach the item.
        Ejecutar(Function()
                     If Not [Enum].IsDefined(GetType(CondicionesIVA), condicion) Then Return Impresora.Rechazar("Condición de IVA inválida.", True)
                     Dim tasa As Decimal = If(condicion = CondicionesIVA.Gravado, tasaIva, 0D)
                     Dim c As Decimal = If(modoMonto = ModosDeMonto.ModoRestaMonto, -cantidad, cantidad)
                     Return Impresora.Item(descripcion, c, precio, tasa, modoPrecio = ModosDePrecio.ModoPrecioTotal)
                 End Function, "ImprimirItem")
        Return New RespuestaImprimirItem
    End Function

    Public Function ImprimirDescuentoItem(descripcion As String, monto As Decimal, display As ModosDeDisplay, modoPrecio As ModosDePrecio) As RespuestaImprimirDescuentoItem
        ' display and modoPrecio are ignored. The amount is always taken as a discount.
        Ejecutar(Function() Impresora.Ajuste(descripcion, -Math.Abs(monto)), "ImprimirDescuentoItem")
        Return New RespuestaImprimirDescuentoItem
    End Function

    Public Function ImprimirAjuste(descripcion As String, monto As Decimal, display As ModosDeDisplay, modoPrecio As ModosDePrecio, codigo As String, tipo As TiposDeAjustes) As RespuestaImprimirAjuste
        ' codigo, tipo, display and modoPrecio are ignored. The amount is applied with the sign it
        ' is given.
        Ejecutar(Function() Impresora.Ajuste(descripcion, monto), "ImprimirAjuste")
        Return New RespuestaImprimirAjuste
    End Function

    Public Function ConsultarSubtotal(impresion As ImpresionSubtotal, display As ModosDeDisplay) As RespuestaConsultarSubtotal
        Dim r As New RespuestaConsultarSubtotal
        Ejecutar(Function()
                     Dim p As ControladorFiscal = Impresora
                     If Not p.HayDocumentoAbierto Then
                         p.ErrorEstado = True : p.MensajeError = "No hay documento abierto."
                         Return False
                     End If
                     ' The OCX reads the printer's amount text ("121.00") with the current culture, as the HASAR 2G
                     ' library does: where "." groups thousands the subtotal arrives in hundredths (the driver divides).
                     r.Subtotal = Decimal.Parse(p.Documento.Total.ToString("0.00", Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture)
                     r.MontoIVA = p.Documento.Iva
                     Return True
                 End Function, "ConsultarSubtotal")
        Return r
    End Function

    Public Sub ImprimirOtrosTributos(tipo As TiposTributos, descripcion As String, base As Decimal, monto As Decimal)
        ' tipo and base are ignored. Only the description and the amount are recorded.
        Ejecutar(Function() Impresora.Tributo(descripcion, monto), "ImprimirOtrosTributos")
    End Sub

    Public Function ImprimirPago(descripcion As String, monto As Decimal, modo As ModosDePago, display As ModosDeDisplay, descripcionAdicional As String,
                                 tipo As TiposPago, cuotas As Integer, cupones As String, referencia As String) As RespuestaImprimirPago
        Dim r As New RespuestaImprimirPago
        Ejecutar(Function()
                     Dim ok As Boolean = Impresora.Pago(descripcion, If(modo = ModosDePago.Anular, -monto, monto))
                     If ok Then r.Saldo = Impresora.Documento.Saldo
                     Return ok
                 End Function, "ImprimirPago")
        Return r
    End Function

    Public Sub ImprimirTextoGenerico(atributos As AtributosDeTexto, texto As String, display As ModosDeDisplay)
        Ejecutar(Function() Impresora.Texto(texto), "ImprimirTextoGenerico")
    End Sub

    Public Function CerrarDocumento(copias As Integer, direccionMail As String) As RespuestaCerrarDocumento
        Dim r As New RespuestaCerrarDocumento
        ' copias and direccionMail are ignored. A closed document always reports one page.
        Ejecutar(Function()
                     r.NumeroComprobante = Impresora.Cerrar()
                     r.CantidadDePaginas = If(r.NumeroComprobante > 0, 1, 0)
                     Return r.NumeroComprobante > 0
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
                     r.Numero = j.Numero
                     r.Z = New InformeDiario With {
                         .Numero = j.Numero, .DF_CantidadEmitidos = j.CantidadDF, .DF_CantidadCancelados = j.CantidadCancelados,
                         .DF_Total = CLng(j.TotalDF * 100), .DF_TotalIVA = CLng(j.IvaDF * 100), .DF_TotalTributos = CLng(j.TributosDF * 100),
                         .NC_CantidadEmitidos = j.CantidadNC, .NC_Total = CLng(j.TotalNC * 100), .NC_TotalIVA = CLng(j.IvaNC * 100),
                         .NC_TotalTributos = CLng(j.TributosNC * 100), .DNFH_CantidadEmitidos = j.CantidadDNFH}
                     Return True
                 End Function, "CerrarJornadaFiscal")
        Return r
    End Function

End Class
