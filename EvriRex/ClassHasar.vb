' Adapts a fiscal printer driver object to the ClassFiscal contract, so callers drive it through
' the base class's overridable methods. One HASAR instance is created in the constructor and held
' in pHasar; every other member reads it, writes it or calls it, and Dispose drops it, so calls
' after Dispose fail on a null reference. Comenzar is meant to open the session before anything
' else, and Finalizar to close it. Receipt setup goes through DatosComprobante, which turns the
' base class's stored buyer codes into the driver's enums with the private mapping properties.
' Line, return, payment and discount calls for tickets are forwarded to the invoice versions.
Imports Fenix_Datos_GT
Imports FiscalPrinterLib
Imports Fenix_Mensajes_Pantalla
''' <summary>
''' Holds no state of its own beyond pHasar; the length limits and the fiscalizada flag are written
''' to fields declared outside this file.
''' </summary>
Public Class ClassHasar
    Inherits ClassFiscal

    ''' <summary>
    ''' INTERFASE DE HASAR
    ''' </summary>
    ''' <remarks></remarks>

    Private pHasar As HASAR
    ''' <summary>
    ''' Copies port, model and the address, payment and header length limits into the driver and the
    ''' shared fields. The log file is always named HASAR.LOG inside the given folder, so a folder X
    ''' becomes X\HASAR.LOG.
    ''' </summary>
    Sub New(ByVal pModelo As FiscalPrinterLib.ModelosDeImpresoras, ByVal pPuerto As Short, ByVal velocidad As Integer, _
            ByVal pParametro_longitud_pago As Short, ByVal pLongitud_direccion As Short, _
            ByVal pLongitud_encabezado As Short, ByVal pLongitud_pie As Short, ByVal pFiscalizada As Boolean, _
            ByVal pPathLog As String)
        pHasar = New HASAR
        pHasar.Puerto = pPuerto
        pHasar.Modelo = pModelo
        parametro_longitud_medio_pago = pParametro_longitud_pago
        parametro_longitud_domicilio = pLongitud_direccion
        parametro_longitud_encabezado = pLongitud_encabezado
        pHasar.kIVA = True
        parametro_fiscalizada = pFiscalizada
        pHasar.NombreArchivoLog = pPathLog & "\HASAR.LOG"
    End Sub

    ''' <summary>
    ''' The driver session is started first because the configuration command needs it. Any error
    ''' from that command is swallowed, so a controller that rejects the setting still counts as
    ''' started.
    ''' </summary>
    Public Overrides Sub Comenzar()

        pHasar.Comenzar()

        'VERIFICO LOS PARAMETROS DE CONFIGURACION PARA CAMBIAR LOS DEFECTOS DEL CONTROLADOR
        Try
            pHasar.ConfigurarControlador(ParametrosDeConfiguracion.REIMPRESION_CANCELADOS, "N")
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' The command is written to the log before the driver call, so the entry is there even if
    ''' Finalizar throws.
    ''' </summary>
    Public Overrides Sub Finalizar()
        GrabarArchivoLogComando("Finalizar()")
        pHasar.Finalizar()
    End Sub

    ''' <summary>
    ''' Only clears the reference and does not call Finalizar; a caller that wants the session
    ''' closed must call Finalizar first.
    ''' </summary>
    Public Overloads Overrides Sub Dispose()
        GrabarArchivoLogComando("Dispose()")
        pHasar = Nothing
    End Sub

    Public Overrides Sub EnviarSolicitudDeEstado()
        pHasar.PedidoDeStatus()
    End Sub


    ''' <summary>
    ''' Each cancel is tried on its own and its errors are ignored, so the second runs even when the
    ''' first fails. The result is always True whatever the printer did.
    ''' </summary>
    Public Overrides Function CancelarTodo() As Boolean
        Try
            pHasar.TratarDeCancelarTodo()
        Catch ex As Exception
        End Try
        Try
            pHasar.CancelarComprobante()
        Catch ex As Exception
        End Try
        Return True
    End Function

    Public Overrides Sub EnviarPonerDatosFijo(ByVal numero As Integer, ByVal texto As String)
        pHasar.Encabezado(numero) = texto
    End Sub

    Public Overrides Sub EnviarBorrarDatosfijos(ByVal numero As Integer)
        ' Clears a header slot by writing the single character Chr(127) instead of an empty
        ' string.
        pHasar.Encabezado(numero) = Chr(127)
    End Sub

    Public Overrides Sub EnviarObtenerFecha()
        ' Raises an error when the printer's fiscal date has a year below the threshold, with the
        ' date in the message; otherwise the value is read and nothing is returned.
        If pHasar.FechaHoraFiscal.Year < 2021 Then
            Err.Raise(-1, , "Fecha " + pHasar.FechaHoraFiscal.ToString + " inválida.")
        End If
        Dim fecha As DateTime = pHasar.FechaHoraFiscal
    End Sub


    Public Overrides Sub DatosComprobante(ByVal Nombre As String, ByVal tipo_documento As Short, ByVal numero_documento As String, _
                                            ByVal condicion_iva As Short, ByVal direccion1 As String, ByVal direccion2 As String, ByVal direccion3 As String, _
                                            ByVal tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM)
        ' The base call comes first; the lines below read LetraComprobante and the properties
        ' built on _tipo_documento, _condicion_iva_comprador and _tipo_comprobante, which this
        ' class never assigns itself.
        MyBase.DatosComprobante(Nombre, tipo_documento, numero_documento, condicion_iva, direccion1, direccion2, direccion3, tipo_comprobante)
        ' Letters A and M set PrecioBase to True; every other letter sets it to False.
        pHasar.PrecioBase = (LetraComprobante = "A" Or LetraComprobante = "M")

        ' Joins the first two address parts and trims the result, so an empty direccion2 leaves no
        ' trailing space: " Calle 1 " and "" give "Calle 1".
        Dim direccion As String = direccion1.Trim & " " & direccion2.Trim
        direccion = direccion.Trim

        ' A buyer whose document code maps to a real type gets the third address part, the mapped
        ' IVA condition and an address cut to parametro_longitud_domicilio. The name is cut to 50
        ' characters in every branch.
        If TipoDocumento <> TiposDeDocumento.TIPO_NINGUNO Then
            direccion = direccion.Trim & " " & direccion3.Trim
            direccion = direccion.Trim
            CType(pHasar, IFiscal).DatosCliente(Left(Nombre.Trim, 50), numero_documento, TipoDocumento, ResponsabilidadIVA, Left(direccion.Trim, parametro_longitud_domicilio))
        Else
            ' With no usable document the buyer is sent as a final consumer with a single space as
            ' the document number. The address is not cut to length here, and "." is sent when it
            ' is empty.
            If direccion <> "" Then
                CType(pHasar, IFiscal).DatosCliente(Left(Nombre.Trim, 50), " ", TiposDeDocumento.TIPO_NINGUNO, TiposDeResponsabilidades.CONSUMIDOR_FINAL, direccion)
            Else
                CType(pHasar, IFiscal).DatosCliente(Left(Nombre.Trim, 50), " ", TiposDeDocumento.TIPO_NINGUNO, TiposDeResponsabilidades.CONSUMIDOR_FINAL, ".")
            End If
        End If
    End Sub

    Public Overrides Function EnviarImprimirRenglonTique(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String, Optional ByVal linea_extra1 As String = "", Optional ByVal linea_extra2 As String = "", Optional ByVal linea_extra3 As String = "") As Boolean
        'Nota: Para que pasen correctamente las letras Ñ hay q hacer esto de cambiar la Ñ por un espacio
        descripcion = Replace(descripcion, "Ñ", " ")
        Return EnviarImprimirRenglonFactura(descripcion, cantidad, precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto, linea_extra1, linea_extra2, linea_extra3)
    End Function

    Public Overrides Function EnviarImprimirDevolucionItemFactura(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String) As Boolean
        ' A return is sent as a normal line with the price negated, for example 150 becomes -150,
        ' and with no extra lines.
        Return EnviarImprimirRenglonFactura(descripcion, cantidad, -precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto, "", "", "")
    End Function

    Public Overrides Function EnviarImprimirDevolucionItemTique(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As mTiposGeneral.TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String) As Boolean
        ' Delegates to the invoice return, so the price is negated exactly once. Unlike a normal
        ' ticket line, the description keeps any Ñ.
        Return EnviarImprimirDevolucionItemFactura(descripcion, cantidad, precio, tipo_porcentaje_iva, porcentaje_iva, porcentaje_impuesto_interno, impuesto_interno, codigo_producto)
    End Function

    Public Overrides Function RequiereTransporte() As Boolean
        ' This printer never asks for transport data.
        Return False
    End Function

    Public Overrides Function EnviarImprimirPagoTique(ByVal descripcion As String, ByVal monto As Decimal) As Boolean
        Return EnviarImprimirPagoFactura(descripcion, monto)
    End Function


    Public Overrides Function EnviarDescuentoGeneralTique(ByVal descripcion As String, ByVal monto As Decimal) As Boolean
        Return EnviarDescuentoGeneralFactura(descripcion, monto)
    End Function

    Public Overrides Sub EnviarObtenerCAI()

        CType(pHasar, IFiscal).ObtenerCAIUltimoDocumentoA()
    End Sub

    Public Overrides Function Respuesta_CierreZ_Importe_total_tributos_df() As Decimal
        ' Always 0; no tax totals for the Z close are read from this printer, and the same holds
        ' for the credit note total below.
        Return 0
    End Function

    Public Overrides Function Respuesta_CierreZ_Importe_total_tributos_nc() As Decimal
        Return 0
    End Function


    Public Overrides Sub EnviarCancelarDNFH()
        ' Unlike CancelarTodo, errors from the driver propagate to the caller, here and in the two
        ' cancel methods that follow.
        pHasar.CancelarComprobante()
    End Sub

    Public Overrides Sub EnviarCancelarRemitoX()
        pHasar.CancelarComprobante()
    End Sub

    Public Overrides Sub EnviarCancelarReciboX()
        pHasar.CancelarComprobante()
    End Sub

    Public Overrides Function EnviarCapacidadRestante() As Integer
        ' Declared as Object because the driver fills both values through its parameters; they
        ' start as Nothing and are converted to Integer only after the call.
        Dim Tamanio_Total, Tamanio_Usado As Object
        Tamanio_Total = Nothing
        Tamanio_Usado = Nothing
        CType(pHasar, IFiscal).CapacidadRestante(Tamanio_Total, Tamanio_Usado)
        ' Free space is total minus used, for example 1000 and 250 give 750.
        Return CType(Tamanio_Total, Integer) - CType(Tamanio_Usado, Integer)
    End Function

    Public Overrides Function EnviarUltimoNumeroComprobanteA() As Integer
        ' Each of these counters is read straight from the driver with no caching, so every call
        ' queries the printer state as the driver reports it.
        Return pHasar.UltimoDocumentoFiscalA
    End Function

    Public Overrides Function EnviarUltimoNumeroNotaCreditoA() As Integer
        Return pHasar.UltimaNotaCreditoA
    End Function


    Public Overrides Function EnviarUltimoNumeroComprobanteBC() As Integer
        Return pHasar.UltimoDocumentoFiscalBC
    End Function

    Public Overrides Function EnviarUltimoNumeroNotaCreditoBC() As Integer
        Return pHasar.UltimaNotaCreditoBC
    End Function

    Public Overrides Function EnviarUltimoNumeroRemitoX() As Integer
        Return pHasar.UltimoRemito
    End Function

    Public Overrides Function EnviarUltimoComprobanteFueCancelado() As Boolean
        Return pHasar.UltimoDocumentoFueCancelado
    End Function

    ''' <summary>
    ''' Maps the stored receipt type to the driver's fiscal document kind. Credit notes are absent
    ''' here and handled by TipoDocumentoNoFiscal; any unmapped type returns 0.
    ''' </summary>
    Private ReadOnly Property TipoDocumentoFiscal() As FiscalPrinterLib.DocumentosFiscales
        Get
            Select Case _tipo_comprobante
                Case mTiposGeneral.TiposComprobanteENUM.Factura_A
                    Return FiscalPrinterLib.DocumentosFiscales.FACTURA_A
                Case mTiposGeneral.TiposComprobanteENUM.Factura_B
                    Return FiscalPrinterLib.DocumentosFiscales.FACTURA_B
                Case mTiposGeneral.TiposComprobanteENUM.Nota_Debito_A
                    Return FiscalPrinterLib.DocumentosFiscales.NOTA_DEBITO_A
                Case mTiposGeneral.TiposComprobanteENUM.Nota_Debito_B
                    Return FiscalPrinterLib.DocumentosFiscales.NOTA_DEBITO_B
                Case mTiposGeneral.TiposComprobanteENUM.recibo_A
                    Return FiscalPrinterLib.DocumentosFiscales.RECIBO_A
                Case mTiposGeneral.TiposComprobanteENUM.Recibo_B
                    Return FiscalPrinterLib.DocumentosFiscales.RECIBO_B
                Case mTiposGeneral.TiposComprobanteENUM.Tique_C
                    Return FiscalPrinterLib.DocumentosFiscales.TICKET_C
                Case mTiposGeneral.TiposComprobanteENUM.Tique_Factura_A
                    Return FiscalPrinterLib.DocumentosFiscales.TICKET_FACTURA_A
                Case mTiposGeneral.TiposComprobanteENUM.Ticket_nota_debito_A
                    Return FiscalPrinterLib.DocumentosFiscales.TICKET_NOTA_DEBITO_A
                Case mTiposGeneral.TiposComprobanteENUM.Tique_Factura_B
                    Return FiscalPrinterLib.DocumentosFiscales.TICKET_FACTURA_B
                Case mTiposGeneral.TiposComprobanteENUM.Ticket_nota_debito_B
                    Return FiscalPrinterLib.DocumentosFiscales.TICKET_NOTA_DEBITO_B
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Covers only the four credit note types; every other receipt type returns 0.
    ''' </summary>
    Private ReadOnly Property TipoDocumentoNoFiscal() As FiscalPrinterLib.DocumentosNoFiscales
        Get
            Select Case _tipo_comprobante
                Case mTiposGeneral.TiposComprobanteENUM.Nota_Credito_A
                    Return FiscalPrinterLib.DocumentosNoFiscales.NOTA_CREDITO_A
                Case mTiposGeneral.TiposComprobanteENUM.Nota_Credito_B
                    Return FiscalPrinterLib.DocumentosNoFiscales.NOTA_CREDITO_B
                Case mTiposGeneral.TiposComprobanteENUM.Ticket_nota_credito_A
                    Return FiscalPrinterLib.DocumentosNoFiscales.TICKET_NOTA_CREDITO_A
                Case mTiposGeneral.TiposComprobanteENUM.Ticket_nota_credito_B
                    Return FiscalPrinterLib.DocumentosNoFiscales.TICKET_NOTA_CREDITO_B
                Case Else
                    Return 0
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Turns the numeric document code into the driver's enum; codes 6, 7, 11 to 33 and 36 all
    ''' become TIPO_CI, so 20 gives TIPO_CI. Code 99 and every code not listed give TIPO_NINGUNO,
    ''' which makes DatosComprobante use its final consumer branch.
    ''' </summary>
    Private ReadOnly Property TipoDocumento() As FiscalPrinterLib.TiposDeDocumento
        Get
            Select Case _tipo_documento
                Case 1
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_CUIT
                Case 2
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_CUIL
                Case 3
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_DNI
                Case 4
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_LE
                Case 5
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_LC
                Case 6, 7, 11 To 33, 36
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_CI
                Case 8
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_PASAPORTE
                Case 99
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_NINGUNO
                Case Else
                    Return FiscalPrinterLib.TiposDeDocumento.TIPO_NINGUNO
            End Select
        End Get
    End Property
    Private ReadOnly Property ResponsabilidadIVA() As FiscalPrinterLib.TiposDeResponsabilidades
        Get
            ' Codes 8 and 9 both map to EVENTUAL. A code not listed leaves the Select with no
            ' Return, so the property yields the enum's default zero value.
            Select Case _condicion_iva_comprador
                Case 1 'RESPONSABLE INSCRIPTO
                    Return FiscalPrinterLib.TiposDeResponsabilidades.RESPONSABLE_INSCRIPTO
                Case 2 'MONOTRIBUTO 
                    Return FiscalPrinterLib.TiposDeResponsabilidades.MONOTRIBUTO
                Case 3 'RESPONSABLE EXENTO 
                    Return FiscalPrinterLib.TiposDeResponsabilidades.RESPONSABLE_EXENTO
                Case 5 'Consumidor Final 
                    Return FiscalPrinterLib.TiposDeResponsabilidades.CONSUMIDOR_FINAL
                Case 8 ' 8.	Sujeto no Categorizado 
                    Return FiscalPrinterLib.TiposDeResponsabilidades.EVENTUAL
                Case 9 'PROVEEDOR DEL EXTERIOR
                    Return FiscalPrinterLib.TiposDeResponsabilidades.EVENTUAL
                Case 10 ' 10.	Cliente del Exterior 
                    Return FiscalPrinterLib.TiposDeResponsabilidades.MONOTRIBUTO_SOCIAL
                Case 12
                    Return FiscalPrinterLib.TiposDeResponsabilidades.NO_CATEGORIZADO 'IVA no alcanzado
            End Select
        End Get
    End Property

    Private Function BufferVacio(ByVal Status As String) As Boolean
        ' Tests bit 7 of the hex status word, so "0080" gives True and "007F" gives False.
        Return Bit(Status, 7)
    End Function

    Private Function Bit(ByVal Status As String, ByVal i As Integer) As Boolean
        ' Parses the text as hexadecimal and masks bit i; a string that is not valid hex makes
        ' Integer.Parse throw.
        Return (Integer.Parse(Status, Globalization.NumberStyles.HexNumber) And CInt(2 ^ i)) <> 0
    End Function

    Private Function DescripcionErrores(ByVal PrinterStatus As String, ByVal FiscalStatus As String) As String
        Dim es As String = ""
        Dim i As Integer
        Dim msg(15) As String
        Dim fin_de_cadena(15) As String
        Dim errorImpresora As Integer
        Dim errorFiscal As Integer

        ' Both status words are hexadecimal strings; a malformed one makes Integer.Parse throw
        ' before any message is built.
        errorImpresora = Integer.Parse(PrinterStatus, Globalization.NumberStyles.HexNumber)
        errorFiscal = Integer.Parse(FiscalStatus, Globalization.NumberStyles.HexNumber)

        msg(0) = ""
        msg(1) = ""
        msg(2) = "Error de Impresora"
        msg(3) = "Impresora Offline"
        msg(4) = "Falta papel del diario"
        msg(5) = "Falta papel de tiques"
        msg(6) = "Buffer de impresora lleno"
        msg(7) = ""
        msg(8) = "Tapa de impresora abierta"
        msg(9) = ""
        msg(10) = ""
        msg(11) = ""
        msg(12) = ""
        msg(13) = ""
        msg(14) = ""
        msg(15) = ""

        fin_de_cadena(0) = "Error en chequeo de memoria fiscal"
        fin_de_cadena(1) = "Error en chequeo de la memoria de trabajo"
        fin_de_cadena(2) = "Carga de bateria baja"
        fin_de_cadena(3) = "Comando desconocido"
        fin_de_cadena(4) = "Datos no validos en un campo"
        fin_de_cadena(5) = "Comando no valido para el estado fiscal actual"
        fin_de_cadena(6) = "Desborde del total"
        fin_de_cadena(7) = "Memoria fiscal llena"
        fin_de_cadena(8) = ""
        fin_de_cadena(9) = ""
        fin_de_cadena(10) = ""
        fin_de_cadena(11) = "Error en ingreso de fecha"
        fin_de_cadena(12) = ""
        fin_de_cadena(13) = ""
        fin_de_cadena(14) = ""
        fin_de_cadena(15) = ""

        'REVISO LOS ERRORES DE LA IMPRESORA
        Dim j As Integer = 1
        ' j doubles on each pass (1, 2, 4 and so on), so step i tests bit i. Bits whose message is
        ' empty are skipped, so printer status "0014" (bits 2 and 4) yields "Error de Impresora"
        ' and "Falta papel del diario".
        For i = 0 To 15
            If (errorImpresora And j) Then
                If msg(i) <> "" Then
                    es &= "Estado impresor: " & msg(i) & vbCrLf
                End If
            End If
            j *= 2
        Next

        'REVISO LOS ERRORES FISCALES
        j = 1
        ' Same bit walk over the fiscal word with its own message table; only bits 0 to 7 and 11
        ' have text.
        For i = 0 To 15
            If (errorFiscal And j) Then
                If fin_de_cadena(i) <> "" Then
                    es &= "Estado fiscal: " & fin_de_cadena(i) & vbCrLf
                End If
            End If
            j *= 2
        Next

        ' The raw status words are appended only when at least one known bit produced a message. A
        ' status whose set bits all have empty messages returns an empty string, even when the
        ' word is not zero.
        If es <> "" Then es &= vbCrLf & "Estado Fiscal: " & FiscalStatus & vbCrLf & "Estado Impresora: " & PrinterStatus & vbCrLf

        Return es
    End Function


End Class
