' Drives a fiscal printer through a HasarArgentina ImpresoraFiscalRG3561 object, turning each
' ClassFiscal request into one library command. Comenzar connects first. DatosComprobante loads
' the customer and picks the price mode. An open method starts a document, item, discount, payment
' and tax methods add to it, and a close method ends it. Respuesta_ methods read the reply that
' the matching Enviar call stored in a resp field. Most sending methods check the status text
' first, then loop on the command and ask the user before retrying. The shared AbortarSiHayError
' flag tells the ComandoEnProceso handler whether a raised status flag should abort the running
' command.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Windows.Forms

Partial Public Class ClassHASAR_NT_OCX
    Inherits ClassFiscal

    ''' <summary>
    ''' Printer address, set once in the constructor. Comenzar passes it to pHasar.Conectar together
    ''' with Puerto_tcp.
    ''' </summary>
    Private IP As String
    Private Puerto_tcp As Integer
    ''' <summary>
    ''' Port speed. Comenzar sends it to the printer with CambiarVelocidadPuerto right after the
    ''' connection opens.
    ''' </summary>
    Private velocidad As Integer
    ''' <summary>
    ''' Folder for the library's log file; the constructor appends "\HASAR_NT.log" to it.
    ''' </summary>
    Private path_local As String
    ''' <summary>
    ''' Price mode that ImprimirItem, ImprimirDescuentoItem and ImprimirAjuste all receive.
    ''' DatosComprobante sets it from the document letter and EnviarAbrirTique overwrites it, so it
    ''' must be set before any item is sent.
    ''' </summary>
    Private modo_precio As HasarArgentina.ModosDePrecio

    ''' <summary>
    ''' Created with the instance and declared WithEvents, so the three Handles pHasar.* handlers
    ''' near the end of the class receive its events. Dispose sets it to Nothing, and any later call
    ''' then fails on a null reference.
    ''' </summary>
    Private WithEvents pHasar As New HasarArgentina.ImpresoraFiscalRG3561
    ''' <summary>
    ''' Each resp field holds the reply of the last call of its kind. The Respuesta_ methods read
    ''' these fields instead of querying the printer again, so they only make sense after the
    ''' matching Enviar call has succeeded.
    ''' </summary>
    Private respAbrirDocumento As HasarArgentina.RespuestaAbrirDocumento
    Private respImprimirItem As HasarArgentina.RespuestaImprimirItem
    Private respImprimirDescuentoItem As HasarArgentina.RespuestaImprimirDescuentoItem
    Private respImprimirPago As HasarArgentina.RespuestaImprimirPago
    Private respImprimirAjuste As HasarArgentina.RespuestaImprimirAjuste
    Private respDatosInicializacion As HasarArgentina.RespuestaConsultarDatosInicializacion
    Private respConsultarEstado As HasarArgentina.RespuestaConsultarEstado
    Private respConsultarFechaHora As HasarArgentina.RespuestaConsultarFechaHora
    Private respConsultarSubtotal As HasarArgentina.RespuestaConsultarSubtotal
    Private respCerrarDocumento As HasarArgentina.RespuestaCerrarDocumento
    Private respCerrarJornadaFiscal As HasarArgentina.RespuestaCerrarJornadaFiscal
    Private respConsultaEstado As HasarArgentina.RespuestaConsultarEstado
    ''' <summary>
    ''' Read by pHasar_ComandoEnProceso. Document and report commands set it to True so that a
    ''' raised status flag aborts them. Queries and configuration calls set it to False so they run
    ''' to the end whatever the flags say.
    ''' </summary>
    Dim AbortarSiHayError As Boolean = False

    ''' <summary>
    ''' Copies the connection data and the length and fiscalization settings into fields, and points
    ''' the library's log at path_local before anything else is logged. It does not connect;
    ''' Comenzar does that.
    ''' </summary>
    Public Sub New(pIP As String, pPuerto_tcp As Integer, pVelocidad As Integer, pParametro_longitud_pago As Int16, pLongitud_direccion As Int16, pLongitud_encabezado As Int16, pLongitud_pie As Int16, pFiscalizada As Boolean, pPath_local As String)
        MyBase.New()
        IP = pIP
        Puerto_tcp = pPuerto_tcp
        velocidad = pVelocidad
        parametro_longitud_medio_pago = pParametro_longitud_pago
        parametro_longitud_domicilio = pLongitud_direccion
        parametro_longitud_encabezado = pLongitud_encabezado
        parametro_fiscalizada = pFiscalizada
        path_local = pPath_local
        ' The log path is built by plain concatenation, so path_local must not end in a backslash,
        ' or the path gets a doubled separator.
        pHasar.ArchivoRegistro(path_local & "\HASAR_NT.log", 0)
        GrabarArchivoLogComando("New (ClassHasarNT)")
    End Sub


    ''' <summary>
    ''' Must run before any command. It clears AbortarSiHayError, opens the TCP link with the stored
    ''' IP and port, and only then changes the port speed, because that call already goes over the
    ''' open connection.
    ''' </summary>
    Public Overrides Sub Comenzar()
        GrabarArchivoLogComando("Comenzar()")
        AbortarSiHayError = False
        pHasar.Conectar(IP, Puerto_tcp, 15000, 15000)
        pHasar.CambiarVelocidadPuerto(velocidad)
    End Sub


    ''' <summary>
    ''' Only writes to the log; it sends nothing to the printer.
    ''' </summary>
    Public Overrides Sub Finalizar()
        GrabarArchivoLogComando("Finalizar()")
    End Sub

    ''' <summary>
    ''' Releases the printer object by dropping the reference. The instance cannot send anything
    ''' afterwards.
    ''' </summary>
    Public Overrides Sub Dispose()
        GrabarArchivoLogComando("Dispose()")
        pHasar = Nothing
    End Sub

    ''' <summary>
    ''' Used as the first step of almost every sending method. It refreshes the printer's status
    ''' with AbortarSiHayError off, so the ComandoEnProceso handler never aborts this query. The
    ''' reply is not kept here; DescripcionErroresEstados and comando_ok later read the last status
    ''' through ObtenerUltimoEstadoImpresora and ObtenerUltimoEstadoFiscal.
    ''' </summary>
    Public Overrides Sub EnviarSolicitudDeEstado()
        GrabarArchivoLogComando("EnviarSolicitudDeEstado()")
        AbortarSiHayError = False
        pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)
    End Sub

    ''' <summary>
    ''' Sets AbortarSiHayError to True before calling Cancelar, so raised flags can abort the cancel
    ''' itself. Any exception is swallowed, and the function returns True on every path, including a
    ''' failed cancel.
    ''' </summary>
    Public Overrides Function CancelarTodo() As Boolean
        Try
            GrabarArchivoLogComando("CancelarTodo()")
            AbortarSiHayError = True
            pHasar.Cancelar()
        Catch ex As Exception

        End Try
        Return True
    End Function

    ''' <summary>
    ''' Asks for the initialization data with aborting off and converts NumeroPos to Integer with
    ''' CInt. The reply stays in respDatosInicializacion.
    ''' </summary>
    Public Overrides Function NumeroPuntoDeVenta() As Integer
        GrabarArchivoLogComando("NumeroPuntoDeVenta()")
        AbortarSiHayError = False
        respDatosInicializacion = pHasar.ConsultarDatosInicializacion()
        Return CInt(respDatosInicializacion.NumeroPos())
    End Function

    ''' <summary>
    ''' Stores the printer's date and time for Respuesta_EnviarObtenerFecha. A year below the fixed
    ''' limit raises an error. Its message text comes from a second ConsultarFechaHora call,
    ''' converted with ToString.
    ''' </summary>
    Public Overrides Sub EnviarObtenerFecha()
        GrabarArchivoLogComando("EnviarObtenerFecha()")
        AbortarSiHayError = False
        respConsultarFechaHora = pHasar.ConsultarFechaHora()
        If respConsultarFechaHora.Fecha.Year < 2021 Then
            Err.Raise(-1, , "Fecha " & pHasar.ConsultarFechaHora().ToString() & " inválida.")
        End If
    End Sub

    ''' <summary>
    ''' Sends the customer data that must precede opening a document. MyBase.DatosComprobante runs
    ''' first; after it, ResponsabilidadIVA and TipoDocumento read the condicion_iva and
    ''' _tipo_documento fields rather than the parameters.
    ''' </summary>
    Public Overrides Sub DatosComprobante(Nombre As String, tipo_documento As Int16, numero_documento As String, condicion_iva As Int16, direccion1 As String, direccion2 As String, direccion3 As String, tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM)
        GrabarArchivoLogComando("DatosComprobante()")
        AbortarSiHayError = False
        MyBase.DatosComprobante(Nombre, tipo_documento, numero_documento, condicion_iva, direccion1, direccion2, direccion3, tipo_comprobante)
        ' Joins the first two address lines with one space, then trims the result. For example, "A
        ' " and " B" give "A B", while "A" and "" give "A " trimmed to "A".
        Dim domicilio As String = direccion1.Trim() & " " & direccion2.Trim()
        domicilio = domicilio.Trim()
        ' The three trailing empty strings are sent as blank values. The library receives the
        ' mapped IVA responsibility and document type, not the raw Int16 parameters.
        pHasar.CargarDatosCliente(Nombre, numero_documento, ResponsabilidadIVA, TipoDocumento, domicilio, "", "", "")
        ' Letters A and M get ModoPrecioBase and every other letter gets ModoPrecioTotal. The mode
        ' then applies to every item, discount and adjustment until the next DatosComprobante or
        ' EnviarAbrirTique.
        If LetraComprobante() = "A" Or LetraComprobante() = "M" Then
            modo_precio = HasarArgentina.ModosDePrecio.ModoPrecioBase
        Else
            modo_precio = HasarArgentina.ModosDePrecio.ModoPrecioTotal
        End If
    End Sub

    ''' <summary>
    ''' Returns the date stored by EnviarObtenerFecha without querying again. If EnviarObtenerFecha
    ''' was never called, respConsultarFechaHora is Nothing and the member access throws.
    ''' </summary>
    Public Overrides Function Respuesta_EnviarObtenerFecha() As Date
        GrabarArchivoLogComando("Respuesta_EnviarObtenerFecha()")
        Return respConsultarFechaHora.Fecha
    End Function

    ''' <summary>
    ''' This method and the next three all send the same NoDocumento status query and return its
    ''' NumeroUltimoComprobante. The four therefore give the same number, whatever letter or
    ''' document kind their names mention.
    ''' </summary>
    Public Overrides Function EnviarUltimoNumeroComprobanteBC() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroComprobanteBC()")
        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)
        Return respConsultarEstado.NumeroUltimoComprobante()
    End Function

    Public Overrides Function EnviarUltimoNumeroComprobanteA() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroComprobanteA()")
        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)
        Return respConsultarEstado.NumeroUltimoComprobante()
    End Function

    Public Overrides Function EnviarUltimoNumeroNotaCreditoA() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroNotaCreditoA()")
        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)
        Return respConsultarEstado.NumeroUltimoComprobante()
    End Function

    Public Overrides Function EnviarUltimoNumeroNotaCreditoBC() As Integer
        GrabarArchivoLogComando("EnviarUltimoNumeroNotaCreditoBC()")
        AbortarSiHayError = False
        respConsultarEstado = pHasar.ConsultarEstado(HasarArgentina.TiposComprobante.NoDocumento)
        Return respConsultarEstado.NumeroUltimoComprobante()
    End Function

    Public Overrides Function EnviarAbrirTique() As Boolean
        'solicito estado
        While True
            ' Status check. A non-empty description shows MostrarError and returns False, and an
            ' exception in the query returns False after showing it. The loop ends on the first
            ' pass unless the status text changes between its two reads.
            Try
                GrabarArchivoLogComando("EnviarAbrirTique()")
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirTique", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirTique", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        ' A ticket always prices in ModoPrecioTotal, which overrides whatever DatosComprobante
        ' chose.
        modo_precio = HasarArgentina.ModosDePrecio.ModoPrecioTotal
        ' Command loop, the same pattern as the other open and close methods. If AbrirDocumento
        ' throws while comando_ok is False, the user picks retry or not, with No as the default
        ' button, and No returns False. If it throws while comando_ok is True, the loop ends and
        ' the method returns True. If it does not throw but comando_ok is False, the command is
        ' sent again without a prompt.
        While True
            Try
                ' Set before each attempt so that pHasar_ComandoEnProceso aborts the open as soon
                ' as a printer or fiscal flag reads -1.
                AbortarSiHayError = True
                respAbrirDocumento = pHasar.AbrirDocumento(CodigoComprobante(Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique))
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirTique." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarAbrirTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function

    Public Overrides Sub EnviarBorrarDatosfijos(numero As Integer)
        GrabarArchivoLogComando("EnviarBorrarDatosFijos()")
        AbortarSiHayError = False
        Dim attributos As HasarArgentina.AtributosDeTexto
        attributos.BorradoTexto = 1
        ' Numbers up to 10 are header lines used as given; higher numbers are footer lines shifted
        ' down by 10, so 12 clears footer line 2. Clearing sends empty text with BorradoTexto set
        ' to 1.
        If numero < 11 Then
            pHasar.ConfigurarZona(numero, attributos, "", HasarArgentina.TiposDeEstacion.EstacionPorDefecto, HasarArgentina.ZonasDeLineasDeUsuario.Zona1Encabezado)
        Else
            pHasar.ConfigurarZona(numero - 10, attributos, "", HasarArgentina.TiposDeEstacion.EstacionPorDefecto, HasarArgentina.ZonasDeLineasDeUsuario.Zona1Cola)
        End If

    End Sub

    Public Overrides Sub EnviarPonerDatosFijo(numero As Integer, texto As String)
        GrabarArchivoLogComando("EnviarPonerDatosFijo()")
        AbortarSiHayError = False
        Dim attributos As HasarArgentina.AtributosDeTexto
        ' Same zone mapping as EnviarBorrarDatosfijos, so 15 writes to footer line 5.
        If numero < 11 Then
            pHasar.ConfigurarZona(numero, attributos, texto, HasarArgentina.TiposDeEstacion.EstacionPorDefecto, HasarArgentina.ZonasDeLineasDeUsuario.Zona1Encabezado)
        Else
            pHasar.ConfigurarZona(numero - 10, attributos, texto, HasarArgentina.TiposDeEstacion.EstacionPorDefecto, HasarArgentina.ZonasDeLineasDeUsuario.Zona1Cola)
        End If
    End Sub

    ''' <summary>
    ''' Opens the document type held in the base class's tipo_comprobante field, mapped by
    ''' CodigoComprobante. The check, retry and prompt steps match EnviarAbrirTique, but the price
    ''' mode chosen by DatosComprobante is left as it is.
    ''' </summary>
    Public Overrides Function EnviarAbrirComprobanteFiscal(remito1 As String, remito2 As String, factura As String) As Boolean
        GrabarArchivoLogComando("EnviarAbrirComprobanteFiscal()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirComprobanteFiscal", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirComprobanteFiscal", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While

        ' On success respAbrirDocumento keeps the reply, from which
        ' Respuesta_AbrirComprobanteFiscal_numero_comprobante later reads the number.
        While True
            Try
                AbortarSiHayError = True
                respAbrirDocumento = pHasar.AbrirDocumento(CodigoComprobante(tipo_comprobante))
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirComprobanteFiscal." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarAbrirComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function


    ''' <summary>
    ''' Closes the open document with CerrarDocumento(0, ""), after the same status check and retry
    ''' loop used by the open methods. EnviarCerrarComprobanteFiscal and EnviarCerrarDNFHNotaCredito
    ''' send the identical command.
    ''' </summary>
    Public Overrides Function EnviarCerrarDNF() As Boolean
        GrabarArchivoLogComando("EnviarCerrarDNF()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarCerrarDNF", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNF", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                ' The reply replaces respCerrarDocumento, which
                ' Respuesta_CerrarComprobanteFiscal_cantidad_paginas reads afterwards.
                respCerrarDocumento = pHasar.CerrarDocumento(0, "")
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarCerrarDNF." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarCerrarDNF", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function


    ''' <summary>
    ''' Same close command and loop as EnviarCerrarDNF. The page count of the closed document
    ''' becomes available through Respuesta_CerrarComprobanteFiscal_cantidad_paginas.
    ''' </summary>
    Public Overrides Function EnviarCerrarComprobanteFiscal() As Boolean
        GrabarArchivoLogComando("EnviarCerrarComprobanteFiscal()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarCerrarComprobanteFiscal", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarComprobanteFiscal", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                respCerrarDocumento = pHasar.CerrarDocumento(0, "")
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarCerrarComprobanteFiscal." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarCerrarComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function

    ''' <summary>
    ''' Reads CantidadDePaginas from the last close reply. It needs a close method to have succeeded
    ''' first.
    ''' </summary>
    Public Overrides Function Respuesta_CerrarComprobanteFiscal_cantidad_paginas() As Integer
        GrabarArchivoLogComando("Respuesta_CerrarComprobanteFiscal_cantidad_paginas()")
        Return respCerrarDocumento.CantidadDePaginas()
    End Function

    ''' <summary>
    ''' Opens the document type held in tipo_comprobante, exactly as EnviarAbrirComprobanteFiscal
    ''' does, with the same status check and retry loop.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNFHNotaCredito(documento_referencia As String) As Boolean
        GrabarArchivoLogComando("EnviarAbrirDNFHNotaCredito()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirDNFHNotaCredito", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNFHNotaCredito", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While

        While True
            Try
                AbortarSiHayError = True
                respAbrirDocumento = pHasar.AbrirDocumento(CodigoComprobante(tipo_comprobante))
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirDNFHNotaCredito." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarAbrirDNFHNotaCredito", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function


    ''' <summary>
    ''' Opens a Generico document instead of a type mapped from tipo_comprobante. Everything else
    ''' matches the other open methods.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNF() As Boolean
        GrabarArchivoLogComando("EnviarAbrirDNF()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirDNF", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNF", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While

        While True
            Try
                AbortarSiHayError = True
                respAbrirDocumento = pHasar.AbrirDocumento(HasarArgentina.TiposComprobante.Generico)
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirDNF." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarAbrirDNF", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function

    ''' <summary>
    ''' Closes with CerrarDocumento(0, ""), identical to EnviarCerrarDNF.
    ''' </summary>
    Public Overrides Function EnviarCerrarDNFHNotaCredito() As Boolean
        GrabarArchivoLogComando("EnviarCerrarDNFHNotaCredito()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarCerrarDNFHNotaCredito", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNFHNotaCredito", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                respCerrarDocumento = pHasar.CerrarDocumento(0, "")
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarCerrarDNFHNotaCredito." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarCerrarDNFHNotaCredito", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function

    ''' <summary>
    ''' Returns the number from the reply of the last successful open: Tique, fiscal document,
    ''' credit note, DNF or RemitoX.
    ''' </summary>
    Public Overrides Function Respuesta_AbrirComprobanteFiscal_numero_comprobante() As Integer
        GrabarArchivoLogComando("Respuesta_AbrirComprobanteFiscal_numero_comprobante()")
        Return respAbrirDocumento.NumeroComprobante()
    End Function


    ''' <summary>
    ''' Shared item path. The ticket and return methods call it as well, so a change here affects
    ''' every line item sent.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonFactura(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String, Optional ByVal linea_extra1 As String = "", Optional ByVal linea_extra2 As String = "", Optional ByVal linea_extra3 As String = "") As Boolean
        ' The optional lines default to "", not Nothing, so each step normally appends a space and
        ' then trims it away on the next step. With descripcion "ARROZ" and linea_extra1 "1KG",
        ' the three steps and the final Trim give "ARROZ 1KG".
        If linea_extra1 IsNot Nothing Then
            descripcion = descripcion.Trim & " " & linea_extra1.Trim
        End If
        If linea_extra2 IsNot Nothing Then
            descripcion = descripcion.Trim & " " & linea_extra2.Trim
        End If
        If linea_extra3 IsNot Nothing Then
            descripcion = descripcion.Trim & " " & linea_extra3.Trim
        End If
        ' Only the uppercase Ñ is replaced, by a space, and the final Trim removes a leading or
        ' trailing result. For example, "ÑANDU" becomes " ANDU" and then "ANDU".
        descripcion = Replace(descripcion, "Ñ", " ").Trim()

        GrabarArchivoLogComando("EnviarImprimirRenglonFactura()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    ' Unlike the other methods, this message adds an instruction to check the
                    ' printer before continuing.
                    MostrarError(DescripcionEstado(), "EnviarImprimirRenglonFactura", "Revise la impresora y continúe.", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirRenglonFactura", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                ' The internal tax mode depends on porcentaje_impuesto_interno. A value of 0 sends
                ' impuesto_interno as a fixed amount in IIFijoMonto mode; any other value sends
                ' the percentage in IIVariablePorcentual mode. For example, 0 and 1.50 send a
                ' fixed 1.50, while 8 sends a variable 8. IIf returns Object, which is why CDec
                ' wraps the amount. The IVA rate travels separately in porcentaje_iva.
                respImprimirItem = pHasar.ImprimirItem(descripcion, cantidad, precio, CondicionIVA(tipo_porcentaje_iva), porcentaje_iva, HasarArgentina.ModosDeMonto.ModoSumaMonto, IIf(porcentaje_impuesto_interno = 0, HasarArgentina.ModosDeImpuestosInternos.IIFijoMonto, HasarArgentina.ModosDeImpuestosInternos.IIVariablePorcentual), CDec(IIf(porcentaje_impuesto_interno = 0, impuesto_interno, porcentaje_impuesto_interno)), HasarArgentina.ModosDeDisplay.DisplayNo, modo_precio, 1, codigo_producto, "", HasarArgentina.UnidadesMedida.Unidad)

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en el comando EnviarImprimirRenglonFactura." & vbNewLine & vbNewLine & "Excepción: " & ex.Message & vbNewLine & "Descripción error: " & DescripcionErroresEstados(), "EnviarImprimirRenglonFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
        End While
        Return True
    End Function

    ''' <summary>
    ''' Sends the discount as one amount, cantidad times precio, in the current modo_precio. For
    ''' example, 2 × 15.50 sends 31.00 labelled with descripcion. It uses the same status check and
    ''' retry loop as the item method.
    ''' </summary>
    Public Overrides Function EnviarImprimirBonificacionItemFactura(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirBonificacionItemFactura()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarImprimirBonificacionItemFactura", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirBonificacionItemFactura", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                respImprimirDescuentoItem = pHasar.ImprimirDescuentoItem(descripcion, cantidad * precio, HasarArgentina.ModosDeDisplay.DisplayNo, modo_precio)

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en el comando EnviarImprimirBonificacionItemFactura." & vbNewLine & vbNewLine & "Excepción: " & ex.Message & vbNewLine & "Descripción error: " & DescripcionErroresEstados(), "EnviarImprimirBonificacionItemFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
        End While
        Return True
    End Function


    ''' <summary>
    ''' Tickets and invoices share one item command, so this only adds its own log line before
    ''' delegating.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String, Optional ByVal linea_extra1 As String = "", Optional ByVal linea_extra2 As String = "", Optional ByVal linea_extra3 As String = "") As Boolean
        GrabarArchivoLogComando("EnviarImprimirRenglonTique()")
        Return EnviarImprimirRenglonFactura(descripcion, cantidad, precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto, linea_extra1, linea_extra2, linea_extra3)
    End Function

    ''' <summary>
    ''' A return is an ordinary item with the price negated. For example, precio 100 is sent to
    ''' ImprimirItem as -100. The extra description lines are not passed, so they take their ""
    ''' defaults.
    ''' </summary>
    Public Overrides Function EnviarImprimirDevolucionItemFactura(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirDevolucionItemFactura()")
        Return EnviarImprimirRenglonFactura(descripcion, cantidad, -precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto)
    End Function

    Public Overrides Function EnviarImprimirDevolucionItemTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirDevolucionItemTique()")
        Return EnviarImprimirRenglonTique(descripcion, cantidad, -precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto)
    End Function

    ''' <summary>
    ''' Delegates to the invoice discount method; both document kinds use the same discount command.
    ''' </summary>
    Public Overrides Function EnviarImprimirBonificacionItemTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, codigo_producto As String) As Boolean
        GrabarArchivoLogComando("EnviarImprimirBonificacionItemTique()")
        Return EnviarImprimirBonificacionItemFactura(descripcion, cantidad, precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, codigo_producto)
    End Function

    ''' <summary>
    ''' Picks the sign convention for the adjustment. A negative monto prints "DESCUENTO" as a
    ''' BonificacionGeneral with the amount made positive, so -50 sends 50. Zero or a positive
    ''' amount prints "RECARGO" as AjustePos, so 0 sends a surcharge of 0. The fixed code string is
    ''' passed unchanged in both branches.
    ''' </summary>
    Public Overrides Function EnviarDescuentoGeneralFactura(descripcion As String, monto As Decimal) As Boolean
        GrabarArchivoLogComando("EnviarDescuentoGeneralFactura()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarDescuentoGeneralFactura", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarDescuentoGeneralFactura", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                If monto < 0 Then
                    respImprimirAjuste = pHasar.ImprimirAjuste("DESCUENTO", -monto, HasarArgentina.ModosDeDisplay.DisplayNo, modo_precio, "7790001001030", HasarArgentina.TiposDeAjustes.BonificacionGeneral)
                Else
                    respImprimirAjuste = pHasar.ImprimirAjuste("RECARGO", monto, HasarArgentina.ModosDeDisplay.DisplayNo, modo_precio, "7790001001030", HasarArgentina.TiposDeAjustes.AjustePos)
                End If

            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en el comando EnviarDescuentoGeneralFactura." & vbNewLine & vbNewLine & "Excepción: " & ex.Message & vbNewLine & "Descripción error: " & DescripcionErroresEstados(), "EnviarDescuentoGeneralFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
        End While
        Return True
    End Function

    Public Overrides Function EnviarDescuentoGeneralTique(descripcion As String, monto As Decimal) As Boolean
        Return EnviarDescuentoGeneralFactura(descripcion, monto)
    End Function

    ''' <summary>
    ''' Unlike the document methods, it skips the status check and does not retry. An exception is
    ''' shown once and returns False. On success the reply stays in respConsultarSubtotal for
    ''' Respuesta_SubtotalComprobanteFiscal_total_factura, and the subtotal is neither printed nor
    ''' displayed.
    ''' </summary>
    Public Overrides Function EnviarSubtotalFactura() As Boolean
        GrabarArchivoLogComando("EnviarSubtotalFactura()")
        Try
            AbortarSiHayError = True
            respConsultarSubtotal = pHasar.ConsultarSubtotal(HasarArgentina.ImpresionSubtotal.NoImprimeSubtotal, HasarArgentina.ModosDeDisplay.DisplayNo)
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error al solicitar subtotal." & vbNewLine & vbNewLine & "Descripción error: " & DescripcionErroresEstados(), "EnviarSubtotalFactura", ex, Nothing)
            Return False
        End Try
        Return True
    End Function

    Public Overrides Function EnviarSubtotalTique() As Boolean
        GrabarArchivoLogComando("EnviarSubtotalTique()")
        Return EnviarSubtotalFactura()
    End Function

    ''' <summary>
    ''' Converts the stored subtotal according to the machine's currency decimal separator. With "."
    ''' the value is returned as received. With any other separator it is divided by 100; for
    ''' example, 12345 becomes 123.45. It reads the reply of the last EnviarSubtotalFactura.
    ''' </summary>
    Public Overrides Function Respuesta_SubtotalComprobanteFiscal_total_factura() As Decimal
        GrabarArchivoLogComando("Respuesta_SubtotalComprobanteFiscal_total_factura()")
        Dim d As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator
        If d = "." Then
            Return respConsultarSubtotal.Subtotal()
        Else
            Return CDec(respConsultarSubtotal.Subtotal) / 100
        End If
    End Function

    ''' <summary>
    ''' Prints one extra tax line. TipoTributo maps the tax type, and base and monto go through
    ''' unchanged. The tasa parameter is not sent to the printer.
    ''' </summary>
    Public Overrides Function EnviarPercepcion(tipo As Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM, descripcion As String, base As Decimal, monto As Decimal, tasa As Single) As Boolean
        GrabarArchivoLogComando("EnviarPercepcion()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarPercepcion", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarPercepcion", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then Exit While
        End While
        While True
            Try
                AbortarSiHayError = True
                ' Unlike the item loops, this loop asks the user on every exception, whether the
                ' status is clean or not. Answering No returns False.
                pHasar.ImprimirOtrosTributos(TipoTributo(tipo), descripcion, base, monto)
            Catch ex As Exception
                ' The text shows only the status description, not the exception message. Answering
                ' Yes loops and sends the tribute again.
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarPercepcion." & vbNewLine & vbNewLine & DescripcionErroresEstados(), "EnviarPercepcion", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End Try
            If comando_ok() Then Exit While
        End While
        Return True
    End Function

    Public Overrides Function EnviarImprimirPagoTique(descripcion As String, monto As Decimal) As Boolean
        GrabarArchivoLogComando("EnviarImprimirPagoTique()")
        Return EnviarImprimirPagoFactura(descripcion, monto)
    End Function

    ''' <summary>
    ''' Every payment is sent as Pagar with TiposPago.Efectivo, whatever descripcion says. The
    ''' remaining arguments are fixed blanks and a 0. The reply stays in respImprimirPago.
    ''' </summary>
    Public Overrides Function EnviarImprimirPagoFactura(descripcion As String, monto As Decimal) As Boolean
        GrabarArchivoLogComando("EnviarImprimirPagoFactura()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarImprimirPagoFactura", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirPagoFactura", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then Exit While
        End While
        While True
            Try
                AbortarSiHayError = True
                ' Like EnviarPercepcion, this loop prompts on every exception. It ends only when
                ' comando_ok is True or the user answers No.
                respImprimirPago = pHasar.ImprimirPago(descripcion, monto, HasarArgentina.ModosDePago.Pagar, HasarArgentina.ModosDeDisplay.DisplayNo, "", HasarArgentina.TiposPago.Efectivo, 0, "", "")
            Catch ex As Exception
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirPagoFactura." & vbNewLine & vbNewLine & DescripcionErroresEstados(), "EnviarImprimirPagoFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End Try
            If comando_ok() Then Exit While
        End While
        Return True
    End Function

    ''' <summary>
    ''' Prints free text inside the open document with every text attribute set to 0. The status
    ''' check and the prompt-on-every-exception loop match EnviarPercepcion.
    ''' </summary>
    Public Overrides Function EnviarTextoNoFiscal(Texto As String) As Boolean
        GrabarArchivoLogComando("EnviarTextoNoFiscal()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarTextoNoFiscal", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarTextoNoFiscal", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then Exit While
        End While

        ' All four attributes are set to 0 here, so the text is not centered, not double width,
        ' not bold and not marked for deletion.
        Dim attributos As HasarArgentina.AtributosDeTexto
        attributos.Centrado = 0
        attributos.DobleAncho = 0
        attributos.BorradoTexto = 0
        attributos.Negrita = 0
        While True
            Try
                AbortarSiHayError = True
                pHasar.ImprimirTextoGenerico(attributos, Texto, HasarArgentina.ModosDeDisplay.DisplayNo)
            Catch ex As Exception
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarTextoNoFiscal." & vbNewLine & vbNewLine & DescripcionErroresEstados(), "EnviarTextoNoFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End Try
            If comando_ok() Then Exit While
        End While
        Return True
    End Function

    ''' <summary>
    ''' Sends the daily Z report after the usual status check. The reply in respCerrarJornadaFiscal
    ''' feeds every Respuesta_CierreZ_ method, so those must be read after this call succeeds.
    ''' </summary>
    Public Overrides Function CierreZ() As Boolean
        GrabarArchivoLogComando("CierreZ()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "CierreZ", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "CierreZ", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then Exit While
        End While

        While True
            Try
                AbortarSiHayError = True
                ' The same CerrarJornadaFiscal call is used by CierreX, but with ReporteX.
                ' Whichever ran last fills respCerrarJornadaFiscal.
                respCerrarJornadaFiscal = pHasar.CerrarJornadaFiscal(HasarArgentina.TipoReporte.ReporteZ)
            Catch ex As Exception
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al CierreZ." & vbNewLine & vbNewLine & DescripcionErroresEstados(), "CierreZ", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End Try
            If comando_ok() Then Exit While
        End While
        Return True

    End Function


    ''' <summary>
    ''' Prints an X report with the same status check and retry loop as CierreZ. Being a Sub, it
    ''' reports no outcome to the caller.
    ''' </summary>
    Public Overrides Sub CierreX()
        GrabarArchivoLogComando("CierreX()")
        'solicito estado
        While True
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "CierreX", "", Nothing)
                    Exit Sub
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "CierreZ", ex, Nothing)
                Exit Sub
            End Try
            If DescripcionEstado() = "" Then Exit While
        End While

        While True
            Try
                AbortarSiHayError = True
                respCerrarJornadaFiscal = pHasar.CerrarJornadaFiscal(HasarArgentina.TipoReporte.ReporteX)
            Catch ex As Exception
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al CierreX." & vbNewLine & vbNewLine & DescripcionErroresEstados(), "CierreX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    ' Answering No only leaves the loop; the Sub then ends without reporting the
                    ' failure.
                    Exit While
                End If
            End Try
            If comando_ok() Then Exit While
        End While
    End Sub

    ''' <summary>
    ''' Opens a RemitoX document. The status check and retry loop match EnviarAbrirTique, but the
    ''' price mode is left unchanged.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNFHRemitoX() As Boolean
        While True
            Try
                GrabarArchivoLogComando("EnviarAbrirRemitoX")
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    MostrarError(DescripcionEstado(), "EnviarAbrirRemitoX", "", Nothing)
                    Return False
                End If
            Catch ex As Exception
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirRemitoX", ex, Nothing)
                Return False
            End Try
            If DescripcionEstado() = "" Then
                Exit While
            End If
        End While
        While True
            Try
                AbortarSiHayError = True
                respAbrirDocumento = pHasar.AbrirDocumento(HasarArgentina.TiposComprobante.RemitoX)
            Catch ex As Exception
                If comando_ok() = False Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error de comando fiscal EnviarAbrirRemitoX." & vbNewLine & vbNewLine & DescripcionErroresEstados() & vbNewLine & ex.Message, "EnviarAbrirTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            End Try
            If comando_ok() = True Then
                Exit While
            End If
            'hay error... informar y preguntar qué hacer.
        End While
        Return True
    End Function
    ''' <summary>
    ''' Reads the Z number from the last CerrarJornadaFiscal reply. After a CierreX this is the X
    ''' report's reply.
    ''' </summary>
    Public Overrides Function RespuestaCierreZ_Numero() As Integer
        GrabarArchivoLogComando("RespuestaCierreZ_Numero()")
        Return respCerrarJornadaFiscal.Z.Numero()
    End Function

    ''' <summary>
    ''' This method and the next three always return 0 and do not read the Z reply.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_df_a() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_df_a()")
        Return 0
    End Function

    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_df_bc() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_df_bc()")
        Return 0
    End Function

    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_nc_bc() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_nc_bc()")
        Return 0
    End Function

    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_nc_a() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Ultimo_numero_nc_a()")
        Return 0
    End Function

    ''' <summary>
    ''' Z totals arrive as whole numbers of cents, and each one is divided by 100 whatever the
    ''' culture. For example, DF_Total 150000 becomes 1500.00. This differs from the subtotal, which
    ''' is divided only under a non-"." separator.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_facturado_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_facturado_df()")
        Return CDec(respCerrarJornadaFiscal.Z.DF_Total) / 100
    End Function

    Public Overrides Function Respuesta_CierreZ_Importe_total_iva_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_iva_df()")
        Return CDec(respCerrarJornadaFiscal.Z.DF_TotalIVA) / 100
    End Function

    ''' <summary>
    ''' Returning Nothing from a Decimal function gives 0.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_impuestos_internos_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_impuestos_internos_df()")
        Return Nothing
    End Function

    Public Overrides Function Respuesta_CierreZ_Importe_total_tributos_df() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_tributos_df()")
        Return CDec(respCerrarJornadaFiscal.Z.DF_TotalTributos) / 100
    End Function

    Public Overrides Function Respuesta_CierreZ_Importe_total_tributos_nc() As Decimal
        GrabarArchivoLogComando("Respuesta_CierreZ_Importe_total_tributos_nc()")
        Return CDec(respCerrarJornadaFiscal.Z.NC_TotalTributos) / 100
    End Function

    ''' <summary>
    ''' The document and credit-note counts are returned as received, without scaling.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Cantidad_df() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Cantidad_df()")
        Return respCerrarJornadaFiscal.Z.DF_CantidadEmitidos()
    End Function

    Public Overrides Function Respuesta_CierreZ_Cantidad_nc() As Integer
        GrabarArchivoLogComando("Respuesta_CierreZ_Cantidad_nc()")
        Return respCerrarJornadaFiscal.Z.NC_CantidadEmitidos()
    End Function

    ''' <summary>
    ''' Always returns False; the printer is not asked.
    ''' </summary>
    Public Overrides Function EnviarUltimoComprobanteFueCancelado() As Boolean
        GrabarArchivoLogComando("EnviarUltimoComprobanteFueCancelado()")
        Return False
    End Function

    ''' <summary>
    ''' Callers treat an empty result as "ready". DescripcionErroresEstados adds a line only for
    ''' each raised flag, so empty means no checked flag read -1.
    ''' </summary>
    Public Overrides Function DescripcionEstado() As String
        Return DescripcionErroresEstados()
    End Function


    ''' <summary>
    ''' Maps the program's document types to the library's. A value with no Case, such as a remito
    ''' kind, leaves the Select, and the function returns the default value of TiposComprobante.
    ''' </summary>
    Private Shared Function CodigoComprobante(tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM) As HasarArgentina.TiposComprobante
        Select Case tipo_comprobante
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaA
                Return HasarArgentina.TiposComprobante.FacturaA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaB
                Return HasarArgentina.TiposComprobante.FacturaB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaC
                Return HasarArgentina.TiposComprobante.FacturaC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaM
                Return HasarArgentina.TiposComprobante.FacturaM
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebitoA
                Return HasarArgentina.TiposComprobante.NotaDeDebitoA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebitoB
                Return HasarArgentina.TiposComprobante.NotaDeDebitoB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebitoC
                Return HasarArgentina.TiposComprobante.NotaDeDebitoC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebitoM
                Return HasarArgentina.TiposComprobante.NotaDeDebitoM
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCreditoA
                Return HasarArgentina.TiposComprobante.NotaDeCreditoA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCreditoB
                Return HasarArgentina.TiposComprobante.NotaDeCreditoB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCreditoC
                Return HasarArgentina.TiposComprobante.NotaDeCreditoC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCreditoM
                Return HasarArgentina.TiposComprobante.NotaDeCreditoM
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaA
                Return HasarArgentina.TiposComprobante.TiqueFacturaA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaB
                Return HasarArgentina.TiposComprobante.TiqueFacturaB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaC
                Return HasarArgentina.TiposComprobante.TiqueFacturaC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueNotaDebitoA
                Return HasarArgentina.TiposComprobante.TiqueNotaDebitoA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueNotaDebitoB
                Return HasarArgentina.TiposComprobante.TiqueNotaDebitoB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueNotaDebitoC
                Return HasarArgentina.TiposComprobante.TiqueNotaDebitoC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueNotaCreditoA
                Return HasarArgentina.TiposComprobante.TiqueNotaCreditoA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueNotaCreditoB
                Return HasarArgentina.TiposComprobante.TiqueNotaCreditoB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueNotaCreditoC
                Return HasarArgentina.TiposComprobante.TiqueNotaCreditoC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboA
                Return HasarArgentina.TiposComprobante.ReciboA
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboB
                Return HasarArgentina.TiposComprobante.ReciboB
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboC
                Return HasarArgentina.TiposComprobante.ReciboC
            Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique
                Return HasarArgentina.TiposComprobante.Tique
        End Select
    End Function


    ''' <summary>
    ''' Reads _tipo_documento from the base class, not a parameter. Only the cases listed here have
    ''' a mapping.
    ''' </summary>
    Private Function TipoDocumento() As HasarArgentina.TiposDeDocumentoCliente
        Select Case _tipo_documento
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.DNI
                Return HasarArgentina.TiposDeDocumentoCliente.TipoDNI
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.CUIT
                Return HasarArgentina.TiposDeDocumentoCliente.TipoCUIT
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.CI
                Return HasarArgentina.TiposDeDocumentoCliente.TipoCI
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.CUIL
                Return HasarArgentina.TiposDeDocumentoCliente.TipoCUIL
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.LC
                Return HasarArgentina.TiposDeDocumentoCliente.TipoLC
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.LE
                Return HasarArgentina.TiposDeDocumentoCliente.TipoLE
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.PASAPORTE
                Return HasarArgentina.TiposDeDocumentoCliente.TipoPasaporte
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.NINGUNO
                Return HasarArgentina.TiposDeDocumentoCliente.TipoNinguno
            ' NULOS has no Return, so like any unlisted value it yields the default value of
            ' TiposDeDocumentoCliente.
            Case fenix_datos_gt.mTiposGeneral.TiposDocumentosClientesENUM.NULOS
        End Select
    End Function

    ''' <summary>
    ''' Reads condicion_iva from the base class. A condition not listed gives the default value of
    ''' TiposDeResponsabilidadesCliente.
    ''' </summary>
    Public Function ResponsabilidadIVA() As HasarArgentina.TiposDeResponsabilidadesCliente
        Select Case condicion_iva
            Case mTiposGeneral.TipoCondicionIvaENUM.Consumidor_Final
                Return HasarArgentina.TiposDeResponsabilidadesCliente.ConsumidorFinal
            Case mTiposGeneral.TipoCondicionIvaENUM.Eventual
                Return HasarArgentina.TiposDeResponsabilidadesCliente.Eventual
            Case mTiposGeneral.TipoCondicionIvaENUM.Eventual_Social
                Return HasarArgentina.TiposDeResponsabilidadesCliente.EventualSocial
            Case mTiposGeneral.TipoCondicionIvaENUM.Monotributo
                Return HasarArgentina.TiposDeResponsabilidadesCliente.Monotributo
            Case mTiposGeneral.TipoCondicionIvaENUM.Monotributo_Social
                Return HasarArgentina.TiposDeResponsabilidadesCliente.MonotributoSocial
            Case mTiposGeneral.TipoCondicionIvaENUM.No_Categorizado
                Return HasarArgentina.TiposDeResponsabilidadesCliente.NoCategorizado
            Case mTiposGeneral.TipoCondicionIvaENUM.No_Responsable
                Return HasarArgentina.TiposDeResponsabilidadesCliente.NoResponsable
            Case mTiposGeneral.TipoCondicionIvaENUM.Responsable_Exento
                Return HasarArgentina.TiposDeResponsabilidadesCliente.ResponsableExento
            Case mTiposGeneral.TipoCondicionIvaENUM.Responsable_Inscripto
                Return HasarArgentina.TiposDeResponsabilidadesCliente.ResponsableInscripto
        End Select
    End Function

    ''' <summary>
    ''' All four rated kinds map to Gravado, because the rate itself goes to ImprimirItem as
    ''' porcentaje_iva. Exento and NoGravado keep their own conditions, and any other value gives
    ''' the enum default.
    ''' </summary>
    Private Shared Function CondicionIVA(tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM) As HasarArgentina.CondicionesIVA
        Select Case tipo_porcentaje_iva
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Grabado10
                Return HasarArgentina.CondicionesIVA.Gravado
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Grabado21
                Return HasarArgentina.CondicionesIVA.Gravado
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Grabado271
                Return HasarArgentina.CondicionesIVA.Gravado
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.ALIC4
                Return HasarArgentina.CondicionesIVA.Gravado
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.Exento
                Return HasarArgentina.CondicionesIVA.Exento
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.NoGravado
                Return HasarArgentina.CondicionesIVA.NoGravado
        End Select

    End Function

    ''' <summary>
    ''' Unlike the other mappers, this one has a Case Else, so every tax type maps to something;
    ''' unknown types print as OtrosTributos.
    ''' </summary>
    Private Shared Function TipoTributo(tipo As Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM) As HasarArgentina.TiposTributos
        Select Case tipo
            Case Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.PercepcionIVA
                Return HasarArgentina.TiposTributos.PercepcionIVA
            Case Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.PercepcionIIBB
                Return HasarArgentina.TiposTributos.PercepcionIIBB
            Case Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.OtrosImpuestosMunicipales
                Return HasarArgentina.TiposTributos.PercepcionImpuestosMunicipales
            Case Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.ImpuestosInternos
                Return HasarArgentina.TiposTributos.ImpuestosInternos
            Case Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.OtrasPercepciones
                Return HasarArgentina.TiposTributos.OtrasPercepciones
            Case Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.OtrosTributos
                Return HasarArgentina.TiposTributos.OtrosTributos
            Case Else
                Return HasarArgentina.TiposTributos.OtrosTributos
        End Select
    End Function

    ''' <summary>
    ''' Runs whenever the library raises ComandoEnProceso. While AbortarSiHayError is True it reads
    ''' the last printer status and then the last fiscal status, and calls Abortar at the first flag
    ''' that reads -1. It checks the same flags as comando_ok, so a command aborted here is then
    ''' seen as failed by the retry loops.
    ''' </summary>
    Private Sub pHasar_ComandoEnProceso() Handles pHasar.ComandoEnProceso
        If AbortarSiHayError Then
            ' Printer flags are checked first: error, offline, journal paper, receipt paper, cover
            ' and drawer. Each one stops the command on its own.
            Dim estado_impresora As HasarArgentina.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora()
            If estado_impresora.ErrorImpresora = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_impresora.ImpresoraOffLine = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_impresora.FaltaPapelJournal = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_impresora.FaltaPapelReceipt = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_impresora.TapaAbierta = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_impresora.CajonAbierto = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If

            ' Fiscal flags are checked only when no printer flag fired: both memory checks,
            ' execution, parameter, state, arithmetic, and full fiscal memory.
            Dim estado_fiscal As HasarArgentina.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal()
            If estado_fiscal.ErrorMemoriaFiscal() = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_fiscal.ErrorMemoriaTrabajo() = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_fiscal.ErrorEjecucion() = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_fiscal.ErrorParametro() = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_fiscal.ErrorEstado() = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_fiscal.ErrorAritmetico() = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If
            If estado_fiscal.MemoriaFiscalLlena = -1 Then
                pHasar.Abortar()
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both of these handlers only log. They do not change state or touch AbortarSiHayError.
    ''' </summary>
    Private Sub pHasar_ComandoProcesado() Handles pHasar.ComandoProcesado
        GrabarArchivoLogComando("pHasar_ComandoProcesado()")
    End Sub

    Private Sub pHasar_EstadoEspera(ByRef EstadoImpresion As HasarArgentina.EstadoImpresora) Handles pHasar.EstadoEspera
        GrabarArchivoLogComando("pHasar_EstadoEspera()")
    End Sub


    ''' <summary>
    ''' Builds the status text shown in every error message and used by DescripcionEstado. Each flag
    ''' that reads -1 adds one line prefixed "Estado impresora: " or "Estado fiscal: ". For example,
    ''' missing receipt paper plus an open cover give two lines. With no flag raised it returns "".
    ''' </summary>
    Private Function DescripcionErroresEstados() As String
        Dim respuesta As String = ""

        Dim estado_impresora As HasarArgentina.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora()
        Dim estado_fiscal As HasarArgentina.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal()

        ' The array indexes follow the status bit positions. Only some of them are ever read
        ' below; the others keep empty text.
        Dim estado_impresora_string(15) As String
        estado_impresora_string(0) = ""
        estado_impresora_string(1) = ""
        estado_impresora_string(2) = "Error de Impresora"
        estado_impresora_string(3) = "Impresora Offline"
        estado_impresora_string(4) = "Falta papel del diario"
        estado_impresora_string(5) = "Falta papel de tiques"
        estado_impresora_string(6) = "Buffer de impresora lleno"
        estado_impresora_string(7) = "Buffer de impresora vacío"
        estado_impresora_string(8) = "Tapa de impresora abierta"
        estado_impresora_string(9) = ""
        estado_impresora_string(10) = ""
        estado_impresora_string(11) = ""
        estado_impresora_string(12) = ""
        estado_impresora_string(13) = ""
        estado_impresora_string(14) = "Cajón de dinero cerrado o ausente"
        estado_impresora_string(15) = ""

        ' Printer flags use indexes 2, 3, 4, 5, 8 and 14. The drawer flag CajonAbierto takes the
        ' text at index 14.
        If estado_impresora.ErrorImpresora() = -1 Then
            respuesta += "Estado impresora: " & estado_impresora_string(2) & vbNewLine
        End If
        If estado_impresora.ImpresoraOffLine() = -1 Then
            respuesta += "Estado impresora: " & estado_impresora_string(3) & vbNewLine
        End If
        If estado_impresora.FaltaPapelJournal() = -1 Then
            respuesta += "Estado impresora: " & estado_impresora_string(4) & vbNewLine
        End If
        If estado_impresora.FaltaPapelReceipt() = -1 Then
            respuesta += "Estado impresora: " & estado_impresora_string(5) & vbNewLine
        End If
        If estado_impresora.TapaAbierta() = -1 Then
            respuesta += "Estado impresora: " & estado_impresora_string(8) & vbNewLine
        End If
        If estado_impresora.CajonAbierto() = -1 Then
            respuesta += "Estado impresora: " & estado_impresora_string(14) & vbNewLine
        End If


        ' Fiscal flags use indexes 0, 1 and 3 through 7. Index 2 and index 11 have texts but no
        ' flag reads them here.
        Dim estado_fiscal_string(15) As String
        estado_fiscal_string(0) = "Error en chequeo de memoria fiscal"
        estado_fiscal_string(1) = "Error en chequeo de la memoria de trabajo"
        estado_fiscal_string(2) = "Carga de bateria baja"
        estado_fiscal_string(3) = "Comando desconocido"
        estado_fiscal_string(4) = "Datos no validos en un campo"
        estado_fiscal_string(5) = "Comando no valido para el estado fiscal actual"
        estado_fiscal_string(6) = "Desborde del total"
        estado_fiscal_string(7) = "Memoria fiscal llena"
        estado_fiscal_string(8) = ""
        estado_fiscal_string(9) = ""
        estado_fiscal_string(10) = ""
        estado_fiscal_string(11) = "Error en ingreso de fecha"
        estado_fiscal_string(12) = ""
        estado_fiscal_string(13) = ""
        estado_fiscal_string(14) = ""
        estado_fiscal_string(15) = ""

        If estado_fiscal.ErrorMemoriaFiscal() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(0) & vbNewLine
        End If
        If estado_fiscal.ErrorMemoriaTrabajo() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(1) & vbNewLine
        End If
        ' ErrorEjecucion is reported with the text at index 3, not index 2.
        If estado_fiscal.ErrorEjecucion() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(3) & vbNewLine
        End If
        If estado_fiscal.ErrorParametro() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(4) & vbNewLine
        End If
        If estado_fiscal.ErrorEstado() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(5) & vbNewLine
        End If
        If estado_fiscal.ErrorAritmetico() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(6) & vbNewLine
        End If
        If estado_fiscal.MemoriaFiscalLlena() = -1 Then
            respuesta += "Estado fiscal: " & estado_fiscal_string(7) & vbNewLine
        End If
        ' Lines appear in a fixed order, printer before fiscal, and each ends with vbNewLine, so a
        ' non-empty result always ends with a line break.
        Return respuesta
    End Function

    ''' <summary>
    ''' Decides whether the last command succeeded by reading the last stored fiscal and printer
    ''' status. It returns False if any of the flags also checked by pHasar_ComandoEnProceso reads
    ''' -1, and True otherwise.
    ''' </summary>
    Public Overrides Function comando_ok() As Boolean
        Dim estado_fiscal As HasarArgentina.EstadoFiscal = pHasar.ObtenerUltimoEstadoFiscal()
        ' Or in Visual Basic does not short-circuit, so all seven fiscal accessors are called even
        ' after one reads -1.
        If estado_fiscal.ErrorMemoriaFiscal() = -1 Or estado_fiscal.ErrorMemoriaTrabajo() = -1 Or estado_fiscal.ErrorEjecucion() = -1 Or estado_fiscal.ErrorParametro() = -1 Or estado_fiscal.ErrorEstado() = -1 Or estado_fiscal.ErrorAritmetico() = -1 Or estado_fiscal.MemoriaFiscalLlena() = -1 Then
            Return False
        End If
        Dim estado_impresora As HasarArgentina.EstadoImpresora = pHasar.ObtenerUltimoEstadoImpresora()
        If estado_impresora.ErrorImpresora() = -1 Or estado_impresora.ImpresoraOffLine() = -1 Or estado_impresora.FaltaPapelJournal() = -1 Or estado_impresora.FaltaPapelReceipt() = -1 Or estado_impresora.TapaAbierta() = -1 Or estado_impresora.CajonAbierto() = -1 Then
            Return False
        End If
        Return True
    End Function

End Class
