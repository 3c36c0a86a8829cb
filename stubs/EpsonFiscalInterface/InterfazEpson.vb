' Stand-in for the Epson second-generation fiscal printer library (the native EpsonFiscalInterface
' functions that EvriRex's mInterfaceEpsonNT declares), a device that can't be had. Each function
' works on the printer state kept in ImpresoraFiscalSimulada and returns 0 when accepted, else an
' error code whose text ConsultarDescripcionDeError gives.
Imports System.Text
Imports ImpresoraFiscalSimulada

''' <summary>
''' Emulates the native Epson fiscal library through shared state. ConfigurarPuerto picks the
''' simulated printer ("EPSONNT:" plus the port), and Conectar only sets a flag, with no device
''' reached. Resultado answers ERROR_SIN_CONEXION to calls made before Conectar.
''' </summary>
Public Class InterfazEpson

    Public Const ERROR_SIN_CONEXION As Integer = &H1
    Public Const ERROR_ESTADO As Integer = &H201
    Public Const ERROR_PARAMETRO As Integer = &H202

    Private Shared puerto As String = "0"
    Private Shared velocidad As Integer = 9600
    Private Shared conectado As Boolean
    Private Shared registrando As Boolean
    Private Shared cliente As String = ""
    Private Shared condicionCliente As Integer

    Private Shared ReadOnly Property Impresora As ControladorFiscal
        Get
            Return ControladorFiscal.Obtener("EPSONNT:" & puerto)
        End Get
    End Property

    Private Shared Function Resultado(ok As Boolean) As Integer
        If Not conectado Then Return ERROR_SIN_CONEXION
        If ok Then Return 0
        Return If(Impresora.ErrorParametro, ERROR_PARAMETRO, ERROR_ESTADO)
    End Function

    Private Shared Sub Escribir(sb As StringBuilder, texto As String, largo As Integer)
        If sb Is Nothing Then Return
        sb.Clear()
        sb.Append(If(texto.Length > largo, texto.Substring(0, largo), texto))
    End Sub

    Private Shared Function Valor(texto As String) As Decimal
        Dim v As Decimal
        Decimal.TryParse(If(texto, "").Trim, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, v)
        Return v
    End Function

    Public Shared Function ConfigurarPuerto(p As String) As Integer
        puerto = If(p, "0")
        Return 0
    End Function

    ''' <summary>
    ''' The speed stored here, like the logging flag set by ComenzarLog, is never read in this stub,
    ''' so neither has any effect and no log is written.
    ''' </summary>
    Public Shared Function ConfigurarVelocidad(v As Integer) As Integer
        velocidad = v
        Return 0
    End Function

    Public Shared Function Conectar() As Integer
        conectado = True
        Return 0
    End Function

    Public Shared Function Desconectar() As Integer
        conectado = False
        Return 0
    End Function

    Public Shared Function ComenzarLog(activar As Boolean) As Integer
        registrando = activar
        Return 0
    End Function

    Public Shared Function DetenerLog() As Integer
        registrando = False
        Return 0
    End Function

    ''' <summary>
    ''' Fiscal status word: bit 5 command not valid in the fiscal state, bit 4 invalid field, bit 13
    ''' fiscal document open.
    ''' </summary>
    Public Shared Function ObtenerEstadoFiscal() As Integer
        Dim p As ControladorFiscal = Impresora
        Dim e As Integer = 0
        If p.ErrorEstado Then e = e Or &H20
        If p.ErrorParametro Then e = e Or &H10
        If p.HayDocumentoAbierto Then e = e Or &H2000
        Return e
    End Function

    Public Shared Function ObtenerEstadoImpresora() As Integer
        Return If(conectado, 0, &H8)
    End Function

    ''' <summary>
    ''' Status by id: 1003 the document in progress, 1007 the day (0 closed, 1 open), 7013 the
    ''' cover (0 closed), 9003 the link (0 none, 2 idle).
    ''' </summary>
    Public Shared Function ConsultarEstado(id As Integer, ByRef estado As Integer) As Integer
        Dim p As ControladorFiscal = Impresora
        Select Case id
            Case 1003
                estado = If(Not p.HayDocumentoAbierto, 0, If(p.Documento.EsNotaCredito, 3, If(p.Documento.EsFiscal, 1, 8)))
            Case 1007
                estado = If(p.Jornada.CantidadDF + p.Jornada.CantidadNC + p.Jornada.CantidadDNFH > 0, 1, 0)
            Case 9003
                estado = If(conectado, 2, 0)
            Case Else
                estado = 0
        End Select
        Return If(conectado, 0, ERROR_SIN_CONEXION)
    End Function

    Public Shared Function ConsultarDescripcionDeError(codigo As Integer, sb As StringBuilder, largo As Integer) As Integer
        Dim texto As String
        Select Case codigo
            Case 0 : texto = "Sin error"
            Case ERROR_SIN_CONEXION : texto = "Sin conexión con la impresora"
            Case ERROR_PARAMETRO : texto = "Datos no válidos en un campo. " & Impresora.MensajeError
            Case ERROR_ESTADO : texto = "Comando no válido para el estado fiscal actual. " & Impresora.MensajeError
            Case Else : texto = "Error desconocido"
        End Select
        Escribir(sb, texto, largo)
        Return 0
    End Function

    Public Shared Function ConsultarNumeroPuntoDeVenta(sb As StringBuilder, largo As Integer) As Integer
        Escribir(sb, Impresora.NumeroPuntoDeVenta.ToString, largo)
        Return Resultado(True)
    End Function

    Public Shared Function ConsultarFechaHora(sb As StringBuilder, largo As Integer) As Integer
        Escribir(sb, Impresora.FechaHora.ToString(), largo)
        Return Resultado(True)
    End Function

    Public Shared Function ConsultarCola(numero As Integer, sb As StringBuilder, largo As Integer) As Integer
        Dim t As String = ""
        Impresora.Lineas.TryGetValue(numero, t)
        Escribir(sb, If(t, ""), largo)
        Return Resultado(True)
    End Function

    Public Shared Function EstablecerCola(numero As Integer, texto As String) As Integer
        If String.IsNullOrEmpty(texto) Then Impresora.Lineas.Remove(numero) Else Impresora.Lineas(numero) = texto
        Return Resultado(True)
    End Function

    Public Shared Function CargarDatosCliente(nombre As String, nombre2 As String, domicilio1 As String, domicilio2 As String, domicilio3 As String, tipoDocumento As Integer, numeroDocumento As String, responsabilidadIva As Integer) As Integer
        cliente = nombre & " " & numeroDocumento
        condicionCliente = responsabilidadIva
        Return Resultado(True)
    End Function

    ''' <summary>
    ''' 1 ticket, 2 ticket-invoice, 3 credit note, 4 debit note; letter A when the buyer is a
    ''' registered taxpayer (condition 1).
    ''' </summary>
    Public Shared Function AbrirComprobante(tipo As Integer) As Integer
        Dim p As ControladorFiscal = Impresora
        Dim letraA As Boolean = tipo <> 1 AndAlso condicionCliente = 1
        Dim clase As ClaseDocumento
        Select Case tipo
            Case 3 : clase = If(letraA, ClaseDocumento.NotaCreditoA, ClaseDocumento.NotaCreditoBC)
            Case 1, 2, 4 : clase = If(letraA, ClaseDocumento.DocumentoFiscalA, ClaseDocumento.DocumentoFiscalBC)
            Case Else : clase = ClaseDocumento.NoFiscal
        End Select
        Dim ok As Boolean = p.Abrir(clase, If(letraA, "A", "B"))
        If ok AndAlso tipo <> 1 Then p.Documento.Textos.Add(cliente)
        condicionCliente = 0
        Return Resultado(ok)
    End Function

    ''' <summary>
    ''' A sale line: quantity and unit price with a point as separator; ivaId 5 is 21%, 4 is
    ''' 10.5%, 6 is 27%, 1 and 0 carry no VAT.
    ''' </summary>
    Public Shared Function ImprimirItem(condicion As Integer, descripcion As String, cantidad As String, precio As String, ivaId As Integer, modoImpuestoInterno As Integer, impuestoInterno As String, unidad As Integer, codigo As String, codigoInterno As String, unidadMedida As Integer) As Integer
        Dim p As ControladorFiscal = Impresora
        Dim tasa As Decimal
        Select Case ivaId
            Case 5 : tasa = 21D
            Case 4 : tasa = 10.5D
            Case 6 : tasa = 27D
            Case Else : tasa = 0D
        End Select
        Dim conIva As Boolean = Not (p.HayDocumentoAbierto AndAlso p.Documento.Letra = "A")
        Return Resultado(p.Item(descripcion, Valor(cantidad), Valor(precio), tasa, conIva))
    End Function

    Public Shared Function Cancelar() As Integer
        Return Resultado(Impresora.Cancelar())
    End Function

    ''' <summary>
    ''' Date of the oldest day not yet downloaded: the day of the last Z closing not confirmed.
    ''' </summary>
    Public Shared Function ConsultarFechaPrimerJornadaPendiente(sb As StringBuilder, largo As Integer) As Integer
        Dim p As ControladorFiscal = Impresora
        ' The date returned is today's whenever UltimoZ is above zero and empty otherwise; no date
        ' of a pending day is kept.
        Escribir(sb, If(p.UltimoZ > 0, Today.ToString("dd/MM/yy"), ""), largo)
        Return Resultado(True)
    End Function

    ''' <summary>
    ''' Writes the pending period's report (the Z closings so far) into the folder given.
    ''' </summary>
    Public Shared Function DescargarPeriodoPendiente(carpeta As String) As Integer
        Dim p As ControladorFiscal = Impresora
        Try
            IO.Directory.CreateDirectory(carpeta)
            ' Writes the simulated printer's Impreso lines to a single plain-text file rather than
            ' the device's period download. Any failure in creating the folder or writing the file
            ' returns ERROR_PARAMETRO.
            IO.File.WriteAllLines(IO.Path.Combine(carpeta, "PERIODO_" & Today.ToString("yyyyMMdd") & ".txt"), p.Impreso)
        Catch ex As Exception
            Return ERROR_PARAMETRO
        End Try
        Return Resultado(True)
    End Function

    Public Shared Function ConfimarDescarga(fecha As String) As Integer
        ' Nothing is confirmed or cleared here, so later queries keep reporting the same pending
        ' day.
        Return Resultado(True)
    End Function

End Class
