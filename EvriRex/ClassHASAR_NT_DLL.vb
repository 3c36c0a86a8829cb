' Drives a fiscal printer through the HasarImpresoraFiscalRG3561 library over TCP, filling in the
' ClassFiscal contract the rest of the program calls. The constructor only stores settings, and
' Comenzar opens the link, so Comenzar must come before any command. A document is then built in
' order: DatosComprobante stores client data, type and price mode; an Abrir call opens the
' document; item, discount, tax and payment calls add lines; a Cerrar call ends it. Replies go
' into resp fields that the Respuesta_ methods read later. pHasar_ComandoEnProceso, comando_ok and
' DescripcionErroresEstados all read the same last printer and fiscal states that the library
' keeps.
Imports EvriRex.Module1
Imports hfl.argentina
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Driver for the Hasar RG3561 library. Every document command first checks the printer state, then
''' sends with abort-on-error enabled, and repeats until comando_ok reports clear or the user gives
''' up.
''' </summary>
Public Class ClassHASAR_NT_DLL
    Inherits ClassFiscal

    ''' <summary>
    ''' WithEvents is required for the Handles clauses on the event handlers below.
    ''' </summary>
    Private WithEvents pHasar As New HasarImpresoraFiscalRG3561
    ''' <summary>
    ''' Price mode passed to every ImprimirItem, ImprimirDescuentoItem and ImprimirAjuste call.
    ''' DatosComprobante chooses it from the document letter and EnviarAbrirTique forces
    ''' ConImpuestosInternos. Until one of them runs, it holds the enum's default value.
    ''' </summary>
    Dim modo_precio As HasarImpresoraFiscalRG3561.ModosDePrecio

    ''' <summary>
    ''' Connection settings that only Comenzar uses: IP and Puerto_tcp go to conectar, and velocidad
    ''' is turned into a Baudios value there.
    ''' </summary>
    Dim IP As String
    Dim Puerto_tcp As Integer
    Dim velocidad As Integer
    ''' <summary>
    ''' Folder for the library log. The constructor appends "\HASAR_NT.log", so a folder given as
    ''' C:\Caja gives the file C:\Caja\HASAR_NT.log.
    ''' </summary>
    Dim path_local As String

    ''' <summary>
    ''' Each field holds the reply to the last call of its kind. The Respuesta_ methods only read
    ''' these fields and send nothing, so they must follow the matching Enviar, Cierre or Abrir
    ''' call.
    ''' </summary>
    Dim respAbrirDocumento As HasarImpresoraFiscalRG3561.RespuestaAbrirDocumento
    Dim respImprimirItem As HasarImpresoraFiscalRG3561.RespuestaImprimirItem
    Dim respImprimirDescuentoItem As HasarImpresoraFiscalRG3561.RespuestaImprimirDescuentoItem
    Dim respImprimirPago As HasarImpresoraFiscalRG3561.RespuestaImprimirPago
    Dim respImprimirAjuste As HasarImpresoraFiscalRG3561.RespuestaImprimirAjuste
    Dim respDatosInicializacion As HasarImpresoraFiscalRG3561.RespuestaConsultarDatosInicializacion
    ''' <summary>
    ''' Written by the four EnviarUltimoNumero methods. EnviarSolicitudDeEstado sends the same query
    ''' but does not store its reply here.
    ''' </summary>
    Dim respConsultarEstado As HasarImpresoraFiscalRG3561.RespuestaConsultarEstado
    Dim respConsultarFechaHora As HasarImpresoraFiscalRG3561.RespuestaConsultarFechaHora
    Dim respConsultarSubtotal As HasarImpresoraFiscalRG3561.RespuestaConsultarSubtotal
    Dim respCerrarDocumento As HasarImpresoraFiscalRG3561.RespuestaCerrarDocumento
    Dim respCerrarJornadaFiscal As HasarImpresoraFiscalRG3561.RespuestaCerrarJornadaFiscal
    Dim respConsultaEstado As HasarImpresoraFiscalRG3561.RespuestaConsultarEstado
    Dim respConsultarVigenciaCertificados As HasarImpresoraFiscalRG3561.RespuestaConsultarVigenciaCertificados

    ''' <summary>
    ''' Read only by pHasar_ComandoEnProceso. When True, any printer or fiscal flag seen while a
    ''' command runs makes that handler abort the command. Each public method sets it first: False
    ''' for queries and setup, True just before a document command goes out.
    ''' </summary>
    Private AbortarSiHayError As Boolean = False

    ''' <summary>
    ''' Only stores settings and configures logging and timeout on pHasar. No connection is opened,
    ''' so Comenzar must run before any method that talks to the printer. The length parameters and
    ''' pFiscalizada go to inherited parametro_ fields.
    ''' </summary>
    Public Sub New(pIP As String, ByVal pPuerto_tcp As Integer, ByVal pVelocidad As Integer, ByVal pParametro_longitud_pago As Short, ByVal pLongitud_direccion As Short, ByVal pLongitud_encabezado As Short, ByVal pLongitud_pie As Short, ByVal pFiscalizada As Boolean, ByVal pPath_local As String)
        IP = pIP
        Puerto_tcp = pPuerto_tcp
        velocidad = pVelocidad
        parametro_longitud_medio_pago = pParametro_longitud_pago
        parametro_longitud_domicilio = pLongitud_direccion
        parametro_longitud_encabezado = pLongitud_encabezado
        parametro_fiscalizada = pFiscalizada
        path_local = pPath_local
        ' Library traffic is logged to HASAR_NT.log in path_local. The folder must exist and be
        ' writable.
        pHasar.archivoRegistro(path_local & "\HASAR_NT.log")
        ' The read/write timeout applies to every exchange made through pHasar, including the
        ' close and Z commands.
        pHasar.establecerTiempoDeEsperaLecturaEscritura(35000)

        ' The log entry is written after both library setup calls, so if archivoRegistro or the
        ' timeout call throws, no entry for New is recorded.
        GrabarArchivoLogComando("New (oHASAR_NT)")
    End Sub

    ''' <summary>
    ''' Opens the TCP connection and then configures port speed and language, in that order, on the
    ''' open link. AbortarSiHayError is cleared first, so a flag seen while these setup commands run
    ''' never aborts them.
    ''' </summary>
    Public Overrides Sub Comenzar()
        GrabarArchivoLogComando("Comenzar()")

        AbortarSiHayError = False

        ' Only the eight listed rates are mapped. Any other velocidad leaves baudios at the enum's
        ' zero value, and that value is still sent below.
        Dim baudios As HasarImpresoraFiscalRG3561.Baudios
        ' For example, velocidad 19200 selects vel19200. A value such as 14400 matches no Case.
        Select Case velocidad
            Case 9600 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel9600
            Case 115200 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel115200
            Case 1200 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel1200
            Case 19200 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel19200
            Case 2400 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel2400
            Case 38400 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel38400
            Case 4800 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel4800
            Case 57600 : baudios = HasarImpresoraFiscalRG3561.Baudios.vel57600
        End Select
        ' The connection must be open before the port speed and language are set, because both are
        ' commands sent to the printer.
        pHasar.conectar(IP, Puerto_tcp)


        pHasar.CambiarVelocidadPuerto(baudios)
        pHasar.ConfigurarImpresoraFiscal(HasarImpresoraFiscalRG3561.Configuracion.Idioma, "20")

    End Sub

    ''' <summary>
    ''' Only writes the log entry and makes no library call, so the connection opened by Comenzar is
    ''' left as it is.
    ''' </summary>
    Public Overrides Sub Finalizar()
        GrabarArchivoLogComando("Finalizar()")

    End Sub

    ''' <summary>
    ''' Sends a status query so that the library refreshes the printer and fiscal states it keeps.
    ''' DescripcionEstado and comando_ok then read those states. The reply object is not kept. Every
    ''' send method calls this first, so AbortarSiHayError is cleared here so that a set flag cannot
    ''' abort the query whose job is to report it.
    ''' </summary>
    Public Overrides Sub EnviarSolicitudDeEstado()
        GrabarArchivoLogComando("EnviarSolicitudDeEstado()")

        AbortarSiHayError = False
        pHasar.ConsultarEstado()

    End Sub

    ''' <summary>
    ''' Stores the certificate reply for Respuesta_ConsultarVigenciaCertificados, which returns its
    ''' end date. With AbortarSiHayError cleared, a flag does not abort the query.
    ''' </summary>
    Public Overrides Sub EnviarConsultarVigenciaCertificados()
        GrabarArchivoLogComando("EnviarConsultarVigenciaCertificados()")

        AbortarSiHayError = False
        respConsultarVigenciaCertificados = pHasar.ConsultarVigenciaCertificados
    End Sub

    ''' <summary>
    ''' Returns True whenever Cancelar returns without throwing. comando_ok is not consulted, so a
    ''' flag still set after the cancel still gives True.
    ''' </summary>
    Public Overrides Function CancelarTodo() As Boolean
        Try
            GrabarArchivoLogComando("CancelarTodo()")

            ' Set before Cancelar so the in-process handler may abort the cancel too. Any
            ' exception is swallowed and reported only as False.
            AbortarSiHayError = True
            pHasar.Cancelar()

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Reads the point-of-sale number from the printer's initialization data. Each call overwrites
    ''' respDatosInicializacion.
    ''' </summary>
    Public Overrides Function NumeroPuntoDeVenta() As Integer

        GrabarArchivoLogComando("NumeroPuntoDeVenta()")

        AbortarSiHayError = False
        ' No retry here. A library exception reaches the caller directly.
        respDatosInicializacion = pHasar.ConsultarDatosInicializacion()

        Return respDatosInicializacion.getNumeroPos()

    End Function

    ''' <summary>
    ''' Stores the printer clock reading in respConsultarFechaHora for Respuesta_EnviarObtenerFecha.
    ''' The year test below is strict, so the limit year itself passes.
    ''' </summary>
    Public Overrides Sub EnviarObtenerFecha()
        GrabarArchivoLogComando("EnviarObtenerFecha()")

        AbortarSiHayError = False
        respConsultarFechaHora = pHasar.ConsultarFechaHora()
        ' A printer date with a year before 2021 raises error -1, so the caller gets an exception
        ' instead of a date. respConsultarFechaHora still holds the date that was read.
        If respConsultarFechaHora.getFecha.Year < 2021 Then
            ' Err.Raise turns into an exception for the caller. The message text comes from a
            ' second ConsultarFechaHora call, not from respConsultarFechaHora.
            Err.Raise(-1, , "Fecha " & pHasar.ConsultarFechaHora.ToString & " inválida.")
        End If

    End Sub

    ''' <summary>
    ''' Must run before EnviarAbrirComprobanteFiscal and EnviarAbrirDNFHNotaCredito, because it
    ''' stores the tipo_comprobante they open and sets modo_precio for later items. Nothing is
    ''' printed here; the client data is handed to the library with CargarDatosCliente. The client
    ''' document and IVA codes reach the printer through the TipoDocumento and ResponsabilidadIVA
    ''' mappings.
    ''' </summary>
    Public Overrides Sub DatosComprobante(ByVal Nombre As String, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal condicion_iva As Short, ByVal direccion1 As String, ByVal direccion2 As String, ByVal direccion3 As String, ByVal tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM)
        GrabarArchivoLogComando("DatosComprobante()")

        AbortarSiHayError = False
        ' The base call comes first. TipoDocumento, ResponsabilidadIVA and LetraComprobante read
        ' the inherited _tipo_documento, condicion_iva and letter, not these parameters.
        MyBase.DatosComprobante(Nombre, tipo_documento, numero_documento, condicion_iva, direccion1, direccion2, direccion3, tipo_comprobante)

        ' Only the first two address lines are sent, joined by one space, and direccion3 is
        ' dropped. For example, "  A " and "B" give "A B". When direccion2 is empty, the trailing
        ' space is removed by the next Trim.
        Dim direccion As String = direccion1.Trim & " " & direccion2.Trim
        direccion = direccion.Trim

        ' direccion1 and direccion2 must not be Nothing, since Trim is called on both above.
        pHasar.CargarDatosCliente(Nombre, numero_documento, ResponsabilidadIVA, TipoDocumento(), direccion, "", "", "")
        pHasar.CargarDatosCliente(Nombre, numero_documento, ResponsabilidadIVA, TipoDocumento(), direccion, "", "", "")

        ' Letters A and M send prices without internal taxes, and every other letter sends them
        ' with internal taxes. The mode is kept in modo_precio and used by every later item,
        ' discount and adjustment until it is set again.
        If LetraComprobante() = "A" Or LetraComprobante() = "M" Then
            modo_precio = HasarImpresoraFiscalRG3561.ModosDePrecio.SinImpuestosInternos
        Else
            modo_precio = HasarImpresoraFiscalRG3561.ModosDePrecio.ConImpuestosInternos
        End If

    End Sub

    ''' <summary>
    ''' Reads the stored reply without contacting the printer. If EnviarObtenerFecha raised because
    ''' of the year check, this still returns the rejected date.
    ''' </summary>
    Public Overrides Function Respuesta_EnviarObtenerFecha() As Date
        GrabarArchivoLogComando("Respuesta_EnviarObtenerFecha()")

        Return respConsultarFechaHora.getFecha

    End Function

    ''' <summary>
    ''' Returns the end of validity from the reply that EnviarConsultarVigenciaCertificados stored.
    ''' Before that call has run, the field is Nothing.
    ''' </summary>
    Public Overrides Function Respuesta_ConsultarVigenciaCertificados() As Date
        GrabarArchivoLogComando("Respuesta_ConsultarVigenciaCertificados()")

        Return respConsultarVigenciaCertificados.getFechaHasta
    End Function

    ''' <summary>
    ''' The four EnviarUltimoNumero methods all send the same ConsultarEstado query and return the
    ''' same last-document number, whatever letter or document kind their names refer to. Each call
    ''' overwrites respConsultarEstado.
    ''' </summary>
    Public Overrides Function EnviarUltimoNumeroComprobanteBC() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroComprobanteBC()")

        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado()

        Return respConsultarEstado.getNumeroUltimoComprobante()

    End Function

    ''' <summary>
    ''' Same query and result as EnviarUltimoNumeroComprobanteBC. CInt throws an overflow exception
    ''' if the number does not fit in an Integer.
    ''' </summary>
    Public Overrides Function EnviarUltimoNumeroComprobanteA() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroComprobanteA()")

        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado()
        Return CInt(respConsultarEstado.getNumeroUltimoComprobante())

    End Function

    Public Overrides Function EnviarUltimoNumeroNotaCreditoA() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroNotaCreditoA()")

        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado()
        Return CInt(respConsultarEstado.getNumeroUltimoComprobante())

    End Function
    Public Overrides Function EnviarUltimoNumeroNotaCreditoBC() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroNotaCreditoBC()")

        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado()
        Return CInt(respConsultarEstado.getNumeroUltimoComprobante())

    End Function

    ''' <summary>
    ''' Opens a plain ticket and ignores the tipo_comprobante stored by DatosComprobante, so
    ''' DatosComprobante is not needed first. The state loop makes only one pass: a clear state
    ''' leaves it, and a flag or a failed query returns False.
    ''' </summary>
    Public Overrides Function EnviarAbrirTique() As Boolean

        Do
            Try
                GrabarArchivoLogComando("EnviarAbrirTique()")

                ' The command is refused while any flag is set. The user sees the flag text and
                ' the caller gets False.
                EnviarSolicitudDeEstado()
                ' DescripcionEstado reads the states just refreshed by EnviarSolicitudDeEstado, so
                ' the text shown describes the printer as it is now.
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirTique")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirTique", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        ' A plain ticket always prices with internal taxes included. This replaces whatever mode
        ' DatosComprobante chose.
        modo_precio = HasarImpresoraFiscalRG3561.ModosDePrecio.ConImpuestosInternos

        Do
            Try
                AbortarSiHayError = True
                ' CodigoComprobante(TICKET) gives the library's Tique type. The reply is stored
                ' for Respuesta_AbrirComprobanteFiscal_numero_comprobante.
                respAbrirDocumento = pHasar.AbrirDocumento(CodigoComprobante(TiposComprobanteENUM.TICKET))

            Catch ex As Exception
                ' An exception alone does not prompt the user. If the stored states are all clear,
                ' the loop ends and the method returns True. The retry dialog defaults to No
                ' (Button2), so pressing Enter gives up and returns False.
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirTique." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarAbrirTique", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try

        Loop While comando_ok() = False

        ' Reached once comando_ok reports no flag, whether or not the last attempt threw.
        Return True

    End Function

    Public Overrides Sub EnviarBorrarDatosfijos(ByVal numero As Integer)


        GrabarArchivoLogComando("EnviarBorrarDatosFijos()")

        AbortarSiHayError = False

        Dim zona As HasarImpresoraFiscalRG3561.ZonasDeLineasDeUsuario
        Dim linea As Integer

        Dim atributos As New Hasar_Funcs.AtributosDeTexto

        atributos.setBorradoTexto(True)


        If numero < 11 Then
            zona = HasarImpresoraFiscalRG3561.ZonasDeLineasDeUsuario.Encabezado
            linea = numero
        Else
            zona = HasarImpresoraFiscalRG3561.ZonasDeLineasDeUsuario.PieDeCupon
            linea = numero - 10

        End If

        ' The Remito station is passed for both zones. The call is sent once, with no state check
        ' and no retry, so a library exception reaches the caller.
        pHasar.ConfigurarZona(linea, atributos, String.Empty, HasarImpresoraFiscalRG3561.TiposDeEstacion.Remito, zona)

    End Sub

    Public Overrides Sub EnviarPonerDatosFijo(ByVal numero As Integer, ByVal texto As String)

        GrabarArchivoLogComando("EnviarBorrarDatosFijos()")

        AbortarSiHayError = False

        Dim zona As HasarImpresoraFiscalRG3561.ZonasDeLineasDeUsuario
        Dim linea As Integer

        Dim atributos As New Hasar_Funcs.AtributosDeTexto

        atributos.setBorradoTexto(False)

        If numero < 11 Then
            zona = HasarImpresoraFiscalRG3561.ZonasDeLineasDeUsuario.Encabezado
            linea = numero

        Else
            zona = HasarImpresoraFiscalRG3561.ZonasDeLineasDeUsuario.PieDeCupon
            linea = numero - 10
        End If
        ' As in the clearing method, this is a single call with no state check, and any exception
        ' propagates.
        pHasar.ConfigurarZona(linea, atributos, texto, HasarImpresoraFiscalRG3561.TiposDeEstacion.Remito, zona)


    End Sub

    ''' <summary>
    ''' Opens the document type that DatosComprobante stored. remito1, remito2 and factura are not
    ''' sent to the printer. A TICKET stored there would open the same Tique type as
    ''' EnviarAbrirTique.
    ''' </summary>
    Public Overrides Function EnviarAbrirComprobanteFiscal(ByVal remito1 As String, ByVal remito2 As String, ByVal factura As String) As Boolean
        GrabarArchivoLogComando("EnviarAbrirComprobanteFiscal()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirComprobanteFiscal")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirComprobanteFiscal", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                ' tipo_comprobante is the inherited value stored by DatosComprobante, so
                ' DatosComprobante must run before this.
                respAbrirDocumento = pHasar.AbrirDocumento(CodigoComprobante(tipo_comprobante))

            Catch ex As Exception

                ' With a flag set, the dialog lists the flag lines from DescripcionErroresEstados
                ' and then the exception message. Answering Yes sends AbrirDocumento again.
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirComprobanteFiscal." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarAbrirComprobanteFiscal", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try

        Loop While comando_ok() = False


        Return True

    End Function

    ''' <summary>
    ''' Sends the same CerrarDocumento as the fiscal and credit-note closes, and its reply replaces
    ''' respCerrarDocumento. The page count read afterwards therefore refers to this document.
    ''' </summary>
    Public Overrides Function EnviarCerrarDNF() As Boolean
        GrabarArchivoLogComando("EnviarCerrarDNF()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarCerrarDNF")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNF", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                respCerrarDocumento = pHasar.CerrarDocumento()

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarCerrarDNF." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarCerrarDNF", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True

    End Function

    ''' <summary>
    ''' Closes the open document. The page count of what was printed is read afterwards with
    ''' Respuesta_CerrarComprobanteFiscal_cantidad_paginas, before any other close overwrites
    ''' respCerrarDocumento.
    ''' </summary>
    Public Overrides Function EnviarCerrarComprobanteFiscal() As Boolean

        GrabarArchivoLogComando("EnviarCerrarComprobanteFiscal()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarCerrarComprobanteFiscal")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarComprobanteFiscal", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                respCerrarDocumento = pHasar.CerrarDocumento()

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarCerrarComprobanteFiscal." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarCerrarComprobanteFiscal", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True

    End Function

    Public Overrides Function Respuesta_CerrarComprobanteFiscal_cantidad_paginas() As Integer
        GrabarArchivoLogComando("Respuesta_CerrarComprobanteFiscal_cantidad_paginas()")

        ' Page count from the most recent CerrarDocumento call, which may have been a fiscal, DNF
        ' or credit-note close.
        Return respCerrarDocumento.getCantidadDePaginas

    End Function

    ''' <summary>
    ''' documento_referencia is not sent. The document opened is the one DatosComprobante stored, so
    ''' NOTA_CREDITO_B, for example, opens NotaDeCreditoB.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNFHNotaCredito(ByVal documento_referencia As String) As Boolean
        GrabarArchivoLogComando("EnviarAbrirDNFHNotaCredito()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirDNFHNotaCredito")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNFHNotaCredito", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                ' Uses the tipo_comprobante stored by DatosComprobante, which must therefore be
                ' called first.
                respAbrirDocumento = pHasar.AbrirDocumento(CodigoComprobante(tipo_comprobante))

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirDNFHNotaCredito." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarAbrirDNFHNotaCredito", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    ''' <summary>
    ''' Does not read tipo_comprobante, so DatosComprobante is not needed first. Its reply still
    ''' replaces respAbrirDocumento, which changes what
    ''' Respuesta_AbrirComprobanteFiscal_numero_comprobante returns.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNF() As Boolean
        GrabarArchivoLogComando("EnviarAbrirDNF()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirDNF")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNF", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                ' Opens a non-fiscal document of the DNF kind, independent of tipo_comprobante.
                respAbrirDocumento = pHasar.AbrirDocumento(HasarImpresoraFiscalRG3561.TiposComprobante.DocumentoNoFiscalCongeladoConEtiquetaDNF)

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirDNF." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarAbrirDNF", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    ''' <summary>
    ''' Has the same effect as EnviarCerrarComprobanteFiscal and EnviarCerrarDNF: one
    ''' CerrarDocumento call whose reply overwrites respCerrarDocumento.
    ''' </summary>
    Public Overrides Function EnviarCerrarDNFHNotaCredito() As Boolean
        GrabarArchivoLogComando("EnviarCerrarDNFHNotaCredito()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarCerrarDNFHNotaCredito")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNFHNotaCredito", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                respCerrarDocumento = pHasar.CerrarDocumento()

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarCerrarDNFHNotaCredito." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarCerrarDNFHNotaCredito", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    Public Overrides Function Respuesta_AbrirComprobanteFiscal_numero_comprobante() As Integer
        GrabarArchivoLogComando("Respuesta_AbrirComprobanteFiscal_numero_comprobante()")

        ' Number of the document opened by the most recent AbrirDocumento call, whatever its type.
        Return respAbrirDocumento.getNumeroComprobante

    End Function

    ''' <summary>
    ''' Shared item path: ticket items, invoice returns and ticket returns all end here. The
    ''' description is assembled before any printer contact, then the state is checked, then
    ''' ImprimirItem is sent with the modo_precio left by the last DatosComprobante or
    ''' EnviarAbrirTique. Returns False when the user declines a retry or when an exception occurs
    ''' with no flag set.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonFactura(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String, Optional ByVal linea_Extra1 As String = "", Optional ByVal linea_Extra2 As String = "", Optional ByVal linea_Extra3 As String = "") As Boolean

        ' Each extra line that is not Nothing is appended after a space. Empty defaults leave a
        ' trailing space, which the next step's Trim or the final Trim removes. For example,
        ' "Agua", "500ml", "", "" gives "Agua 500ml".
        If linea_Extra1 IsNot Nothing Then
            ' Trim is called on descripcion here, so a Nothing descripcion throws before anything
            ' is sent, whenever any extra line is not Nothing.
            descripcion = descripcion.Trim & " " & linea_Extra1.Trim
        End If

        If linea_Extra2 IsNot Nothing Then
            descripcion = descripcion.Trim & " " & linea_Extra2.Trim
        End If

        If linea_Extra3 IsNot Nothing Then
            descripcion = descripcion.Trim & " " & linea_Extra3.Trim
        End If

        ' Only uppercase Ñ is replaced, because Replace compares in binary by default.
        descripcion = Replace(descripcion, "Ñ", " ").Trim

        ' The log entry comes after the description is built, so an exception while building it
        ' leaves no entry for this method.
        GrabarArchivoLogComando("EnviarImprimirRenglonFactura()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    ' Only this method's MostrarError call passes the extra advice text telling
                    ' the user to check the printer and continue.
                    MostrarError(DescripcionEstado(), "EnviarImprimirRenglonFactura", "Revise la impresora y continúe.")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirRenglonFactura", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do

            Try
                ' For example, porcentaje_impuesto_interno 0 with impuesto_interno 5 sends
                ' NoInformaImpuesto and 5. porcentaje_impuesto_interno 2 sends
                ' ImpuestoFijoPorUnidadDeProducto and 2, and impuesto_interno is ignored.
                AbortarSiHayError = True

                ' The price is sent per unit (SoloPrecioUnitario), with the sign carried by
                ' precio. When porcentaje_impuesto_interno is 0, the mode is NoInformaImpuesto and
                ' impuesto_interno is passed. Otherwise the mode is
                ' ImpuestoFijoPorUnidadDeProducto and porcentaje_impuesto_interno is passed.
                ' codigo_producto fills both code arguments.
                respImprimirItem = pHasar.ImprimirItem(descripcion, cantidad, precio, CondicionIVA(tipo_porcentaje_iva), porcentaje_iva, HasarImpresoraFiscalRG3561.ModosDeMonto.SoloPrecioUnitario, CType(CInt(IIf(porcentaje_impuesto_interno = 0, HasarImpresoraFiscalRG3561.ModosDeImpuestosInternos.NoInformaImpuesto, HasarImpresoraFiscalRG3561.ModosDeImpuestosInternos.ImpuestoFijoPorUnidadDeProducto)), HasarImpresoraFiscalRG3561.ModosDeImpuestosInternos), CDec(IIf(porcentaje_impuesto_interno = 0, impuesto_interno, porcentaje_impuesto_interno)), HasarImpresoraFiscalRG3561.ModosDeDisplay.Pantalla, modo_precio, 1, codigo_producto, codigo_producto, HasarImpresoraFiscalRG3561.UnidadesMedida.Unidad)

            Catch ex As Exception

                ' Unlike most send methods, this catch never ends the loop silently: a flagged
                ' state offers a retry, and a clear state shows the exception and returns False.
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en el comando EnviarImprimirRenglonFactura." & vbCrLf & vbCrLf & "Excepción: " & ex.Message & vbCrLf & "Descripción error: " & DescripcionErroresEstados(), "EnviarImprimirRenglonFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                Else
                    ' An exception with no state flag set (e.g. a time-out) still leaves the item
                    ' unconfirmed, so the error is shown and False returned.
                    oMessageBox.MostrarExepcion("Error en el comando EnviarImprimirRenglonFactura.", "EnviarImprimirRenglonFactura", ex)
                    Return False
                End If

            End Try

        Loop While comando_ok() = False

        Return True

    End Function

    ''' <summary>
    ''' Only descripcion, the product cantidad * precio, the display mode and modo_precio are sent.
    ''' tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno and codigo_producto are
    ''' accepted but not used.
    ''' </summary>
    Public Overrides Function EnviarImprimirBonificacionItemFactura(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirBonificacionItemFactura()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarImprimirBonificacionItemFactura")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirBonificacionItemFactura", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                ' The discount amount is cantidad times precio. For example, 3 × 12.50 gives
                ' 37.50. It is applied to the last printed item using the current modo_precio.
                respImprimirDescuentoItem = pHasar.ImprimirDescuentoItem(descripcion, cantidad * precio, HasarImpresoraFiscalRG3561.ModosDeDisplay.Pantalla, modo_precio)

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en el comando EnviarImprimirBonificacionItemFactura." & vbCrLf & vbCrLf & "Excepción: " & ex.Message & vbCrLf & "Descripción error: " & DescripcionErroresEstados(), "EnviarImprimirBonificacionItemFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True

    End Function

    ''' <summary>
    ''' Ticket items take exactly the invoice item path, including the Ñ replacement, the state
    ''' check and the retry dialog. Only the extra log entry differs.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonTique(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String, Optional ByVal linea_extra1 As String = "", Optional ByVal linea_extra2 As String = "", Optional ByVal linea_extra3 As String = "") As Boolean
        GrabarArchivoLogComando("EnviarImprimirRenglonTique()")

        Return EnviarImprimirRenglonFactura(descripcion, cantidad, precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto, linea_extra1, linea_extra2, linea_extra3)

    End Function

    Public Overrides Function EnviarImprimirDevolucionItemFactura(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirDevolucionItemFactura()")

        ' A return is printed as an ordinary item with the price negated, so 100 is sent as -100.
        ' The extra description lines are not passed.
        Return EnviarImprimirRenglonFactura(descripcion, cantidad, -precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto)

    End Function

    ''' <summary>
    ''' precio is negated here and passed on to EnviarImprimirRenglonTique, which forwards it to
    ''' EnviarImprimirRenglonFactura, so 40 is printed as -40. The extra description lines are left
    ''' at their defaults.
    ''' </summary>
    Public Overrides Function EnviarImprimirDevolucionItemTique(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirDevolucionItemTique()")

        Return EnviarImprimirRenglonTique(descripcion, cantidad, -precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto)
    End Function

    ''' <summary>
    ''' Same discount path as invoices. The amount is still cantidad times precio, and the tax
    ''' parameters are not sent.
    ''' </summary>
    Public Overrides Function EnviarImprimirBonificacionItemTique(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirBonificacionItemTique()")

        Return EnviarImprimirBonificacionItemFactura(descripcion, cantidad, precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, codigo_producto)

    End Function

    ''' <summary>
    ''' Adjusts the whole document rather than one item, using the current modo_precio. A monto of 0
    ''' takes the Recargo branch with amount 0.
    ''' </summary>
    Public Overrides Function EnviarDescuentoGeneralFactura(ByVal descripcion As String, ByVal monto As Decimal) As Boolean

        GrabarArchivoLogComando("EnviarDescuentoGeneralFactura()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarDescuentoGeneralFactura")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarDescuentoGeneralFactura", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True

                ' The sign picks the adjustment type. A negative monto is sent as a Descuento of
                ' its absolute value, so -50 becomes DESCUENTO 50. Zero or positive is sent as a
                ' Recargo. The printed text is fixed, and descripcion does not appear.
                If monto < 0 Then
                    ' Both branches pass the same fixed code string, and the library reply is kept
                    ' in respImprimirAjuste.
                    respImprimirAjuste = pHasar.ImprimirAjuste("DESCUENTO", -monto, HasarImpresoraFiscalRG3561.ModosDeDisplay.Pantalla, modo_precio, "7790001001030", HasarImpresoraFiscalRG3561.TiposDeAjustes.Descuento)

                Else
                    respImprimirAjuste = pHasar.ImprimirAjuste("RECARGO", monto, HasarImpresoraFiscalRG3561.ModosDeDisplay.Pantalla, modo_precio, "7790001001030", HasarImpresoraFiscalRG3561.TiposDeAjustes.Recargo)
                End If


            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en el comando EnviarDescuentoGeneralFactura." & vbCrLf & vbCrLf & "Excepción: " & ex.Message & vbCrLf & "Descripción error: " & DescripcionErroresEstados(), "EnviarDescuentoGeneralFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function
    ''' <summary>
    ''' Shares the invoice adjustment path and writes no log entry of its own.
    ''' </summary>
    Public Overrides Function EnviarDescuentoGeneralTique(ByVal descripcion As String, ByVal monto As Decimal) As Boolean

        Return EnviarDescuentoGeneralFactura(descripcion, monto)

    End Function

    ''' <summary>
    ''' AbortarSiHayError is set here even though this is a query, so a flag seen while it runs
    ''' aborts it and leads to the error dialog. The reply is read later by
    ''' Respuesta_SubtotalComprobanteFiscal_total_factura.
    ''' </summary>
    Public Overrides Function EnviarSubtotalFactura() As Boolean
        GrabarArchivoLogComando("EnviarSubtotalFactura()")

        Try
            AbortarSiHayError = True
            ' This is sent once, with no status check and no retry loop. A failure shows the error
            ' and returns False.
            respConsultarSubtotal = pHasar.ConsultarSubtotal()

        Catch ex As Exception
            ' The dialog shows the flag lines from DescripcionErroresEstados along with the
            ' exception, and offers no retry.
            oMessageBox.MostrarExepcion("Error al solicitar subtotal." & vbCrLf & vbCrLf & "Descripción error: " & DescripcionErroresEstados(), "EnviarSubtotalFactura", ex)
            Return False
        End Try

        Return True

    End Function

    Public Overrides Function EnviarSubtotalTique() As Boolean

        GrabarArchivoLogComando("EnviarSubtotalTique()")

        ' Tickets and invoices request the subtotal the same way.
        Return EnviarSubtotalFactura()


    End Function

    Public Overrides Function Respuesta_SubtotalComprobanteFiscal_total_factura() As Decimal
        GrabarArchivoLogComando("Respuesta_SubtotalComprobanteFiscal_total_factura()")

        ' The subtotal is scaled by the current culture's currency separator. With "." the raw
        ' value is used as it is. With any other separator it is divided by 100, so a raw 12345
        ' gives 123.45.
        Dim CurrencyDecimalSeparator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator

        Dim total_factura As Decimal
        If CurrencyDecimalSeparator = "." Then
            total_factura = CDec(respConsultarSubtotal.getSubtotal)
        Else
            total_factura = CDec(respConsultarSubtotal.getSubtotal) / 100
        End If

        Return total_factura

    End Function

    ''' <summary>
    ''' TipoTributo maps tipo, and base and monto are sent as given. tasa is accepted but not sent,
    ''' and the library reply is not stored.
    ''' </summary>
    Public Overrides Function EnviarPercepcion(ByVal tipo As TiposImpuestosENUM, ByVal descripcion As String, ByVal base As Decimal, ByVal monto As Decimal, ByVal tasa As Single) As Boolean
        GrabarArchivoLogComando("EnviarPercepcion()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarPercepcion")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarPercepcion", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True

                ' For example, PERCEPCION_IIBB and Percepcion_IIBB_CABA both send PercepcionIIBB.
                pHasar.ImprimirOtrosTributos(TipoTributo(tipo), descripcion, base, monto)

            Catch ex As Exception
                ' Here every exception prompts, without checking comando_ok first. Choosing No
                ' returns False.
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarPercepcion." & vbCrLf & vbCrLf & DescripcionErroresEstados(), "EnviarPercepcion", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    Public Overrides Function EnviarImprimirPagoTique(ByVal descripcion As String, ByVal monto As Decimal) As Boolean
        GrabarArchivoLogComando("EnviarImprimirPagoTique()")

        ' Ticket payments take the invoice payment path, including its state check and retry loop.
        Return EnviarImprimirPagoFactura(descripcion, monto)

    End Function

    ''' <summary>
    ''' The payment reply is kept in respImprimirPago. monto is sent as given, with no sign check or
    ''' scaling.
    ''' </summary>
    Public Overrides Function EnviarImprimirPagoFactura(ByVal descripcion As String, ByVal monto As Decimal) As Boolean
        GrabarArchivoLogComando("EnviarImprimirPagoFactura()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarImprimirPagoFactura")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirPagoFactura", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True

                ' Registers a payment of monto under descripcion in Pagar mode.
                respImprimirPago = pHasar.ImprimirPago(descripcion, monto, HasarImpresoraFiscalRG3561.ModosDePago.Pagar)

            Catch ex As Exception
                ' As in EnviarPercepcion, every exception prompts. Declining returns False.
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirPagoFactura." & vbCrLf & vbCrLf & DescripcionErroresEstados(), "EnviarImprimirPagoFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    ''' <summary>
    ''' Prints one free text line on the open document. Texto is sent as given, with no trimming and
    ''' no Ñ replacement, unlike item descriptions.
    ''' </summary>
    Public Overrides Function EnviarTextoNoFiscal(ByVal Texto As String) As Boolean
        GrabarArchivoLogComando("EnviarTextoNoFiscal()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarTextoNoFiscal")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarTextoNoFiscal", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""


        ' Default attributes are used, so the text prints with no special formatting.
        Dim texto_fiscal_atributos As New Hasar_Funcs.AtributosDeTexto


        Do
            Try
                AbortarSiHayError = True
                pHasar.ImprimirTextoGenerico(texto_fiscal_atributos, Texto)

            Catch ex As Exception
                ' Choosing No returns False.
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarTextoNoFiscal." & vbCrLf & vbCrLf & DescripcionErroresEstados(), "EnviarTextoNoFiscal", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    ''' <summary>
    ''' Closes the fiscal day. Because of the state check, a paper, cover or drawer flag stops the
    ''' report before it is sent, and the method returns False.
    ''' </summary>
    Public Overrides Function CierreZ() As Boolean
        GrabarArchivoLogComando("CierreZ()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "CierreZ")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "CierreZ", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                ' The Z report closes the fiscal day, and its reply feeds the Respuesta_CierreZ_
                ' methods.
                respCerrarJornadaFiscal = pHasar.CerrarJornadaFiscal(HasarImpresoraFiscalRG3561.TipoReporte.ReporteZ)

            Catch ex As Exception
                ' Unlike CierreX, declining here returns False to the caller.
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al CierreZ." & vbCrLf & vbCrLf & DescripcionErroresEstados(), "CierreZ", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    ''' <summary>
    ''' Prints the X report. Being a Sub, it gives the caller no sign of success or failure. Any
    ''' flag before sending, or a declined retry, simply ends it.
    ''' </summary>
    Public Overrides Sub CierreX()


        GrabarArchivoLogComando("CierreX()")

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "CierreX")
                    Exit Sub
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "CierreZ", ex)
                Exit Sub
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                ' The X report overwrites respCerrarJornadaFiscal.
                respCerrarJornadaFiscal = pHasar.CerrarJornadaFiscal(HasarImpresoraFiscalRG3561.TipoReporte.ReporteX)

            Catch ex As Exception
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al CierreX." & vbCrLf & vbCrLf & DescripcionErroresEstados(), "CierreX", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    ' Declining only leaves the loop. The Sub reports nothing back to the caller.
                    Exit Do
                End If

            End Try
        Loop While comando_ok() = False

    End Sub

    ''' <summary>
    ''' Opens a RemitoX document regardless of tipo_comprobante. The log entry sits inside the state
    ''' loop, which makes only one pass.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNFHRemitoX() As Boolean

        Do
            Try
                GrabarArchivoLogComando("EnviarAbrirRemitoX")

                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirRemitoX")
                    Return False
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirRemitoX", ex)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            Try
                AbortarSiHayError = True
                respAbrirDocumento = pHasar.AbrirDocumento(HasarImpresoraFiscalRG3561.TiposComprobante.RemitoX)

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirRemitoX." & vbCrLf & vbCrLf & DescripcionErroresEstados() & vbCrLf & ex.Message, "EnviarAbrirTique", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            End Try
        Loop While comando_ok() = False

        Return True
    End Function

    Public Overrides Function RespuestaCierreZ_Numero() As Integer

        GrabarArchivoLogComando("RespuestaCierreZ_Numero()")

        ' Every Respuesta_CierreZ_ method reads respCerrarJornadaFiscal. CierreX also writes that
        ' field, so call these right after CierreZ and before any CierreX.
        Return respCerrarJornadaFiscal.Z.getNumero

    End Function

    ''' <summary>
    ''' Count of fiscal documents issued, read from the Z section of the last CerrarJornadaFiscal
    ''' reply.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Cantidad_df() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Cantidad_df()")

        Return respCerrarJornadaFiscal.Z.getDF_CantidadEmitidos

    End Function

    ''' <summary>
    ''' Always 0; the Z reply is not consulted.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_df_a() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_df_a()")

        Return 0

    End Function
    ''' <summary>
    ''' Always 0, like the other Ultimo_numero methods.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_df_bc() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_df_bc()")

        Return 0

    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_facturado_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_facturado_df()")

        ' The printer reports amounts in cents. For example, 150075 becomes 1500.75.
        Return CDec(respCerrarJornadaFiscal.Z.getDF_Total) / 100

    End Function

    ''' <summary>
    ''' Same scaling by 100 as the total: 2100 becomes 21.00.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_iva_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_iva_df()")

        Return CDec(respCerrarJornadaFiscal.Z.getDF_TotalIVA) / 100

    End Function

    ''' <summary>
    ''' Also divided by 100, so 31550 becomes 315.50.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_tributos_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_tributos_df()")

        Return CDec(respCerrarJornadaFiscal.Z.getDF_TotalTributos) / 100

    End Function

    ''' <summary>
    ''' Count of credit notes from the Z section, returned unscaled.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Cantidad_nc() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Cantidad_nc()")

        Return respCerrarJornadaFiscal.Z.getNC_CantidadEmitidos

    End Function

    ''' <summary>
    ''' Always 0; the Z reply is not consulted.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_nc_a() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_nc_a()")

        Return 0

    End Function
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_nc_bc() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_nc_bc()")

        Return 0

    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_facturado_nc() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_iva_nc()")
        ' Credit-note total scaled by 100, as for fiscal documents: 9900 becomes 99.00.
        Return CDec(respCerrarJornadaFiscal.Z.getNC_Total) / 100

    End Function

    Public Overrides Function Respuesta_CierreZ_Importe_total_iva_nc() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_iva_nc()")

        ' Credit-note IVA, divided by 100 like the other amounts.
        Return CDec(respCerrarJornadaFiscal.Z.getNC_TotalIVA) / 100

    End Function

    ''' <summary>
    ''' Always 0, whatever the Z report holds.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_impuestos_internos_nc() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_impuestos_internos_nc()")

        Return 0

    End Function

    ''' <summary>
    ''' Always 0, whatever the Z report holds.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_percepciones_nc() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_percepciones_nc()")

        Return 0

    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_tributos_nc() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_tributos_nc()")

        ' Credit-note taxes, scaled by 100.
        Return CDec(respCerrarJornadaFiscal.Z.getNC_TotalTributos) / 100

    End Function

    ''' <summary>
    ''' Always returns False without asking the printer.
    ''' </summary>
    Public Overrides Function EnviarUltimoComprobanteFueCancelado() As Boolean
        GrabarArchivoLogComando("EnviarUltimoComprobanteFueCancelado()")

        Return False

    End Function
    ''' <summary>
    ''' An empty string means no printer or fiscal flag is set. Every send method refuses to go on
    ''' when this returns text.
    ''' </summary>
    Public Overrides Function DescripcionEstado() As String

        ' Builds the text from the states the library last kept and sends no query, so
        ' EnviarSolicitudDeEstado must run first for a current answer.
        Return DescripcionErroresEstados()

    End Function

    ''' <summary>
    ''' Any type not listed returns the enum's zero value, because the Function ends without a
    ''' Return.
    ''' </summary>
    Private Shared Function CodigoComprobante(ByVal tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM) As HasarImpresoraFiscalRG3561.TiposComprobante

        ' For example, TIQUE_NC_B returns TiqueNotaCreditoB and TICKET returns Tique.
        Select Case tipo_comprobante
            Case TiposComprobanteENUM.FACTURA_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.FacturaA
            Case TiposComprobanteENUM.FACTURA_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.FacturaB
            Case TiposComprobanteENUM.FACTURA_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.FacturaC
            Case TiposComprobanteENUM.FACTURA_M : Return HasarImpresoraFiscalRG3561.TiposComprobante.FacturaM
            Case TiposComprobanteENUM.NOTA_DEBITO_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeDebitoA
            Case TiposComprobanteENUM.NOTA_DEBITO_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeDebitoB
            Case TiposComprobanteENUM.NOTA_DEBITO_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeDebitoC
            Case TiposComprobanteENUM.NOTA_DEBITO_M : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeDebitoM
            Case TiposComprobanteENUM.NOTA_CREDITO_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeCreditoA
            Case TiposComprobanteENUM.NOTA_CREDITO_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeCreditoB
            Case TiposComprobanteENUM.NOTA_CREDITO_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeCreditoC
            Case TiposComprobanteENUM.NOTA_CREDITO_M : Return HasarImpresoraFiscalRG3561.TiposComprobante.NotaDeCreditoM
            Case TiposComprobanteENUM.TIQUE_FACTURA_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueFacturaA
            Case TiposComprobanteENUM.TIQUE_FACTURA_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueFacturaB
            Case TiposComprobanteENUM.TIQUE_FACTURA_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueFacturaC
            Case TiposComprobanteENUM.TIQUE_ND_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueNotaDebitoA
            Case TiposComprobanteENUM.TIQUE_ND_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueNotaDebitoB
            Case TiposComprobanteENUM.TIQUE_ND_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueNotaDebitoC
            Case TiposComprobanteENUM.TIQUE_NC_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueNotaCreditoA
            Case TiposComprobanteENUM.TIQUE_NC_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueNotaCreditoB
            Case TiposComprobanteENUM.TIQUE_NC_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.TiqueNotaCreditoC
            Case TiposComprobanteENUM.RECIBO_A : Return HasarImpresoraFiscalRG3561.TiposComprobante.ReciboA
            Case TiposComprobanteENUM.RECIBO_B : Return HasarImpresoraFiscalRG3561.TiposComprobante.ReciboB
            Case TiposComprobanteENUM.RECIBO_C : Return HasarImpresoraFiscalRG3561.TiposComprobante.ReciboC
            Case TiposComprobanteENUM.TICKET : Return HasarImpresoraFiscalRG3561.TiposComprobante.Tique


        End Select


    End Function

    ''' <summary>
    ''' Maps the inherited _tipo_documento code. Code 6 and any code not listed return the enum's
    ''' zero value.
    ''' </summary>
    Private Function TipoDocumento() As HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente

        ' For example, a _tipo_documento of 1 sends CUIT and 99 sends SinCalificador.
        Select Case _tipo_documento
            Case 3 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.DNI
            Case 1 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.CUIT
            Case 7 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.CedulaIdentidad
            Case 2 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.CUIL
            Case 5 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.LibretaCivica
            Case 4 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.LibretaEnrolamiento
            Case 8 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.Pasaporte
            Case 99 : Return HasarImpresoraFiscalRG3561.TiposDeDocumentoCliente.SinCalificador
            ' Exit Function returns the default zero value, the same as an unlisted code.
            Case 6 : Exit Function
        End Select

    End Function

    ''' <summary>
    ''' Maps the inherited condicion_iva code. Codes not listed return the enum's zero value.
    ''' </summary>
    Function ResponsabilidadIVA() As HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente

        ' For example, a condicion_iva of 1 sends ResponsableInscripto and 5 sends
        ' ConsumidorFinal.
        Select Case condicion_iva
            Case 5 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.ConsumidorFinal
            Case 8 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.PequenoContribuyenteEventual
            Case 9 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.PequenoContribuyenteEventualSocial
            Case 2 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.ResponsableMonotributo
            Case 10 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.MonotributistaSocial
            Case 12 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.NoCategorizado
            Case 4 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.NoAlcanzado
            Case 3 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.ResponsableExento
            Case 1 : Return HasarImpresoraFiscalRG3561.TiposDeResponsabilidadesCliente.ResponsableInscripto

        End Select
    End Function

    ''' <summary>
    ''' All four taxed rates map to Gravado, and the rate itself travels separately as
    ''' porcentaje_iva. Values not listed return the enum's zero value.
    ''' </summary>
    Private Shared Function CondicionIVA(ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM) As HasarImpresoraFiscalRG3561.CondicionesIVA

        ' For example, IVA_GRABADO_10_5 returns Gravado, and the rate value itself goes to the
        ' printer separately in porcentaje_iva.
        Select Case (tipo_porcentaje_iva)
            Case TiposPorcentajeIvaENUM.IVA_GRABADO_21, TiposPorcentajeIvaENUM.IVA_GRABADO_17, TiposPorcentajeIvaENUM.IVA_GRABADO_10_5, TiposPorcentajeIvaENUM.IVA_GRABADO_27

                Return HasarImpresoraFiscalRG3561.CondicionesIVA.Gravado
            Case TiposPorcentajeIvaENUM.IVA_EXENTO
                Return HasarImpresoraFiscalRG3561.CondicionesIVA.Exento
            Case TiposPorcentajeIvaENUM.IVA_NO_GRAVADO
                Return HasarImpresoraFiscalRG3561.CondicionesIVA.NoGravado
        End Select

    End Function

    ''' <summary>
    ''' Any tax type not listed falls to OtrosTributos.
    ''' </summary>
    Private Shared Function TipoTributo(ByVal tipo As TiposImpuestosENUM) As HasarImpresoraFiscalRG3561.TiposTributos
        ' For example, Percepcion_Nacionales is sent as PercepcionImpuestosMunicipales and
        ' Percepcion_PRO_RETI as OtrasPercepciones.
        Select Case tipo
            Case TiposImpuestosENUM.Percepcion_IVA : Return HasarImpresoraFiscalRG3561.TiposTributos.PercepcionIVA
            Case TiposImpuestosENUM.PERCEPCION_IIBB : Return HasarImpresoraFiscalRG3561.TiposTributos.PercepcionIIBB
            Case TiposImpuestosENUM.Percepcion_Nacionales : Return HasarImpresoraFiscalRG3561.TiposTributos.PercepcionImpuestosMunicipales

            Case TiposImpuestosENUM.Percepcion_IIBB_CABA : Return HasarImpresoraFiscalRG3561.TiposTributos.PercepcionIIBB
            Case TiposImpuestosENUM.Percepcion_PRO_RETI : Return HasarImpresoraFiscalRG3561.TiposTributos.OtrasPercepciones

            Case TiposImpuestosENUM.Percepcion_OtroImpuesto : Return HasarImpresoraFiscalRG3561.TiposTributos.OtrosTributos
            Case Else
                Return HasarImpresoraFiscalRG3561.TiposTributos.OtrosTributos
        End Select

    End Function

    ''' <summary>
    ''' This sends nothing to the printer. It reads the last fiscal and printer states the library
    ''' kept from the previous exchange. Fiscal flags are checked first, and printer flags only when
    ''' no fiscal flag is set. An open cash drawer counts as a failure just like a paper or cover
    ''' fault.
    ''' </summary>
    Public Overrides Function comando_ok() As Boolean

        ' Getters are joined with Or, so all of them are evaluated even after one returns True.
        Dim ef As Estados_Fiscales_RG3561.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal()

        If (ef.getErrorMemoriaFiscal() _
         Or ef.getErrorMemoriaTrabajo() _
         Or ef.getErrorEjecucion() _
         Or ef.getErrorParametro() _
         Or ef.getErrorEstado() _
         Or ef.getErrorAritmetico() _
         Or ef.getMemoriaFiscalLlena()) Then

            Return False

        Else
            Dim ei As Estados_Fiscales_RG3561.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora()
            If (ei.getErrorImpresora() _
             Or ei.getImpresoraOffLine() _
             Or ei.getFaltaPapelJournal() _
             Or ei.getFaltaPapelReceipt() _
             Or ei.getTapaAbierta() _
             Or ei.getCajonAbierto()) Then

                Return False
            End If
        End If

        ' True means both stored states are clear. The send loops repeat while this is False, and
        ' the stored states change only after another exchange with the printer.
        Return True

    End Function

    ''' <summary>
    ''' These events are only logged. Aborting is handled in pHasar_ComandoEnProceso.
    ''' </summary>
    Private Sub pHasar_ComandoProcesado() Handles pHasar.eventoComandoProcesado

        GrabarArchivoLogComando("pHasar_ComandoProcesado()")

    End Sub

    Private Sub pHasar_EstadoEspera() Handles pHasar.eventoImpresora

        GrabarArchivoLogComando("pHasar_EstadoEspera()")

    End Sub

    ''' <summary>
    ''' The library raises this while a command is still running. Nothing is aborted unless
    ''' AbortarSiHayError is True, which only the document commands set just before they send.
    ''' Status queries, configuration calls and date reads reset it to False, so a paper-out or
    ''' open-cover flag never cuts them short. The flags checked here match those in comando_ok;
    ''' change both lists together.
    ''' </summary>
    Private Sub pHasar_ComandoEnProceso() Handles pHasar.eventoComandoEnProceso

        ' Queries and setup return here at once, so their commands finish and report through the
        ' stored states instead.
        If AbortarSiHayError = False Then Exit Sub

        ' Printer flags are checked before fiscal ones here, the reverse of comando_ok. The first
        ' set flag aborts, and the checks after it are not read.
        Dim impresora As Estados_Fiscales_RG3561.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora()

        If (impresora.getErrorImpresora()) Then

            ' Each branch exits right after abortar, so a single event aborts the command at most
            ' once.
            pHasar.abortar()
            Exit Sub
        End If

        If (impresora.getImpresoraOffLine()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (impresora.getFaltaPapelJournal()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (impresora.getFaltaPapelReceipt()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (impresora.getTapaAbierta()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (impresora.getCajonAbierto()) Then

            pHasar.abortar()
            Exit Sub
        End If

        ' The fiscal state is read only when no printer flag was set.
        Dim fiscal As Estados_Fiscales_RG3561.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal()

        If (fiscal.getErrorMemoriaFiscal()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (fiscal.getErrorMemoriaTrabajo()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (fiscal.getErrorEjecucion()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (fiscal.getErrorParametro()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (fiscal.getErrorEstado()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (fiscal.getErrorAritmetico()) Then

            pHasar.abortar()
            Exit Sub
        End If

        If (fiscal.getMemoriaFiscalLlena()) Then

            pHasar.abortar()
            Exit Sub
        End If

    End Sub

    'Función para formateo de mensaje de error de requerimiento
    Private Function DescripcionErroresEstados() As String

        ' Builds one line for each set flag, printer flags first and then fiscal ones. The result
        ' is empty only when no flag is set, and DescripcionEstado and every send method depend on
        ' that. Only the table entries named below are ever used.
        Dim DescripcionError As String = ""

        ' Both states are read once at the start, so the printer and fiscal lines describe the
        ' same stored snapshot.
        Dim impresora2 As Estados_Fiscales_RG3561.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora()
        Dim merror2 As Estados_Fiscales_RG3561.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal()

        Dim msgImpresora(15) As String
        'Lista de MENSAJES ESTADOS IMPRESORA FISCAL
        msgImpresora(0) = ""
        msgImpresora(1) = ""
        msgImpresora(2) = "Error mecánico"
        msgImpresora(3) = "Impresora Offline"
        msgImpresora(4) = "Falta papel del diario"
        msgImpresora(5) = "Falta papel de tiques"
        msgImpresora(6) = "Buffer de impresora lleno"
        msgImpresora(7) = "Buffer de impresora vacío"
        msgImpresora(8) = "Tapa de impresora abierta"
        msgImpresora(9) = ""
        msgImpresora(10) = ""
        msgImpresora(11) = ""
        msgImpresora(12) = ""
        msgImpresora(13) = ""
        msgImpresora(14) = "Cajón de dinero cerrado o ausente"
        msgImpresora(15) = ""

        ' For example, paper out for tickets with the cover open gives two lines, "Estado
        ' impresora: Falta papel de tiques" and then "Estado impresora: Tapa de impresora
        ' abierta", each ending with vbCrLf.
        If (impresora2.getErrorImpresora = True) Then
            DescripcionError = DescripcionError & "Estado impresora: " & msgImpresora(2) & vbCrLf
        End If

        If (impresora2.getImpresoraOffLine = True) Then
            DescripcionError = DescripcionError & "Estado impresora: " & msgImpresora(3) & vbCrLf
        End If

        If (impresora2.getFaltaPapelJournal = True) Then
            DescripcionError = DescripcionError & "Estado impresora: " & msgImpresora(4) & vbCrLf
        End If

        If (impresora2.getFaltaPapelReceipt = True) Then
            DescripcionError = DescripcionError & "Estado impresora: " & msgImpresora(5) & vbCrLf
        End If

        If (impresora2.getTapaAbierta = True) Then
            DescripcionError = DescripcionError & "Estado impresora: " & msgImpresora(8) & vbCrLf
        End If

        If (impresora2.getCajonAbierto = True) Then
            DescripcionError = DescripcionError & "Estado impresora: " & msgImpresora(14) & vbCrLf
        End If

        Dim msgError(15) As String

        'Lista de MENSAJES ERRORES FISCALES
        msgError(0) = "Error en chequeo de memoria fiscal"
        msgError(1) = "Error en chequeo de la memoria de trabajo"
        msgError(2) = "Carga de bateria baja"
        msgError(3) = "Comando desconocido"
        msgError(4) = "Datos no validos en un campo"
        msgError(5) = "Comando no valido para el estado fiscal actual"
        msgError(6) = "Desborde del total"
        msgError(7) = "Memoria fiscal llena"
        msgError(8) = ""
        msgError(9) = ""
        msgError(10) = ""
        msgError(11) = "Error en ingreso de fecha"
        msgError(12) = ""
        msgError(13) = ""
        msgError(14) = ""
        msgError(15) = ""

        If (merror2.getErrorMemoriaFiscal = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(0) & vbCrLf
        End If

        If (merror2.getErrorMemoriaTrabajo = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(1) & vbCrLf
        End If

        ' The fiscal indexes do not follow the order of the getters: an execution error uses entry
        ' 3, a parameter error 4 and a state error 5.
        If (merror2.getErrorEjecucion = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(3) & vbCrLf
        End If

        If (merror2.getErrorParametro = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(4) & vbCrLf
        End If

        If (merror2.getErrorEstado = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(5) & vbCrLf
        End If

        If (merror2.getErrorAritmetico = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(6) & vbCrLf
        End If

        If (merror2.getMemoriaFiscalLlena() = True) Then
            DescripcionError = DescripcionError & "Estado fiscal: " & msgError(7) & vbCrLf
        End If

        ' Every line ends with vbCrLf, so a non-empty result ends with a line break before the
        ' text that callers append, such as the exception message.
        Return DescripcionError


    End Function


End Class
