' Drives a fiscal printer on top of the ClassFiscal base, covering connection, status checks and
' document commands. Comenzar must run first to set up logging, port, speed and the connection,
' and Finalizar stops logging and disconnects. Each document step (opening a tique or invoice,
' printing an item) first repeats a status query until DescripcionEstado is empty or the user
' declines to retry. It then sends its command and repeats it until comando_ok passes or the user
' answers No. Status is read fresh on each check from two hex-formatted status words, and the
' shared respuesta buffer carries text answers from query methods to the methods that parse them.
Imports System.Text
Imports System.Windows.Forms
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Keeps only port, speed and log flag from its constructor. Document type, buyer condition and VAT
''' rate codes are translated to printer values by the private mappings at the end.
''' </summary>
Public Class oEpson_NT
    Inherits ClassFiscal

    Dim _puerto As String
    Dim _velocidad As Integer
    Dim _log As Boolean
    ''' <summary>
    ''' Shared answer buffer. Each query method replaces it with a new 200-capacity builder and
    ''' passes 200 as its size, so an answer stays here until the next query overwrites it.
    ''' </summary>
    Dim respuesta As New StringBuilder(200)

    ''' <summary>
    ''' Stores the three values that Comenzar later applies. The base constructor is called with no
    ''' arguments.
    ''' </summary>
    Public Sub New(ByVal puerto As String, ByVal velocidad As Integer, ByVal log As Boolean, ByVal pParametro_longitud_pago As Short, ByVal pLongitud_direccion As Short, ByVal pLongitud_encabezado As Short, ByVal pLongitud_pie As Short, ByVal pFiscalizada As Boolean, ByVal pPath_local As String)
        MyBase.New()
        _puerto = puerto
        _velocidad = velocidad
        _log = log
    End Sub


    Public Overrides Sub Comenzar()
        ComenzarLog(_log)
        ConfigurarPuerto(_puerto)
        ConfigurarVelocidad(_velocidad)

        Dim errorcode As Integer
        ' A non-zero code from Conectar is turned into a hex code plus text by DescripcionError
        ' and shown to the user. Nothing is thrown, so Comenzar returns normally even when
        ' Conectar reports an error.
        errorcode = Conectar()
        If errorcode <> 0 Then
            oMessageBox.MostrarError(DescripcionError(errorcode), "Comenzar", "", Nothing)
        End If
        GrabarArchivoLogComando("Finalizar()")
        ' Logging is restarted only when the log flag given to the constructor is set.
        If _log Then ComenzarLog(True)
    End Sub

    ''' <summary>
    ''' Reverses Comenzar: logging stops before the disconnect, and the call is written to the
    ''' command log afterwards.
    ''' </summary>
    Public Overrides Sub Finalizar()
        DetenerLog()
        Desconectar()
        GrabarArchivoLogComando("Finalizar()")
    End Sub

    ''' <summary>
    ''' Only records the call in the command log and does not call Desconectar, so Finalizar is the
    ''' call that disconnects.
    ''' </summary>
    Public Overrides Sub Dispose()
        GrabarArchivoLogComando("Dispose()")
    End Sub

    Public Overrides Sub EnviarSolicitudDeEstado()
        Dim respuesta2 As Integer
        Dim errorcode As Integer
        ' The query's output value and error code stay local. Callers such as EnviarAbrirTique
        ' read the outcome afterwards through DescripcionEstado, which fetches both status words
        ' again.
        errorcode = ConsultarEstado(7013, respuesta2)


    End Sub

    ''' <summary>
    ''' Returns True whether or not Cancelar throws, because any exception is caught and dropped.
    ''' </summary>
    Public Overrides Function CancelarTodo() As Boolean
        Try
            Cancelar()
        Catch ex As Exception

        End Try
        Return True
    End Function

    Public Overrides Function NumeroPuntoDeVenta() As Integer
        respuesta = New StringBuilder(200)

        ConsultarNumeroPuntoDeVenta(respuesta, 200)

        Dim respuestanumpv As Integer

        ' Integer.Parse throws FormatException if the answer is empty or not a whole number, and
        ' that exception reaches the caller.
        respuestanumpv = Integer.Parse(respuesta.ToString)
        Return respuestanumpv
    End Function

    Public Overrides Sub DatosComprobante(ByVal Nombre As String, ByVal tipo_documento As Short, ByVal numero_documento As String, ByVal condicion_iva As Short, ByVal direccion1 As String, ByVal direccion2 As String, ByVal direccion3 As String, ByVal tipo_comprobante As TiposComprobanteENUM)
        ' Cuts each address line to parametro_longitud_domicilio characters before the base class
        ' receives them. Shorter lines pass through unchanged.
        MyBase.DatosComprobante(Nombre, tipo_documento, numero_documento, condicion_iva, Microsoft.VisualBasic.Left(direccion1, parametro_longitud_domicilio), Microsoft.VisualBasic.Left(direccion2, parametro_longitud_domicilio), Microsoft.VisualBasic.Left(direccion3, parametro_longitud_domicilio), tipo_comprobante)
    End Sub

    Public Overrides Sub EnviarObtenerFecha()
        respuesta = New StringBuilder(200)

        ' Only fills the shared buffer. Respuesta_EnviarObtenerFecha must be called next, before
        ' any other query replaces respuesta.
        ConsultarFechaHora(respuesta, 200)

    End Sub

    Public Overrides Function Respuesta_EnviarObtenerFecha() As DateTime
        Dim respuesta2 As DateTime
        ' Parses whatever text the last query left in respuesta, using the current culture.
        ' DateTime.Parse throws FormatException when that text is not a date, for example when
        ' another query's answer is still in the buffer.
        respuesta2 = DateTime.Parse(respuesta.ToString)
        Return respuesta2
    End Function

    Public Overrides Sub EnviarLeerDatosFijo(ByVal numero As Integer)
        respuesta = New StringBuilder(200)

        ' Reads stored line numero into the shared buffer for a later reader. No parsing happens
        ' here.
        ConsultarCola(numero, respuesta, 200)

    End Sub

    Public Overrides Sub EnviarPonerDatosFijo(ByVal numero As Integer, ByVal texto As String)

        ' Writes texto as stored line numero, with no status check or retry, unlike the document
        ' methods.
        EstablecerCola(numero, texto)

    End Sub

    Public Overrides Function EnviarAbrirTique() As Boolean
        ' Status loop: it repeats until DescripcionEstado is empty, meaning no problem is
        ' described. Answering No, or any exception from the status query, ends the method with
        ' False.
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirTique", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirTique", ex, Nothing)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""
        ' Sets the document code to 38 before opening. InvoiceLetter then gives an empty letter,
        ' so item lines take the non-A branch, and InvoiceType would map 38 to 1, the same value
        ' passed below.
        _tipo_comprobante = 38

        ' Command loop: when comando_ok fails the user is asked. Yes resends AbrirComprobante and
        ' No returns False. The loop condition reads the status again, so the loop ends on that
        ' second reading.
        Do
            Try
                AbrirComprobante(1)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al abrir el tique.", "EnviarAbrirTique", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirTique." & vbNewLine & vbNewLine & DescripcionErrores(Me.PrinterStatus, Me.FiscalStatus), "EnviarAbrirTique", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop While Not comando_ok()

        Return True
    End Function

    Public Overrides Function EnviarAbrirComprobanteFiscal(ByVal remito1 As String, ByVal remito2 As String, ByVal factura As String) As Boolean
        ' Same status loop as EnviarAbrirTique, run before any customer data is sent.
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirComprobanteFiscal", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirComprobanteFiscal", ex, Nothing)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Do
            'Remito
            If remito1 = "" Then remito1 = "0000-00000000"

            ' Each pass reloads the customer data before reopening, so a resend repeats the same
            ' buyer fields. Document type and VAT condition go as printer codes from
            ' BuyerDocumentTypeIF and IVA_BuyerIF, and the document type argument comes from
            ' InvoiceType, which yields 0 for codes it does not list.
            Try
                ''2. Cargos iniciales
                CargarDatosCliente(Me.Nombre, "", Microsoft.VisualBasic.Left(direccion1, parametro_longitud_domicilio), Microsoft.VisualBasic.Left(direccion2, parametro_longitud_domicilio), Microsoft.VisualBasic.Left(direccion3, parametro_longitud_domicilio), Me.BuyerDocumentTypeIF(), numero_documento, Me.IVA_BuyerIF())
                AbrirComprobante(InvoiceType)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al abrir el comprobante.", "EnviarAbrirComprobanteFiscal", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirComprobanteFiscal." & vbNewLine & vbNewLine & DescripcionErrores(Me.PrinterStatus, Me.FiscalStatus), "EnviarAbrirComprobanteFiscal", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
            ' The page count resets to 1 on every pass, including a pass the user chose to retry.
            _paginas = 1
        Loop While Not comando_ok()

        Return True
    End Function

    Public Overrides Function EnviarImprimirRenglonFactura(ByVal descripcion As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno As Decimal, ByVal codigo_producto As String, Optional ByVal linea_extra1 As String = "", Optional ByVal linea_extra2 As String = "", Optional ByVal linea_extra3 As String = "") As Boolean
        Dim retorno As Integer

        ' The extra lines default to "", not Nothing, so each one is appended after a space. For
        ' "Pan" with no extras the text becomes "Pan " each time, and the final Trim gives "Pan".
        ' Each Ñ then becomes a space. A Nothing descripcion throws NullReferenceException at the
        ' first Trim.
        If linea_extra1 IsNot Nothing Then descripcion = descripcion.Trim & " " & linea_extra1.Trim()
        If linea_extra2 IsNot Nothing Then descripcion = descripcion.Trim & " " & linea_extra2.Trim()
        If linea_extra3 IsNot Nothing Then descripcion = descripcion.Trim & " " & linea_extra3.Trim()
        descripcion = Replace(descripcion, "Ñ", " ").Trim
        '2. Cargos iniciales

        Do
            ' Same status loop as EnviarAbrirTique, run before any amount is formatted.
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirRenglonFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirRenglonFactura", ex, Nothing)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Dim cantidadAEnviar As String
        Dim importeAEnviar As String
        Dim porcentajeIVAAEnviar As String
        Dim printImport As Integer
        Dim taxImport As String

        ' Quantity is sent with three decimal places and price with four, both formatted through
        ' mFormat.
        cantidadAEnviar = mFormat.FormatSeparadorPunto(cantidad, "0.000")
        importeAEnviar = mFormat.FormatSeparadorPunto(precio, "0.0000")
        porcentajeIVAAEnviar = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        '3.B) Impresion de lineas
        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            ' For letter A with an internal-tax percentage p, flag 2 is sent with 1/(1+p/100),
            ' since precio cancels. With p = 10 this is 1/1.1, about 0.90909091. precio must be
            ' nonzero, because Decimal division by zero throws DivideByZeroException outside any
            ' Try. Without a percentage, flag 0 sends the fixed impuesto_interno amount.
            If porcentaje_impuesto_interno <> 0 Then
                printImport = 2
                taxImport = mFormat.FormatSeparadorPunto(((precio) / ((precio) * (1 + porcentaje_impuesto_interno / 100))), "0.00000000")
            Else
                printImport = 0
                taxImport = mFormat.FormatSeparadorPunto(impuesto_interno, "0.00000000")
            End If
        Else
            'Caso especial comprobante B
            If porcentaje_impuesto_interno <> 0 Then
                ' For other letters, including the empty letter of a tique, precio cancels again,
                ' leaving (iva/100)/(2 + iva/100 + p/100). With iva 21 and p 10 this is 0.21/2.31,
                ' about 0.09090909. precio must be nonzero here too.
                printImport = 2
                taxImport = mFormat.FormatSeparadorPunto((((precio / (1 + (porcentaje_iva / 100) + 1 + (porcentaje_impuesto_interno / 100))) * porcentaje_iva) / 100) / (precio), "0.00000000")
            Else
                printImport = 0
                taxImport = mFormat.FormatSeparadorPunto(impuesto_interno, "0.00000000")
            End If
        End If


        Do
            ' Item loop: ImprimirItem is resent on each Yes. The leading 200 and the trailing 1,
            ' "" and 0 are fixed for every line, and the VAT rate is sent as the code from
            ' PorcentajeIVAIF.
            retorno = ImprimirItem(200, descripcion, cantidadAEnviar, importeAEnviar, PorcentajeIVAIF(tipo_porcentaje_iva), printImport, taxImport, 1, codigo_producto, "", 0)
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonFactura." & vbNewLine & vbNewLine & DescripcionErrores(Me.PrinterStatus, Me.FiscalStatus), "EnviarImprimirRenglonFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop While Not comando_ok()

        Return True

    End Function

    ''' <summary>
    ''' Performs the same steps and formulas as EnviarImprimirRenglonFactura. Its messages also
    ''' carry the EnviarImprimirRenglonFactura name, so errors from either method read the same.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String, Optional ByVal linea_extra1 As String = "", Optional ByVal linea_extra2 As String = "", Optional ByVal linea_extra3 As String = "") As Boolean

        Dim retorno As Integer

        ' Same text joining as in EnviarImprimirRenglonFactura: empty extras leave only a trailing
        ' space, which the final Trim removes after each Ñ becomes a space.
        If linea_extra1 IsNot Nothing Then descripcion = descripcion.Trim & " " & linea_extra1.Trim()
        If linea_extra2 IsNot Nothing Then descripcion = descripcion.Trim & " " & linea_extra2.Trim()
        If linea_extra3 IsNot Nothing Then descripcion = descripcion.Trim & " " & linea_extra3.Trim()
        descripcion = Replace(descripcion, "Ñ", " ").Trim
        '2. Cargos iniciales

        Do
            Try
                ' The status loop here also returns False on a No answer or any exception from the
                ' query.
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirRenglonFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirRenglonFactura", ex, Nothing)
                Return False
            End Try
        Loop While DescripcionEstado() <> ""

        Dim cantidadAEnviar As String
        Dim importeAEnviar As String
        Dim porcentajeIVAAEnviar As String
        Dim printImport As Integer
        Dim taxImport As String

        cantidadAEnviar = mFormat.FormatSeparadorPunto(cantidad, "0.000")
        importeAEnviar = mFormat.FormatSeparadorPunto(precio, "0.0000")
        porcentajeIVAAEnviar = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        '3.B) Impresion de lineas
        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            If porcentaje_impuesto_interno <> 0 Then
                printImport = 2
                ' Reached only when the document code maps to letter A. After EnviarAbrirTique the
                ' letter is empty, so this branch is skipped.
                taxImport = mFormat.FormatSeparadorPunto(((precio) / ((precio) * (1 + porcentaje_impuesto_interno / 100))), "0.00000000")
            Else
                printImport = 0
                taxImport = mFormat.FormatSeparadorPunto(impuesto_interno, "0.00000000")
            End If
        Else
            'Caso especial comprobante B
            If porcentaje_impuesto_interno <> 0 Then
                printImport = 2
                ' The usual path after EnviarAbrirTique, since code 38 has no letter. The result
                ' depends only on the two percentages, as long as precio is nonzero.
                taxImport = mFormat.FormatSeparadorPunto((((precio / (1 + (porcentaje_iva / 100) + 1 + (porcentaje_impuesto_interno / 100))) * porcentaje_iva) / 100) / (precio), "0.00000000")
            Else
                printImport = 0
                taxImport = mFormat.FormatSeparadorPunto(impuesto_interno, "0.00000000")
            End If
        End If


        Do
            ' Resent on every Yes answer, with the same formatted strings as the first attempt.
            retorno = ImprimirItem(200, descripcion, cantidadAEnviar, importeAEnviar, PorcentajeIVAIF(tipo_porcentaje_iva), printImport, taxImport, 1, codigo_producto, "", 0)
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonFactura." & vbNewLine & vbNewLine & DescripcionErrores(Me.PrinterStatus, Me.FiscalStatus), "EnviarImprimirRenglonFactura", MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop While Not comando_ok()

        Return True
    End Function

    Private Function DescripcionError(ByVal retorno As Integer) As String
        ' Builds the message shown by Comenzar. Zero gives an empty string. Any other code gives
        ' the code in four-digit hex plus the text that ConsultarDescripcionDeError writes into a
        ' 500-capacity buffer; for example, 10 gives "Error: 0x000A" followed by that text.
        Dim msj As New StringBuilder(500)
        Dim retornoHexa As String

        If retorno <> 0 Then
            ConsultarDescripcionDeError(retorno, msj, 500)
            retornoHexa = String.Format("{0:X4}", retorno)

            DescripcionError = "Error: 0x" & retornoHexa & vbNewLine & "Descripción: " & msj.ToString
        Else
            DescripcionError = ""
        End If
    End Function
    ''' <summary>
    ''' An empty result means no described problem, and every retry loop in this class tests for
    ''' that. Each call reads both status words anew.
    ''' </summary>
    Public Overrides Function DescripcionEstado() As String
        Return DescripcionErrores(PrinterStatus, FiscalStatus)
    End Function

    Private Function DescripcionErrores(ByVal PrinterStatus As String, ByVal FiscalStatus As String) As String
        Dim msg As String = ""
        ' Taken only when both strings are empty. The message it returns is non-empty, so the
        ' retry loops treat it as a problem.
        If FiscalStatus = "" And PrinterStatus = "" Then
            Return "La impresora no responde adecuadamente. Es probable que no se haya podido establecer conexión con el dispositivo."
        End If
        Dim msgError(15) As String
        Dim msgErrorFiscal(15) As String
        Dim estadoImpresora As Integer
        Dim estadoFiscal As Integer
        ' Parses the hex strings produced by PrinterStatus and FiscalStatus. A non-hex string
        ' throws FormatException.
        estadoImpresora = Integer.Parse(PrinterStatus, Globalization.NumberStyles.HexNumber)
        estadoFiscal = Integer.Parse(FiscalStatus, Globalization.NumberStyles.HexNumber)

        msgError(0) = ""
        msgError(1) = ""
        msgError(2) = "Error de Impresora"
        msgError(3) = "Impresora fuera de línea"
        msgError(4) = "Poco papel para la cinta de auditoria"
        msgError(5) = "Poco papel para comprobantes o tiques"
        msgError(6) = "Buffer de Impresora lleno"
        msgError(7) = ""
        msgError(8) = ""
        msgError(9) = ""
        msgError(10) = ""
        msgError(11) = ""
        msgError(12) = ""
        msgError(13) = ""
        msgError(14) = "Impresora sin papel"
        msgError(15) = "Error en impresora fiscal"

        msgErrorFiscal(0) = "Error en chequeo de memoria fiscal"
        msgErrorFiscal(1) = "Error en chequeo de la memoria de trabajo"
        msgErrorFiscal(2) = "Carga de bateria baja"
        msgErrorFiscal(3) = "Comando desconocido"
        msgErrorFiscal(4) = "Datos no validos en un campo"
        msgErrorFiscal(5) = "Comando no valido para el estado fiscal actual"
        msgErrorFiscal(6) = "Desborde del total"
        msgErrorFiscal(7) = "Memoria fiscal llena"
        msgErrorFiscal(8) = ""
        msgErrorFiscal(9) = ""
        msgErrorFiscal(10) = ""
        msgErrorFiscal(11) = ""
        msgErrorFiscal(12) = ""
        msgErrorFiscal(13) = ""
        msgErrorFiscal(14) = ""
        msgErrorFiscal(15) = "Error en controlador fiscal"

        Dim mascara_bit As Integer
        mascara_bit = 1

        ' Bits 0 to 14 are tested from low to high, doubling the mask on each pass, and a set bit
        ' with empty text adds nothing. Printer status 0044 has bits 2 and 6 set, giving "Error de
        ' Impresora" and then "Buffer de Impresora lleno".
        For i = 0 To 14
            If (estadoImpresora And mascara_bit) <> 0 Then
                If msgError(i) <> "" Then msg = msg & "Estado impresor: " & msgError(i) & vbNewLine
            End If
            mascara_bit = mascara_bit * 2
        Next

        mascara_bit = 1

        ' The same walk over the fiscal word. For example, 0009 has bits 0 and 3 set, giving the
        ' memory-check text and then "Comando desconocido".
        For i = 0 To 14
            If (estadoFiscal And mascara_bit) <> 0 Then
                If msgErrorFiscal(i) <> "" Then msg = msg & "Estado fiscal: " & msgErrorFiscal(i) & vbNewLine
            End If
            mascara_bit = mascara_bit * 2
        Next
        ' Raw codes are appended only when some text was found. A status whose set bits all have
        ' empty text still returns empty and passes the retry loops.
        If msg <> "" Then
            msg = msg & vbNewLine & "Estado Fiscal: " & FiscalStatus & vbNewLine & "Estado Impresora: " & PrinterStatus & vbNewLine
        End If
        Return msg
    End Function

    Public Overrides Function comando_ok() As Boolean
        If FiscalStatus() = "" Then Return False
        Dim estadoFiscal As Integer = Integer.Parse(FiscalStatus, Globalization.NumberStyles.HexNumber)
        Dim noError As Integer = 0

        Dim reinitEpson As Integer = 2
        Dim cutpaperEpson As Integer = 4
        Dim paperEpson As Integer = 8
        Dim checkMemEpson As Integer = 16
        Dim invalidStateEpson As Integer = 32
        Dim unknownCommandEpson As Integer = 64
        Dim invalidParameterEpson As Integer = 128
        Dim sinPapelEpson As Integer = 16384
        Dim errorGeneralEpson As Integer = 32768

        ' Fails when the fiscal word has any bit of value 2, 8, 16, 32, 64 or 128 set; 0020 fails,
        ' while 0004 or 8000 alone passes because those masks are not among the tested ones.
        If (estadoFiscal And noError) <> 0 Or _
           (estadoFiscal And reinitEpson) <> 0 Or _
           (estadoFiscal And paperEpson) <> 0 Or _
           (estadoFiscal And checkMemEpson) <> 0 Or _
           (estadoFiscal And invalidStateEpson) <> 0 Or _
           (estadoFiscal And unknownCommandEpson) <> 0 Or _
           (estadoFiscal And invalidParameterEpson) <> 0 Then
            Return False
        End If

        ' The same masks are applied to the printer word, read afresh here. Both words must pass
        ' for True.
        Dim estadoImpresora As Integer = Integer.Parse(PrinterStatus, Globalization.NumberStyles.HexNumber)

        If (estadoImpresora And noError) <> 0 Or _
           (estadoImpresora And reinitEpson) <> 0 Or _
           (estadoImpresora And paperEpson) <> 0 Or _
           (estadoImpresora And checkMemEpson) <> 0 Or _
           (estadoImpresora And invalidStateEpson) <> 0 Or _
           (estadoImpresora And unknownCommandEpson) <> 0 Or _
           (estadoImpresora And invalidParameterEpson) <> 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Function FiscalStatus() As String
        Dim coderesultado As Integer
        coderesultado = ObtenerEstadoFiscal()

        ' Formats the status integer as uppercase hex padded to four digits, so 8 gives 0008.
        ' DescripcionErrores and comando_ok parse it back with HexNumber.
        Return String.Format("{0:X4}", coderesultado)
    End Function

    Function PrinterStatus() As String
        Dim coderesultado As Integer
        coderesultado = ObtenerEstadoImpresora()

        ' Same four-digit hex formatting, applied to the printer status word.
        Return String.Format("{0:X4}", coderesultado)
    End Function

    Private ReadOnly Property InvoiceType() As Integer
        Get
            Dim retorno As Integer = 0
            Select Case tipo_comprobante
                Case 24, 27, 30
                    retorno = 2
                Case 38
                    'Ticket 
                    retorno = 1
                Case 26, 29, 32
                    retorno = 3
                Case 25, 28, 31
                    retorno = 4
            End Select
            Return retorno

        End Get
    End Property

    Private ReadOnly Property InvoiceLetter() As String
        Get
            Dim retorno As String = ""
            Select Case _tipo_comprobante
                Case 5, 7, 9, 11, 24, 25, 26
                    retorno = "A"
                Case 6, 8, 10, 12, 27, 28, 29
                    retorno = "B"
                Case 1, 2, 3, 4, 20, 30, 31, 32
                    retorno = "C"
            End Select
            Return retorno

        End Get
    End Property

    Private ReadOnly Property IVA_BuyerIF() As Integer
        Get
            Dim retorno As Integer = 0
            Select Case _condicion_iva_comprador
                Case 1
                    'Responsable Inscripto
                    retorno = 1
                Case 2
                    'Exento
                    retorno = 4
                Case 10
                    'No Alcanzado
                    retorno = 8
                Case 5
                    'Consumidor Final
                    retorno = 5
                Case 4
                    'No Responsable
                    retorno = 3
                Case 3
                    'Monotributo
                    retorno = 6
                Case 12
                    ' Responsable Monotributo
                    retorno = 7
                Case 8
                    ' Rentista - Consumidor Final
                    retorno = 9
                Case 9
                    ' Personal Servicio Domestico - Consumidor Final
                    retorno = 10
            End Select
            Return retorno
        End Get
    End Property

    Private ReadOnly Property BuyerDocumentTypeIF() As Integer
        Get
            Select Case tipo_documento
                Case 3
                    ' Dni
                    BuyerDocumentTypeIF = 1
                Case 1
                    ' Cuit
                    BuyerDocumentTypeIF = 3
                Case 2
                    ' Cuil
                    BuyerDocumentTypeIF = 2
                Case 10
                    ' LE
                    BuyerDocumentTypeIF = 4
                Case 5
                    ' Pasaporte
                    BuyerDocumentTypeIF = 6
                Case 4
                    ' CI
                    BuyerDocumentTypeIF = 7
                Case 8
                    ' LC
                    BuyerDocumentTypeIF = 5
                Case Else
                    ' otros
                    BuyerDocumentTypeIF = 0
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Translates the rate type into the printer's VAT code: 1, 2 and 5 map to 5, 4 and 1, while 6
    ''' and every other value give 0.
    ''' </summary>
    Private Function PorcentajeIVAIF(ByVal tipo_porcentaje_iva As TiposPorcentajeIvaENUM) As Integer
        Select Case tipo_porcentaje_iva
            Case 1
                Return 5
            Case 2
                Return 4
            Case 5
                Return 1
            Case 6
                Return 0
            Case Else
                Return 0
        End Select
    End Function
End Class
