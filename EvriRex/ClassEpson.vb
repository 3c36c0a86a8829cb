' Drives a fiscal printer through one EPSON_Impresora_Fiscal.PrinterFiscal driver object and fills
' in every operation ClassFiscal declares: opening and closing invoices, credit notes, tickets,
' non-fiscal documents, X delivery notes and X receipts, and sending item lines, payments,
' discounts, perceptions, subtotals and X/Z reports. Most sending methods run two loops. The first
' asks for status until DescripcionEstado is empty. The second sends the command until comando_ok
' passes, and each failure lets the user retry or give up. Document type, letter, buyer and seller
' codes are derived on each send from base-class state set earlier, such as tipo_comprobante and
' the data stored by DatosComprobante. Results are read back from the driver's AnswerField values
' by the Respuesta_ and EnviarUltimo methods, and _paginas carries the page count from opening,
' through transports, to the close response.
Imports System.Windows.Forms
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' The base class holds the document state used here: the comprobante type, buyer name, addresses,
''' document number, copies and the length parameters. InvoiceType, InvoiceLetter and the buyer
''' codes are recomputed from that state on every send, so the document data must be set before the
''' open and line methods run.
''' </summary>
Public Class ClassEpson
    Inherits ClassFiscal

    ''' <summary>
    ''' This is the one driver object for the instance. Commands leave their PrinterStatus,
    ''' FiscalStatus and AnswerField values on it, and DescripcionEstado, comando_ok and the answer
    ''' readers read them back. Any later command therefore replaces what those readers see.
    ''' </summary>
    Dim oEpson As New EPSON_Impresora_Fiscal.PrinterFiscal()
    ''' <summary>
    ''' Stored once by the constructor and read only by IVA_Seller, which turns it into the
    ''' one-letter seller code passed to every OpenInvoice call.
    ''' </summary>
    Dim _condicion_iva_vendedor As TIPOS.TiposIFCondicionIvaEmpresasEnum
    Dim flag_comando_ok As Boolean

    ''' <summary>
    ''' Only configures the driver's port and message flag and stores the seller condition and
    ''' length parameters. Nothing is sent to the printer here. The length values are later given to
    ''' Left to cut payment descriptions and address lines, and a negative length would make Left
    ''' throw.
    ''' </summary>
    Public Sub New(ByVal condicion_iva_vendedor As TIPOS.TiposIFCondicionIvaEmpresasEnum, ByVal pPuerto As Short, pParametro_longitud_medio_pago As Short, ByVal pLongitud_direccion As Short, ByVal pLongitud_encabezado As Short, ByVal pLongitud_pie As Short, ByVal pFiscalizada As Boolean)
        oEpson.PortNumber = pPuerto
        oEpson.MessagesOn = False
        _condicion_iva_vendedor = condicion_iva_vendedor
        parametro_longitud_medio_pago = pParametro_longitud_medio_pago
        parametro_longitud_domicilio = pLongitud_direccion
        parametro_longitud_encabezado = pLongitud_encabezado
        parametro_longitud_pie = pLongitud_pie
        parametro_fiscalizada = pFiscalizada
    End Sub

    ''' <summary>
    ''' Left empty because the driver object is created and configured along with the instance, so
    ''' there is nothing to prepare before the first command.
    ''' </summary>
    Public Overrides Sub Comenzar()
    End Sub
    ''' <summary>
    ''' Finalizar and Dispose each only write a line to the command log through
    ''' GrabarArchivoLogComando.
    ''' </summary>
    Public Overrides Sub Finalizar()
        GrabarArchivoLogComando("Finalizar()")
    End Sub
    Public Overrides Sub Dispose()
        GrabarArchivoLogComando("Dispose()")

    End Sub

    ''' <summary>
    ''' Refreshes the status words on the driver. Every pre-check loop calls DescripcionEstado right
    ''' after this, and it decodes those words, so the call order must stay as it is.
    ''' </summary>
    Public Overrides Sub EnviarSolicitudDeEstado()
        oEpson.Status(Nothing)
    End Sub

    ''' <summary>
    ''' Tries three closing sends in turn, each in its own Try. A failing send is ignored and the
    ''' next one still runs, and every path ends with True, so callers cannot learn from the result
    ''' whether anything was cancelled.
    ''' </summary>
    Public Overrides Function CancelarTodo() As Boolean
        Try
            oEpson.SendInvoicePayment("x", "000", "C")
        Catch ex As System.Exception
            'No se controla el error
        End Try
        Try
            oEpson.SendTicketPayment("x", "000", "C")
        Catch ex As System.Exception
            'No se controla el error
        End Try
        Try
            oEpson.CloseNoFiscal()
        Catch ex As System.Exception
            'No se controla el error
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sends Status("C") and parses answer field 4 as the point-of-sale number. No exception is
    ''' caught here, so an empty or non-numeric field makes Integer.Parse throw to the caller.
    ''' </summary>
    Public Overrides Function NumeroPuntoDeVenta() As Integer
        oEpson.Status("C")
        ' Assigning to the function name and then returning it yields the same value; the
        ' assignment only gives the result a name.
        NumeroPuntoDeVenta = Integer.Parse(oEpson.AnswerField_4)
        Return NumeroPuntoDeVenta
    End Function

    ''' <summary>
    ''' Cuts each address line to parametro_longitud_domicilio before the base class stores it. With
    ''' a length of 10, a 25-character line keeps its first 10 characters, and a shorter line passes
    ''' through unchanged. The open methods cut the lines again when they send them.
    ''' </summary>
    Public Overrides Sub DatosComprobante(Nombre As String, tipo_documento As Short, numero_documento As String, condicion_iva As Short, direccion1 As String, direccion2 As String, direccion3 As String, tipo_comprobante As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM)
        MyBase.DatosComprobante(Nombre, tipo_documento, numero_documento, condicion_iva, Left(direccion1, parametro_longitud_domicilio), Left(direccion2, parametro_longitud_domicilio), Left(direccion3, parametro_longitud_domicilio), tipo_comprobante)
    End Sub

#Region "Leer Datos Fijos"
    ''' <summary>
    ''' The "G" argument asks the printer for its date. Respuesta_EnviarObtenerFecha must read the
    ''' answer before any other command replaces answer field 3.
    ''' </summary>
    Public Overrides Sub EnviarObtenerFecha()
        oEpson.SetGetDateTime("G", Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Reads answer field 3 as six digits: two for the year, two for the month and two for the day.
    ''' A shorter or non-numeric field makes Substring or Short.Parse throw.
    ''' </summary>
    Public Overrides Function Respuesta_EnviarObtenerFecha() As Date
        Dim Y, M, D As Short
        ' Only two year digits arrive, and 2000 is added to them, so the result always falls in
        ' the 2000s and never in the 1900s.
        Y = Short.Parse(oEpson.AnswerField_3.Substring(0, 2)) + 2000
        M = Short.Parse(oEpson.AnswerField_3.Substring(2, 2))
        D = Short.Parse(oEpson.AnswerField_3.Substring(4, 2))

        Return DateSerial(Y, M, D)
    End Function

    ''' <summary>
    ''' The "G" mode reads header or trailer line number numero. The text comes back in the driver's
    ''' answer fields for the caller to pick up.
    ''' </summary>
    Public Overrides Sub EnviarLeerDatosFijo(numero As Integer)
        oEpson.SetGetHeaderTrailer("G", numero.ToString, Nothing)
    End Sub
    ''' <summary>
    ''' The "S" mode writes texto into header or trailer line numero. The number is sent as its
    ''' decimal string, so 3 goes out as "3".
    ''' </summary>
    Public Overrides Sub EnviarPonerDatosFijo(numero As Integer, texto As String)
        oEpson.SetGetHeaderTrailer("S", numero.ToString, texto)
    End Sub
    ''' <summary>
    ''' Uses the same "S" command as EnviarPonerDatosFijo, but with the single character Chr(127) as
    ''' the text instead of an empty string.
    ''' </summary>
    Public Overrides Sub EnviarBorrarDatosfijos(numero As Integer)
        oEpson.SetGetHeaderTrailer("S", numero.ToString, Chr(127))
    End Sub
#End Region

#Region "Facturas"
    ''' <summary>
    ''' Opens an invoice-type document. The first loop waits until the status shows no known error,
    ''' and the second sends OpenInvoice until comando_ok passes. Both loops end with False when the
    ''' user declines a retry or when an exception occurs, and True means the last status passed
    ''' comando_ok.
    ''' </summary>
    Public Overrides Function EnviarAbrirComprobanteFiscal(remito1 As String, remito2 As String, factura As String) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                ' An empty description means none of the known status bits is set. Any text stops
                ' the flow and lets the user choose between retrying and giving up.
                If DescripcionEstado() <> "" Then
                    ' On a retry the Loop Until condition reads the same unchanged status, finds
                    ' it still non-empty and goes round again, which sends a new status request.
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                ' An exception while asking for status ends the method at once with False; no
                ' retry is offered in this case.
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirComprobanteFiscal", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            ' A blank first reference is replaced by "0000-00000000". Because the parameter itself
            ' is overwritten, later passes of the loop keep the replacement.
            If remito1 = "" Then remito1 = "0000-00000000"
            Try
                ' Type and letter come from the current comprobante type, numero_documento is the
                ' padded 11-character form from this class's override, and the address lines are
                ' cut again to the configured length. Any exception ends the method with False.
                oEpson.OpenInvoice(InvoiceType, "C", InvoiceLetter, copias.ToString, "P", "12", IVA_Seller, IVA_Buyer, Nombre, "", BuyerDocumentType, numero_documento, "N", Left(direccion1, parametro_longitud_domicilio), Left(direccion2, parametro_longitud_domicilio), Left(direccion3, parametro_longitud_domicilio), remito1, remito2, "C")
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al abrir el comprobante.", "EnviarAbrirComprobanteFiscal", ex, Nothing)
                Return False
            End Try
            ' When comando_ok fails, the dialog shows the decoded status bits. A retry resends the
            ' whole OpenInvoice because the loop condition checks the same failed status again.
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirComprobanteFiscal." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarAbrirComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
            ' Resets the page counter on every pass, so after a successful open the count starts
            ' at one. EnviarTransporteAbrir adds to it, and
            ' Respuesta_CerrarComprobanteFiscal_cantidad_paginas returns it.
            _paginas = 1
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Opens a credit-note document with the same status and retry loops as
    ''' EnviarAbrirComprobanteFiscal. The only differences are the reference fields, and this method
    ''' does not touch the page counter.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNFHNotaCredito(documento_referencia As String) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirDNFHNotaCredito", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNFHNotaCredito", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            Try
                ' documento_referencia goes in the first reference slot and the second slot is
                ' empty. A blank reference is sent as it is, without the default used for
                ' invoices.
                oEpson.OpenInvoice(InvoiceType, "C", InvoiceLetter, copias.ToString, "P", "12", IVA_Seller, IVA_Buyer, Nombre, "", BuyerDocumentType, numero_documento, "N", Left(direccion1, parametro_longitud_domicilio), Left(direccion2, parametro_longitud_domicilio), Left(direccion3, parametro_longitud_domicilio), documento_referencia, "", "C")

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al abrir el comprobante.", "EnviarAbrirDNFHNotaCredito", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirDNFHNotaCredito." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarAbrirDNFHNotaCredito", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End If
        Loop Until comando_ok()
        Return True
    End Function


#End Region

#Region "DNF"
    ''' <summary>
    ''' Opens a non-fiscal document, which needs no buyer or comprobante data. EnviarTextoNoFiscal
    ''' prints into it and EnviarCerrarDNF closes it, and CancelarTodo also tries CloseNoFiscal.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNF() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirDNF", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNF", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            Try
                ' An exception here ends the method with False without asking the user. Only a
                ' failed status after the call leads to the retry dialog.
                oEpson.OpenNoFiscal()

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al abrir documento no fiscal.", "EnviarAbrirDNF", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirDNF." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarAbrirDNF", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Prints one line of free text in an open non-fiscal document. Unlike the item methods, the
    ''' text is sent unchanged: no Ñ replacement, no trimming and no length cut.
    ''' </summary>
    Public Overrides Function EnviarTextoNoFiscal(Texto As String) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarTextoNoFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarTextoNoFiscal", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            Try
                ' Each retry sends the same text again, so a line printed before the failure was
                ' detected can appear twice on paper.
                oEpson.SendNoFiscalText(Texto)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir texto no fiscal.", "EnviarTextoNoFiscal", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarTextoNoFiscal." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarTextoNoFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Closes the non-fiscal document with the same two loops as the other senders. After a
    ''' successful close, the printer's status must again pass DescripcionEstado before the next
    ''' document can be opened.
    ''' </summary>
    Public Overrides Function EnviarCerrarDNF() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarCerrarDNF", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNF", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            Try
                oEpson.CloseNoFiscal()
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNF", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarCerrarDNF." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarCerrarDNF", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function

#End Region

#Region "Tiques"
    ''' <summary>
    ''' Opens a fiscal ticket. Before sending, it records the comprobante type as Tique so that
    ''' later sends for this document are derived from that type.
    ''' </summary>
    Public Overrides Function EnviarAbrirTique() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If

            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""
        ' InvoiceLetter reads this field and returns "" for Tique, so the ticket item methods take
        ' the branch for letters other than A. EnviarCerrarComprobanteFiscal picks CloseTicket
        ' when tipo_comprobante is Tique.
        _tipo_comprobante = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique
        Do
            Try
                ' A ticket is opened with the single "G" argument and no buyer data, unlike
                ' OpenInvoice, which needs names, addresses and tax codes.
                oEpson.OpenTicket("G")

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al abrir el tique.", "EnviarAbrirTique", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirTique." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarAbrirTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function

#End Region

#Region "Renglones"
    ''' <summary>
    ''' Sends one invoice item line. It joins the extra lines into the description, waits for a
    ''' clean status, formats the numbers as strings, picks how internal tax is expressed from the
    ''' letter and percentage, and then sends the item with retries.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonFactura(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String, Optional linea_extra1 As String = "", Optional linea_extra2 As String = "", Optional linea_extra3 As String = "") As Boolean
        ' Each extra line that is not Nothing is appended after a space. With description "Pan"
        ' and the default empty extras, every step leaves "Pan " with a trailing space, and the
        ' Trim on the next assignment and on the final step removes it, giving "Pan".
        If linea_extra1 IsNot Nothing Then
            descripcion = descripcion.Trim + " " + linea_extra1.Trim()
        End If
        If linea_extra2 IsNot Nothing Then
            descripcion = descripcion.Trim + " " + linea_extra2.Trim()
        End If
        If linea_extra3 IsNot Nothing Then
            descripcion = descripcion.Trim + " " + linea_extra3.Trim()
        End If
        ' Replace compares case-sensitively by default, so only the capital Ñ becomes a space and
        ' a lowercase ñ is kept. The description is not cut to any length here, unlike the ticket
        ' version.
        descripcion = Replace(descripcion, "Ñ", " ").Trim

        Dim tasa_impuesto_interno As String
        Dim impuesto_interno_moneda As String
        Dim imp_int_sin_iva As String
        Dim Quantity As String
        Dim price As String
        Dim iva_percent As String

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirRenglonFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirRenglonFactura", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        ' Quantity uses three fixed decimals and price two, so 2.5 becomes 2.500 and 10 becomes
        ' 10.00, with the current culture's separator. Each result then passes through
        ' mFormat.FormatSinSeparadorDecimal before it is sent.
        Quantity = mFormat.FormatSinSeparadorDecimal(Format(cantidad, "0.000"))
        price = mFormat.FormatSinSeparadorDecimal(Format(precio, "0.00"))
        ' The VAT percentage is sent as a fraction with four decimals: 21 becomes 0.21 and is
        ' formatted as 0.2100 before FormatSinSeparadorDecimal.
        iva_percent = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        ' InvoiceLetter yields only "A", "B", "C" or "", so letter A takes this branch. Letters B
        ' and C, and the empty letter of a ticket, take the second branch.
        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            ' A nonzero internal-tax percentage is sent as a rate with eight decimals, and the
            ' fixed amount is "0". With a zero percentage, the rate is "0" and the fixed
            ' impuesto_interno amount is sent instead, so 1.5 becomes 1.50000000.
            If porcentaje_impuesto_interno <> 0 Then
                ' With a nonzero percentage and a precio of zero, the denominator is zero and the
                ' Decimal division throws DivideByZeroException before anything is sent.
                Dim precio_sin_iva As Decimal = precio / (precio * (1 + porcentaje_impuesto_interno / 100))
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(precio_sin_iva, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        Else
            'Primero recalculo el impuesto interno
            'a un valor de la alícuota que da el importe exacto del impuesto interno.
            If porcentaje_impuesto_interno <> 0 Then
                ' The rate sent is impuesto_total divided by precio, formatted with eight
                ' decimals. A zero precio makes that Decimal division throw as well.
                Dim impuesto_total As Decimal = (((precio / (1 + porcentaje_iva / 100 + 1 + porcentaje_impuesto_interno / 100)) * porcentaje_iva) / 100)
                Dim impuesto_total_alicuota As Decimal = impuesto_total / precio
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(impuesto_total_alicuota, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        End If

        Do
            ' The extra lines go out twice: once inside the joined description and again as the
            ' three separate extra fields. This send has no Try, so an exception from the driver
            ' reaches the caller.
            oEpson.SendInvoiceItem(descripcion, Quantity, price, iva_percent, "M", "1", tasa_impuesto_interno, linea_extra1, linea_extra2, linea_extra3, "0", imp_int_sin_iva)
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonFactura." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirRenglonFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Sends a discount or surcharge on an item of an invoice. Its tax handling matches
    ''' EnviarImprimirRenglonFactura, but no fixed internal-tax amount is ever sent and the
    ''' description is used as given.
    ''' </summary>
    Public Overrides Function EnviarImprimirBonificacionItemFactura(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, codigo_producto As String) As Boolean
        Dim Quantity As String
        Dim price As String
        Dim iva_percent As String
        Dim tasa_impuesto As String
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirBonificacionItemFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirBonificacionItemFactura", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        ' The quantity is sent without its sign, so -2 and 2 both become 2.000. The sign is
        ' carried instead by the item-type letter chosen below.
        Quantity = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(cantidad), "0.000"))
        price = mFormat.FormatSinSeparadorDecimal(Format(precio, "0.00"))
        iva_percent = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))
        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            If porcentaje_impuesto_interno <> 0 Then
                Dim precio_sin_iva As Decimal = precio / (precio * (1 + porcentaje_impuesto_interno / 100))
                tasa_impuesto = mFormat.FormatSinSeparadorDecimal(Format(precio_sin_iva, "0.00000000"))
            Else
                tasa_impuesto = "0"
            End If
        Else
            'Primero recalculo el impuesto interno
            'a un valor de la alícuota que da el importe exacto del impuesto interno.
            If porcentaje_impuesto_interno <> 0 Then
                Dim impuesto_total As Decimal = (((precio / (1 + porcentaje_iva / 100 + 1 + porcentaje_impuesto_interno / 100)) * porcentaje_iva) / 100)
                Dim impuesto_total_alicuota As Decimal = impuesto_total / precio
                tasa_impuesto = mFormat.FormatSinSeparadorDecimal(Format(impuesto_total_alicuota, "0.00000000"))


            Else
                tasa_impuesto = "0"
            End If
        End If

        Do
            Try
                ' A zero or positive quantity selects "R" and a negative one selects "r". A
                ' quantity of zero therefore counts as positive here, whereas the ticket version
                ' treats zero as negative.
                If cantidad >= 0 Then
                    ' The extra-line fields are empty and the last argument is Nothing, so only
                    ' the rate computed above carries internal tax for this line.
                    oEpson.SendInvoiceItem(descripcion, Quantity, price, iva_percent, "R", "1", tasa_impuesto, "", "", "", "0", Nothing)
                Else
                    oEpson.SendInvoiceItem(descripcion, Quantity, price, iva_percent, "r", "1", tasa_impuesto, "", "", "", "0", Nothing)
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al enviar el descuento.", "EnviarImprimirBonificacionItemFactura", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirBonificacionItemFactura." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirBonificacionItemFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' The ticket counterpart of EnviarImprimirRenglonFactura. It joins and cleans the description
    ''' the same way, then cuts it to 20 characters, because SendTicketItem has no separate
    ''' extra-line fields.
    ''' </summary>
    Public Overrides Function EnviarImprimirRenglonTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String, Optional linea_extra1 As String = "", Optional linea_extra2 As String = "", Optional linea_extra3 As String = "") As Boolean
        If linea_extra1 IsNot Nothing Then
            descripcion = descripcion.Trim + " " + linea_extra1.Trim()
        End If
        If linea_extra2 IsNot Nothing Then
            descripcion = descripcion.Trim + " " + linea_extra2.Trim()
        End If
        If linea_extra3 IsNot Nothing Then
            descripcion = descripcion.Trim + " " + linea_extra3.Trim()
        End If

        ' The cut happens after the extras are joined and Ñ is replaced. "Galletitas de agua
        ' grandes" becomes "Galletitas de agua g", so extra lines past the twentieth character are
        ' lost entirely.
        descripcion = Left(Replace(descripcion, "Ñ", " ").Trim, 20)

        Dim tasa_impuesto_interno As String
        Dim impuesto_interno_moneda As String
        Dim imp_int_sin_iva As String
        Dim Quantity As String
        Dim price As String
        Dim iva_percent As String

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirRenglonTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirRenglonTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        ' The same formatting as the invoice line: three decimals for the quantity, two for the
        ' price, and the VAT percentage as a fraction with four decimals.
        Quantity = mFormat.FormatSinSeparadorDecimal(Format(cantidad, "0.000"))
        price = mFormat.FormatSinSeparadorDecimal(Format(precio, "0.00"))
        iva_percent = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        ' After EnviarAbrirTique, InvoiceLetter is "" for the ticket, so a line sent in that state
        ' goes through the second branch.
        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            If porcentaje_impuesto_interno <> 0 Then
                Dim precio_sin_iva As Decimal = precio / (precio * (1 + porcentaje_impuesto_interno / 100))
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(precio_sin_iva, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        Else
            'Primero recalculo el impuesto interno
            'a un valor de la alícuota que da el importe exacto del impuesto interno.
            If porcentaje_impuesto_interno <> 0 Then
                Dim impuesto_total As Decimal = (((precio / (1 + porcentaje_iva / 100 + 1 + porcentaje_impuesto_interno / 100)) * porcentaje_iva) / 100)
                Dim impuesto_total_alicuota As Decimal = impuesto_total / precio
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(impuesto_total_alicuota, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        End If


        Do
            ' The ticket item takes the rate and the fixed internal-tax amount as its last two
            ' fields. No Try surrounds this send, so a driver exception reaches the caller.
            oEpson.SendTicketItem(descripcion, Quantity, price, iva_percent, "M", "1", tasa_impuesto_interno, imp_int_sin_iva)
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonTique." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirRenglonTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Sends a returned item on an invoice with item type "m". The description only has Ñ replaced:
    ''' it is neither trimmed nor cut, and no extra lines are joined.
    ''' </summary>
    Public Overrides Function EnviarImprimirDevolucionItemFactura(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String) As Boolean
        descripcion = Replace(descripcion, "Ñ", " ")

        Dim tasa_impuesto_interno As String
        Dim impuesto_interno_moneda As String
        Dim imp_int_sin_iva As String
        Dim Quantity As String
        Dim price As String
        Dim iva_percent As String

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirDevolucionItemFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirDevolucionItemFactura", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        ' The quantity keeps its sign here, unlike the discount methods that send its absolute
        ' value.
        Quantity = mFormat.FormatSinSeparadorDecimal(Format(cantidad, "0.000"))
        price = mFormat.FormatSinSeparadorDecimal(Format(precio, "0.00"))
        iva_percent = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            If porcentaje_impuesto_interno <> 0 Then
                Dim precio_sin_iva As Decimal = precio / (precio * (1 + porcentaje_impuesto_interno / 100))
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(precio_sin_iva, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        Else
            'Primero recalculo el impuesto interno
            'a un valor de la alícuota que da el importe exacto del impuesto interno.
            If porcentaje_impuesto_interno <> 0 Then
                Dim impuesto_total As Decimal = (((precio / (1 + porcentaje_iva / 100 + 1 + porcentaje_impuesto_interno / 100)) * porcentaje_iva) / 100)
                Dim impuesto_total_alicuota As Decimal = impuesto_total / precio
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(impuesto_total_alicuota, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        End If
        Do
            Try
                ' A lowercase "m" marks this line, where the normal item line sends "M".
                ' Extra-line fields are empty, and the fixed internal-tax amount is sent as the
                ' last field.
                oEpson.SendInvoiceItem(descripcion, Quantity, price, iva_percent, "m", "1", tasa_impuesto_interno, "", "", "", "0", imp_int_sin_iva)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al intentar devolución de item.", "EnviarImprimirDevolucionItemFactura", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirDevolucionItemFactura." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirDevolucionItemFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Sends a returned item on a ticket with type "m". The description is not cut to 20
    ''' characters, unlike EnviarImprimirRenglonTique, so its length is left to the driver.
    ''' </summary>
    Public Overrides Function EnviarImprimirDevolucionItemTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, impuesto_interno As Decimal, codigo_producto As String) As Boolean
        descripcion = Replace(descripcion, "Ñ", " ")


        Dim tasa_impuesto_interno As String
        Dim impuesto_interno_moneda As String
        Dim imp_int_sin_iva As String
        Dim Quantity As String
        Dim price As String
        Dim iva_percent As String

        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirDevolucionItemTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirDevolucionItemTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Quantity = mFormat.FormatSinSeparadorDecimal(Format(cantidad, "0.000"))
        price = mFormat.FormatSinSeparadorDecimal(Format(precio, "0.00"))
        iva_percent = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            If porcentaje_impuesto_interno <> 0 Then
                Dim precio_sin_iva As Decimal = precio / (precio * (1 + porcentaje_impuesto_interno / 100))
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(precio_sin_iva, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        Else
            'Primero recalculo el impuesto interno
            'a un valor de la alícuota que da el importe exacto del impuesto interno.
            If porcentaje_impuesto_interno <> 0 Then
                Dim impuesto_total As Decimal = (((precio / (1 + porcentaje_iva / 100 + 1 + porcentaje_impuesto_interno / 100)) * porcentaje_iva) / 100)
                Dim impuesto_total_alicuota As Decimal = impuesto_total / precio
                tasa_impuesto_interno = mFormat.FormatSinSeparadorDecimal(Format(impuesto_total_alicuota, "0.00000000"))
                imp_int_sin_iva = "0"
            Else
                tasa_impuesto_interno = "0"
                imp_int_sin_iva = mFormat.FormatSinSeparadorDecimal(Format(impuesto_interno, "0.00000000"))
            End If
        End If
        Do
            Try
                ' An exception from SendTicketItem is caught and reported here, whereas
                ' EnviarImprimirRenglonTique leaves its send unguarded.
                oEpson.SendTicketItem(descripcion, Quantity, price, iva_percent, "m", "1", tasa_impuesto_interno, imp_int_sin_iva)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir renglón de devolución.", "EnviarImprimirDevolucionItemTique", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirDevolucionItemTique." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirDevolucionItemTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' The ticket counterpart of EnviarImprimirBonificacionItemFactura. It sends the absolute
    ''' quantity and picks "R" or "r" from the sign, with no fixed internal-tax amount.
    ''' </summary>
    Public Overrides Function EnviarImprimirBonificacionItemTique(descripcion As String, cantidad As Decimal, precio As Decimal, tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM, porcentaje_iva As Decimal, porcentaje_impuesto_interno As Decimal, codigo_producto As String) As Boolean
        Dim Quantity As String
        Dim price As String
        Dim iva_percent As String
        Dim tasa_impuesto As String
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirBonificacionItemTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirBonificacionItemTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Quantity = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(cantidad), "0.000"))
        price = mFormat.FormatSinSeparadorDecimal(Format(precio, "0.00"))
        iva_percent = mFormat.FormatSinSeparadorDecimal(Format(porcentaje_iva / 100, "0.0000"))

        If InvoiceLetter = "A" Or InvoiceLetter = "M" Then
            If porcentaje_impuesto_interno <> 0 Then
                Dim precio_sin_iva As Decimal = precio / (precio * (1 + porcentaje_impuesto_interno / 100))
                tasa_impuesto = mFormat.FormatSinSeparadorDecimal(Format(precio_sin_iva, "0.00000000"))
            Else
                tasa_impuesto = "0"
            End If
        Else
            'Primero recalculo el impuesto interno
            'a un valor de la alícuota que da el importe exacto del impuesto interno.
            If porcentaje_impuesto_interno <> 0 Then
                Dim impuesto_total As Decimal = (((precio / (1 + porcentaje_iva / 100 + 1 + porcentaje_impuesto_interno / 100)) * porcentaje_iva) / 100)
                Dim impuesto_total_alicuota As Decimal = impuesto_total / precio
                tasa_impuesto = mFormat.FormatSinSeparadorDecimal(Format(impuesto_total_alicuota, "0.00000000"))
            Else
                tasa_impuesto = "0"
            End If
        End If


        Do
            Try
                ' Only a strictly positive quantity gives "R"; zero and negative quantities give
                ' "r". The invoice version sends "R" for zero.
                If cantidad > 0 Then
                    oEpson.SendTicketItem(descripcion, Quantity, price, iva_percent, "R", "1", tasa_impuesto, Nothing)
                Else
                    oEpson.SendTicketItem(descripcion, Quantity, price, iva_percent, "r", "1", tasa_impuesto, Nothing)
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir descuento del ultimo tique.", "EnviarImprimirBonificacionItemTique", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirBonificacionItemTique." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirBonificacionItemTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Adds a descriptive line to the current document through SendExtraDescription. The text is
    ''' sent unchanged, and a failed status offers the same retry as the other senders.
    ''' </summary>
    Public Overrides Function EnviarImprimirDescripcionComplementaria(descripcion As String) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirDescripcionComplementaria", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirDescripcionComplementaria", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""
        Do
            Try
                oEpson.SendExtraDescription(descripcion)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir descripción complementaria.", "EnviarImprimirDescripcionComplementaria", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirDescripcionComplementaria." & vbCrLf & vbCrLf &
                                                         DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirDescripcionComplementaria",
                                                         Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
#End Region

#Region "Transportes"
    ''' <summary>
    ''' Returns True when the driver reports that no more item lines fit, which signals the caller
    ''' to run EnviarTransporteAbrir and EnviarTransporteCerrar around the page break.
    ''' </summary>
    Public Overrides Function RequiereTransporte() As Boolean
        Return Not oEpson.CanDoLineItem()
    End Function
    ''' <summary>
    ''' A control exception returns False; otherwise True is returned. The page count rises only when
    ''' the printer status after TransportOpen passes comando_ok.
    ''' </summary>
    Public Overrides Function EnviarTransporteAbrir() As Boolean
        Try
            oEpson.TransportOpen()
            If comando_ok() Then
                ' This counter was set to 1 by EnviarAbrirComprobanteFiscal and is returned by
                ' Respuesta_CerrarComprobanteFiscal_cantidad_paginas. A transport whose status
                ' fails is therefore not counted.
                _paginas += 1
            End If
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al abrir el transporte.", "EnviarTransporteAbrir", ex, Nothing)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Any exception from TransportClose is discarded and the status is not checked, so every call
    ''' returns True.
    ''' </summary>
    Public Overrides Function EnviarTransporteCerrar() As Boolean
        Try
            oEpson.TransportClose()
        Catch ex As Exception
        End Try
        Return True
    End Function

#End Region

#Region "Pagos"
    ''' <summary>
    ''' Sends a payment line on an invoice. The description is cut to parametro_longitud_medio_pago
    ''' and the amount is formatted with two decimals, so 1234.5 becomes 1234.50 before
    ''' FormatSinSeparadorDecimal.
    ''' </summary>
    Public Overrides Function EnviarImprimirPagoFactura(descripcion As String, monto As Decimal) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirPagoFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirPagoFactura", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""
        ' The amount string is built once, outside the retry loop, so every retry resends exactly
        ' the same text.
        Dim str_monto As String = mFormat.FormatSinSeparadorDecimal(Format(monto, "0.00"))

        Do
            Try
                ' The "T" flag is sent with every payment. The same SendInvoicePayment command
                ' carries discounts with "D" or "R" in EnviarDescuentoGeneralFactura and the
                ' cancel with "C" in CancelarTodo.
                oEpson.SendInvoicePayment(Left(descripcion, parametro_longitud_medio_pago), str_monto, "T")
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir pago.", "EnviarImprimirPagoFactura", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirPagoFactura." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirPagoFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True

    End Function
    ''' <summary>
    ''' The ticket counterpart of EnviarImprimirPagoFactura. It cuts the description the same way
    ''' and sends through SendTicketPayment.
    ''' </summary>
    Public Overrides Function EnviarImprimirPagoTique(descripcion As String, monto As Decimal) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarImprimirPagoTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarImprimirPagoTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""
        Dim str_monto As String = mFormat.FormatSinSeparadorDecimal(Format(monto, "0.00"))

        Do
            Try
                oEpson.SendTicketPayment(Left(descripcion, parametro_longitud_medio_pago), str_monto, "T")
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir pago en tique.", "EnviarImprimirPagoTique", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirPagoTique." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirPagoTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End If
        Loop Until comando_ok()
        Return True
    End Function
#End Region

#Region "Descuento General"
    ''' <summary>
    ''' Sends a general discount or surcharge on an invoice through the payment command. The
    ''' amount's sign picks the flag and only its absolute value is sent. The description is not
    ''' cut, unlike payment descriptions.
    ''' </summary>
    Public Overrides Function EnviarDescuentoGeneralFactura(descripcion As String, monto As Decimal) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarDescuentoGeneralFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarDescuentoGeneralFactura", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Dim str_monto As String = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(monto), "0.00"))
        Do
            Try
                ' A monto of -50 sends 50.00 with "D". A monto of 50, and also a monto of zero,
                ' sends 50.00 or 0.00 with "R".
                If monto < 0 Then
                    oEpson.SendInvoicePayment(descripcion, str_monto, "D")
                Else
                    oEpson.SendInvoicePayment(descripcion, str_monto, "R")
                End If
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al enviar descuento general.", "EnviarDescuentoGeneralFactura", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarDescuentoGeneralFactura." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarDescuentoGeneralFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If

            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' The ticket counterpart of EnviarDescuentoGeneralFactura, with the same sign rule: a negative
    ''' amount gives "D", and zero or a positive amount gives "R".
    ''' </summary>
    Public Overrides Function EnviarDescuentoGeneralTique(descripcion As String, monto As Decimal) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarDescuentoGeneraTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarDescuentoGeneraTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Dim str_monto As String = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(monto), "0.00"))

        Do
            Try
                If monto < 0 Then
                    oEpson.SendTicketPayment(descripcion, str_monto, "D")
                Else
                    oEpson.SendTicketPayment(descripcion, str_monto, "R")
                End If

            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al enviar descuento general.", "EnviarDescuentoGeneraTique", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarDescuentoGeneral." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarDescuentoGeneral", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If

        Loop Until comando_ok()
        Return True
    End Function
#End Region

#Region "Percepción general a la factura y tique del tique factura"
    ''' <summary>
    ''' Sends a perception on the open invoice. The VAT type sends flag "T" with both the amount and
    ''' the rate. Every other type sends flag "O" with an empty rate. Both amounts are sent without
    ''' their sign.
    ''' </summary>
    Public Overrides Function EnviarPercepcion(tipo As Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM, descripcion As String, ByVal base As Decimal, ByVal monto As Decimal, tasa_iva As Single) As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarPercepcion", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarPercepcion", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        ' Only TiposImpuestosENUM.IVA takes this branch; any other enum value falls to the "O"
        ' form below.
        If tipo = Fenix_Datos_GT.mTiposGeneral.TiposImpuestosENUM.IVA Then
            Dim str_monto As String
            Dim str_tasa_iva As String
            Do

                ' Both values are formatted with two decimals from their absolute value, so a rate
                ' of 10.5 becomes 10.50 and -100 becomes 100.00. They are recomputed on each pass,
                ' with the same result.
                str_monto = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(monto), "0.00"))
                str_tasa_iva = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(tasa_iva), "0.00"))
                Try
                    oEpson.SendInvoicePerception(descripcion, "T", str_monto, str_tasa_iva)
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("Error al enviar percepción.", "EnviarPercepcion", ex, Nothing)
                    Return False
                End Try
                If Not comando_ok() Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarPercepcion." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarPercepcion", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Loop Until comando_ok()


        Else
            Dim str_monto As String
            str_monto = mFormat.FormatSinSeparadorDecimal(Format(Math.Abs(monto), "0.00"))
            Do

                Try
                    ' Non-VAT perceptions send only the description and amount; the rate field is
                    ' an empty string.
                    oEpson.SendInvoicePerception(descripcion, "O", str_monto, "")
                Catch ex As Exception
                    oMessageBox.MostrarExepcion("Error al enviar percepción.", "EnviarPercepcion", ex, Nothing)
                    Return False
                End Try
                If Not comando_ok() Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarPercepcion." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarPercepcion", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Loop Until comando_ok()
        End If

        Return True
    End Function
#End Region

#Region "Subtotales"
    ''' <summary>
    ''' Asks for the invoice subtotal once, with no retry loop. A failed status shows an error
    ''' through Module1.MostrarError and returns False. On success, the totals are read by the
    ''' Respuesta_SubtotalComprobanteFiscal methods.
    ''' </summary>
    Public Overrides Function EnviarSubtotalFactura() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarSubtotalFactura", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarSubtotalFactura", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Try
            ' The "N" and "XXXXXX" arguments are fixed. The totals come back in answer fields 5
            ' and 6, which must be read before the next command.
            oEpson.GetInvoiceSubtotal("N", "XXXXXX")
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al solicitar subtotal.", "EnviarSubtotalFactura", ex, Nothing)
            Return False
        End Try

        If Not comando_ok() Then
            Module1.MostrarError("Error en impresora fiscal al EnviarSubtotalFactura." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarSubtotalFactura", "", Nothing)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The ticket counterpart of EnviarSubtotalFactura: one attempt, an error dialog on failure,
    ''' and the results in the same answer fields.
    ''' </summary>
    Public Overrides Function EnviarSubtotalTique() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarSubtotalTique", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarSubtotalTique", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Try
            oEpson.GetTicketSubtotal("N", "XXXXXX")
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al solicitar subtotal.", "EnviarSubtotalTique", ex, Nothing)
            Return False
        End Try

        If Not comando_ok() Then
            Module1.MostrarError("Error en impresora fiscal al EnviarSubtotalTique." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarSubtotalTique", "", Nothing)
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region "Cierre de comprobantes"
    ''' <summary>
    ''' Closes the current fiscal document. A Tique type uses CloseTicket and every other type uses
    ''' CloseInvoice. Neither call is inside a Try, so driver exceptions reach the caller. After a
    ''' successful close, the Respuesta_CerrarComprobanteFiscal methods read the number and CAI.
    ''' </summary>
    Public Overrides Function EnviarCerrarComprobanteFiscal() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarCerrarComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarComprobanteFiscal", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        If Not tipo_comprobante = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique Then
            Do
                ' Type and letter are recomputed from the current comprobante type, so it must
                ' still match the one used at opening. "TOTAL" is the fixed closing label.
                oEpson.CloseInvoice(InvoiceType, InvoiceLetter, "TOTAL")
                If Not comando_ok() Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarCerrarComprobanteFiscal." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarCerrarComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Loop Until comando_ok()
        Else
            Do
                oEpson.CloseTicket()
                If Not comando_ok() Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarCerrarComprobanteFiscal." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarCerrarComprobanteFiscal", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Loop Until comando_ok()
        End If

        Return True
    End Function
    ''' <summary>
    ''' Closes a credit note with CloseInvoice, using the same type and letter derivation as the
    ''' opening. Unlike the general close, it catches driver exceptions and returns False.
    ''' </summary>
    Public Overrides Function EnviarCerrarDNFHNotaCredito() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarCerrarDNFHNotaCredito", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarCerrarDNFHNotaCredito", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            Try
                oEpson.CloseInvoice(InvoiceType, InvoiceLetter, "TOTAL")
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al cerrar la nota de crédito.", "EnviarCerrarDNFHNotaCredito", ex, Nothing)
                Return False
            End Try

            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarCerrarDNFHNotaCredito." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarCerrarDNFHNotaCredito", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
#End Region

#Region "Remito X"
    ''' <summary>
    ''' Opens an X delivery note with the fixed type "E" and letter "X" instead of the derived ones.
    ''' Both reference slots are empty, and the send has no Try.
    ''' </summary>
    Public Overrides Function EnviarAbrirDNFHRemitoX() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "EnviarAbrirDNFHRemitoX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "EnviarAbrirDNFHRemitoX", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            oEpson.OpenInvoice("E", "C", "X", copias.ToString, "P", "12", IVA_Seller, IVA_Buyer, Nombre, "", BuyerDocumentType, numero_documento, "N", Left(direccion1, parametro_longitud_domicilio), Left(direccion2, parametro_longitud_domicilio), Left(direccion3, parametro_longitud_domicilio), "", "", "C")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirDNFHRemitoX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarAbrirDNFHRemitoX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Sends one delivery-note line carrying only the description and the quantity with three
    ''' decimals. Price and tax fields are empty. Because this is a Sub, giving up on a retry
    ''' returns silently, and the caller cannot tell that the line was not printed.
    ''' </summary>
    Public Overrides Sub EnviarImprimirRenglonRemitoX(Descripcion As String, cantidad As Double)
        Dim Quantity As String = mFormat.FormatSinSeparadorDecimal(Format(cantidad, "0.000"))
        Do
            oEpson.SendInvoiceItem(Descripcion, Quantity, "", "", "M", "", "", "", "", "", "", "")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonRemitoX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirRenglonRemitoX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    ''' <summary>
    ''' Sends the same cancel that CancelarTodo tries first, but with no status check and no Try, so
    ''' exceptions reach the caller.
    ''' </summary>
    Public Overrides Sub EnviarCancelarRemitoX()
        oEpson.SendInvoicePayment("x", "000", "C")
    End Sub
    ''' <summary>
    ''' Closes the X delivery note with the fixed "E" and "X" and an empty label. The new number is
    ''' then read by Respuesta_CerrarRemitoX_numero_comprobante.
    ''' </summary>
    Public Overrides Sub EnviarCerrarRemitoX()
        Do
            oEpson.CloseInvoice("E", "X", "")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarCerrarRemitoX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarCerrarRemitoX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    ''' <summary>
    ''' Sends Status("A") and parses answer field 13 when both status words are present. If either
    ''' is empty, Err.Raise throws, so callers get an exception rather than the -1 that follows.
    ''' </summary>
    Public Overrides Function EnviarUltimoNumeroRemitoX() As Integer
        oEpson.Status("A")
        If oEpson.FiscalStatus <> "" And oEpson.PrinterStatus <> "" Then
            Return Integer.Parse(oEpson.AnswerField_13)
        Else
            Err.Raise(-1, "ClassEpson", "Error en impresora fiscal al enviar Status(A). La respuesta fue inadecuada. Los campos de estados están vacíos.")
            Return -1
        End If
    End Function
#End Region

#Region "Recibo X"
    ''' <summary>
    ''' Opens an X receipt with type "L". The receipt number is the first reference, zero-padded to
    ''' eight digits, so 123 becomes "00000123".
    ''' </summary>
    Public Overrides Sub EnviarAbrirReciboX(numero As Integer)
        Do
            oEpson.OpenInvoice("L", "C", "X", copias.ToString, "P", "12", IVA_Seller, IVA_Buyer, Nombre, "", BuyerDocumentType, numero_documento, "N", Left(direccion1, parametro_longitud_domicilio), Left(direccion2, parametro_longitud_domicilio), Left(direccion3, parametro_longitud_domicilio), Format(numero, "00000000"), "", "C")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarAbrirReciboX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarAbrirReciboX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    ''' <summary>
    ''' Concept lines and value lines send identical fixed quantity, rate and type fields; the two
    ''' methods differ only in their error text. The importe uses two decimals, so 500 becomes
    ''' 500.00.
    ''' </summary>
    Public Overrides Sub EnviarImprimirRenglonConceptosReciboX(Descripcion As String, importe As Decimal)
        Dim price As String = mFormat.FormatSinSeparadorDecimal(Format(importe, "0.00"))
        Do
            oEpson.SendInvoiceItem(Descripcion, "1000", price, "21", "M", "0", "0", "", "", "", "0", "0")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonConceptosReciboX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirRenglonConceptosReciboX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    Public Overrides Sub EnviarImprimirRenglonValoresReciboX(Descripcion As String, importe As Decimal)
        Dim price As String = mFormat.FormatSinSeparadorDecimal(Format(importe, "0.00"))
        Do
            oEpson.SendInvoiceItem(Descripcion, "1000", price, "21", "M", "0", "0", "", "", "", "0", "0")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarImprimirRenglonValoresReciboX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarImprimirRenglonValoresReciboX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    ''' <summary>
    ''' Same unchecked cancel send as EnviarCancelarRemitoX; exceptions go to the caller.
    ''' </summary>
    Public Overrides Sub EnviarCancelarReciboX()
        oEpson.SendInvoicePayment("x", "000", "C")
    End Sub
    ''' <summary>
    ''' Closes the X receipt with the fixed "L" and "X". As a Sub, giving up on a retry returns
    ''' without telling the caller.
    ''' </summary>
    Public Overrides Sub EnviarCerrarReciboX()
        Do
            oEpson.CloseInvoice("L", "X", "")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al EnviarCerrarReciboX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "EnviarCerrarReciboX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    ''' <summary>
    ''' Same guarded Status("A") read as EnviarUltimoNumeroRemitoX, but it parses answer field 10.
    ''' </summary>
    Public Overrides Function EnviarUltimoNumeroReciboX() As Integer
        oEpson.Status("A")
        If oEpson.FiscalStatus <> "" And oEpson.PrinterStatus <> "" Then
            Return Integer.Parse(oEpson.AnswerField_10)
        Else
            Err.Raise(-1, "ClassEpson", "Error en impresora fiscal al enviar Status(A). La respuesta fue inadecuada. Los campos de estados están vacíos.")
            Return -1
        End If
    End Function
#End Region

#Region "Respuestas"
    ''' <summary>
    ''' The answer readers parse whatever the driver holds at the time of the call, so each belongs
    ''' right after its matching command. Integer.Parse throws on an empty or non-numeric field.
    ''' </summary>
    Public Overrides Function Respuesta_AbrirComprobanteFiscal_numero_comprobante() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    Public Overrides Function Respuesta_AbrirDNFH_numero_comprobante() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    ''' <summary>
    ''' Removes every hyphen from answer field 4. InStr is 1-based, so for "12-34" the position is
    ''' 3, the text before it is "12" and the text after it is "34", giving "1234". A value of
    ''' Nothing makes InStr return 0, so Nothing comes back unchanged.
    ''' </summary>
    Public Overrides Function Respuesta_CerrarComprobanteFiscal_cai() As String
        Dim cai As String = oEpson.AnswerField_4
        Dim posicion As Integer
        Do While InStr(cai, "-") <> 0
            posicion = InStr(cai, "-")
            cai = cai.Substring(0, posicion - 1) & cai.Substring(posicion, cai.Length - posicion)
        Loop
        Return cai
    End Function
    Public Overrides Function Respuesta_CerrarComprobanteFiscal_numero_comprobante() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    ''' <summary>
    ''' Returns the count kept by EnviarAbrirComprobanteFiscal and EnviarTransporteAbrir; it is not
    ''' read from the printer.
    ''' </summary>
    Public Overrides Function Respuesta_CerrarComprobanteFiscal_cantidad_paginas() As Integer
        Return _paginas
    End Function
    Public Overrides Function Respuesta_CerrarDNFH_numero_comprobante() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    Public Overrides Function Respuesta_CerrarRemitoX_numero_comprobante() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    Public Overrides Function Respuesta_CierreX_Numero() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    Public Overrides Function RespuestaCierreZ_Numero() As Integer
        Return Integer.Parse(oEpson.AnswerField_3)
    End Function
    ''' <summary>
    ''' VB string comparison treats Nothing as equal to "", so both an empty field and a missing
    ''' field return 0 instead of reaching Integer.Parse.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_df_bc() As Integer
        If oEpson.AnswerField_9 <> "" Then
            Return Integer.Parse(oEpson.AnswerField_9)
        Else
            Return 0
        End If
    End Function
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_df_a() As Integer
        If oEpson.AnswerField_13 <> "" Then
            Return Integer.Parse(oEpson.AnswerField_13)
        Else
            Return 0
        End If
    End Function
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_nc_bc() As Integer
        If oEpson.AnswerField_15 <> "" Then
            Return Integer.Parse(oEpson.AnswerField_15)
        Else
            Return 0
        End If
    End Function
    Public Overrides Function Respuesta_CierreZ_Ultimo_numero_nc_a() As Integer
        If oEpson.AnswerField_14 <> "" Then
            Return Integer.Parse(oEpson.AnswerField_14)
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Unlike the last-number readers above, these counts are not guarded, so an empty field makes
    ''' Integer.Parse throw.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Cantidad_df_bc() As Integer
        Return Integer.Parse(oEpson.AnswerField_7)
    End Function
    Public Overrides Function Respuesta_CierreZ_Cantidad_df_a() As Integer
        Return Integer.Parse(oEpson.AnswerField_8)
    End Function
    ''' <summary>
    ''' The credit-note counts and the internal-tax totals in this group are constant zeros and do
    ''' not read the printer at all.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Cantidad_nc_bc() As Integer
        Return 0
    End Function
    Public Overrides Function Respuesta_CierreZ_Cantidad_nc_a() As Integer
        Return 0
    End Function
    ''' <summary>
    ''' Amounts arrive as integers in hundredths, so "150000" becomes 1500.00. A missing or empty
    ''' field makes Decimal.Parse throw.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_facturado_df() As Decimal
        Return Decimal.Parse(oEpson.AnswerField_10) / 100
    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_iva_df() As Decimal
        Return Decimal.Parse(oEpson.AnswerField_11) / 100
    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_impuestos_internos_df() As Decimal
        Return 0
    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_percepciones_df() As Decimal
        Return Decimal.Parse(oEpson.AnswerField_12) / 100
    End Function
    ''' <summary>
    ''' Only Nothing is guarded here and returns 0; an empty string would still reach Decimal.Parse
    ''' and throw.
    ''' </summary>
    Public Overrides Function Respuesta_CierreZ_Importe_total_facturado_nc() As Decimal
        If oEpson.AnswerField_17 IsNot Nothing Then
            Return Decimal.Parse(oEpson.AnswerField_17) / 100
        Else
            Return 0
        End If
    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_iva_nc() As Decimal
        If oEpson.AnswerField_18 IsNot Nothing Then
            Return Decimal.Parse(oEpson.AnswerField_18) / 100
        Else
            Return 0
        End If
    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_impuestos_internos_nc() As Decimal
        Return 0
    End Function
    Public Overrides Function Respuesta_CierreZ_Importe_total_percepciones_nc() As Decimal
        Return 0
    End Function
    ''' <summary>
    ''' Reads the subtotal left by EnviarSubtotalFactura or EnviarSubtotalTique, in hundredths, so
    ''' "12345" becomes 123.45. Answer field 6 is read the same way for the VAT total.
    ''' </summary>
    Public Overrides Function Respuesta_SubtotalComprobanteFiscal_total_factura() As Decimal
        Return Decimal.Parse(oEpson.AnswerField_5) / 100
    End Function
    Public Overrides Function Respuesta_SubtotalComprobanteFiscal_total_iva() As Decimal
        Return Decimal.Parse(oEpson.AnswerField_6) / 100
    End Function
#End Region

#Region "Ultimos numeros"
    ''' <summary>
    ''' Each of these sends its own Status("A") and parses one answer field, with no check for empty
    ''' status words, unlike the X variants. An empty field makes Integer.Parse throw.
    ''' </summary>
    Public Overrides Function EnviarUltimoNumeroComprobanteA() As Integer
        oEpson.Status("A")
        Return Integer.Parse(oEpson.AnswerField_7)
    End Function
    Public Overrides Function EnviarUltimoNumeroNotaCreditoA() As Integer
        oEpson.Status("A")
        Return Integer.Parse(oEpson.AnswerField_11)
    End Function
    Public Overrides Function EnviarUltimoNumeroComprobanteBC() As Integer
        oEpson.Status("A")
        Return Integer.Parse(oEpson.AnswerField_5)
    End Function
    Public Overrides Function EnviarUltimoNumeroNotaCreditoBC() As Integer
        oEpson.Status("A")
        Return Integer.Parse(oEpson.AnswerField_12)
    End Function
#End Region

#Region "Cierres"
    ''' <summary>
    ''' Prints the Z closing with CloseJournal("Z"), after a clean status and with retries. After
    ''' success, the Respuesta_CierreZ readers parse the report fields from the same answer.
    ''' </summary>
    Public Overrides Function CierreZ() As Boolean
        Do
            Try
                EnviarSolicitudDeEstado()
                If DescripcionEstado() <> "" Then
                    If oMessageBox.MostrarErrorReintentoSiNo(DescripcionEstado(), "CierreZ", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                        Return False
                    End If
                End If
            Catch exception As System.Exception
                oMessageBox.MostrarExepcion("Error de solicitud de estado.", "CierreZ", exception, Nothing)
                Return False
            End Try
        Loop Until DescripcionEstado() = ""

        Do
            Try
                oEpson.CloseJournal("Z", Nothing)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al imprimir Cierre Z.", "CierreZ", ex, Nothing)
                Return False
            End Try
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al CierreZ." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "CierreZ", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return False
                End If
            End If
        Loop Until comando_ok()
        Return True
    End Function
    ''' <summary>
    ''' Prints the X report with "X" and "P". This method has no pre-check loop and no Try, and as a
    ''' Sub it returns silently when the user gives up.
    ''' </summary>
    Public Overrides Sub CierreX()
        Do
            oEpson.CloseJournal("X", "P")
            If Not comando_ok() Then
                If oMessageBox.MostrarErrorReintentoSiNo("Error en impresora fiscal al CierreX." & vbCrLf & vbCrLf & DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus), "CierreX", Windows.Forms.MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    Return
                End If
            End If
        Loop Until comando_ok()
    End Sub
    ''' <summary>
    ''' Returns False in every case; the printer is not asked.
    ''' </summary>
    Public Overrides Function EnviarUltimoComprobanteFueCancelado() As Boolean
        Return False
    End Function
#End Region

    ''' <summary>
    ''' Maps the comprobante type to the one-letter document code for OpenInvoice and CloseInvoice.
    ''' Tique maps to "T". The long last case list assigns nothing, so those types return "", the
    ''' same as Case Else.
    ''' </summary>
    Private ReadOnly Property InvoiceType() As String
        Get
            Dim ResultType As String = ""

            Select Case tipo_comprobante
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaA, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaB, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaC
                    ResultType = "F"
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCredito_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCredito_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCredito_C
                    ResultType = "N"
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebito_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebito_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebito_C
                    ResultType = "D"
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_M, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.OrdenDePedido, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.OrdenDeEntrega
                    ResultType = "M"
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Recibo_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Recibo_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Recibo_X, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Tique
                    ResultType = "T"
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboAnulacion_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboAnulacion_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboDeFacturaAnulada_X
                    ResultType = "D"
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_X, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_B,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.PreTique, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Presupuesto, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ValeDeTarjeta_X,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ValeEntrega, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Acuse_X, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboDeSenia_X,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaWSA, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaWSB, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NCWSA, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NCWSB
                Case Else
                    Return ""
            End Select

            Return ResultType
        End Get
    End Property
    ''' <summary>
    ''' Reads the field _tipo_comprobante, not the tipo_comprobante property used by InvoiceType,
    ''' and yields only "A", "B", "C" or "". Remito_M counts as A, OrdenDePedido as B and
    ''' OrdenDeEntrega as C, and any type not listed, Tique included, gives "".
    ''' </summary>
    Private ReadOnly Property InvoiceLetter() As String
        Get
            Dim ResultLetter As String = ""

            Select Case _tipo_comprobante
                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaA, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCredito_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebito_A,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Recibo_A, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboAnulacion_A,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_M
                    ResultLetter = "A"

                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.TiqueFacturaB, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCredito_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebito_B,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Recibo_B, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboAnulacion_B,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.OrdenDePedido
                    ResultLetter = "B"

                Case Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaC, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaCredito_C, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.NotaDebito_C,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Remito_X, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboDeSenia_X, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.Recibo_X,
                    Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.ReciboDeFacturaAnulada_X, Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.OrdenDeEntrega
                    ResultLetter = "C"
            End Select

            Return ResultLetter

        End Get
    End Property

    ''' <summary>
    ''' Maps the seller's VAT condition from the constructor to the one-letter code. Any enum value
    ''' outside the five listed gives "".
    ''' </summary>
    Private ReadOnly Property IVA_Seller As String
        Get
            Dim ResultFacIva As String = ""

            Select Case _condicion_iva_vendedor
                Case TIPOS.TiposIFCondicionIvaEmpresasEnum.Inscripto
                    ResultFacIva = "I"
                Case TIPOS.TiposIFCondicionIvaEmpresasEnum.ResponsableNoInscripto
                    ResultFacIva = "R"
                Case TIPOS.TiposIFCondicionIvaEmpresasEnum.NoResponsable
                    ResultFacIva = "N"
                Case TIPOS.TiposIFCondicionIvaEmpresasEnum.Exento
                    ResultFacIva = "E"
                Case TIPOS.TiposIFCondicionIvaEmpresasEnum.Monotributo
                    ResultFacIva = "M"
            End Select

            Return ResultFacIva
        End Get
    End Property

    ''' <summary>
    ''' Maps the buyer's numeric VAT condition code kept by the base class to a one-letter code.
    ''' Only the seven listed codes are mapped; any other gives "".
    ''' </summary>
    Private ReadOnly Property IVA_Buyer As String
        Get
            Dim ResultFacIva As String = ""

            Select Case _condicion_iva_comprador
                Case 1
                    ResultFacIva = "I"
                Case 2
                    ResultFacIva = "M"
                Case 5
                    ResultFacIva = "F"
                Case 4
                    ResultFacIva = "N"
                Case 3
                    ResultFacIva = "E"
                Case 12
                    ResultFacIva = "S"
                Case 13
                    ResultFacIva = "R"
            End Select

            Return ResultFacIva
        End Get
    End Property

    Public Overrides Property numero_documento As String
        Get
            ' Pads on the left with zeros and cuts to 11. Example: "12345678" becomes
            ' "00012345678". A longer value loses its tail, and Nothing becomes eleven zeros.
            Return Left(If(MyBase.numero_documento, "").PadLeft(11, "0"c), 11)
        End Get
        Set(ByVal value As String)
            ' Stores the value as given. The padding and cut to 11 characters happen only when the
            ' property is read.
            MyBase.numero_documento = value
        End Set
    End Property

    ''' <summary>
    ''' Turns the numeric document type into the text name passed to OpenInvoice. Codes 1, 2 and 3
    ''' have fixed names; any other code uses its name in TiposIFDocumentoEnum.
    ''' </summary>
    Private ReadOnly Property BuyerDocumentType As String
        Get
            Dim ResultFacDoc As String = ""

            Select Case tipo_documento
                Case 3
                    ResultFacDoc = "DNI"
                Case 1
                    ResultFacDoc = "CUIT"
                Case 2
                    ResultFacDoc = "CUIL"
                Case Else
                    ' Enum.ToString gives the member name for a defined value and the plain digits
                    ' for an undefined one, so an unknown code is sent as its number.
                    ResultFacDoc = CType(tipo_documento, TIPOS.TiposIFDocumentoEnum).ToString
            End Select


            Return ResultFacDoc
        End Get
    End Property

    ''' <summary>
    ''' Decodes the status words left by the last command. Every pre-check loop treats an empty
    ''' result as ready to send.
    ''' </summary>
    Public Overrides Function DescripcionEstado() As String
        Return DescripcionErrores(oEpson.PrinterStatus, oEpson.FiscalStatus)
    End Function
    ''' <summary>
    ''' Builds a readable list of the set status bits, one line per known bit, followed by both raw
    ''' words. It returns "" when no listed bit is set, and a fixed message when both words are
    ''' empty.
    ''' </summary>
    Private Function DescripcionErrores(ByVal PrinterStatus As String, ByVal FiscalStatus As String) As String
        'Recibe el printerStatus y el fiscalStatus (que son dos strings en hexa) y los interpreta para formar la
        'descripcion de todos los errores.
        Dim Devolver As String = ""
        ' Only the case where both words are empty is handled here. If just one word is empty,
        ' Integer.Parse below throws FormatException.
        If FiscalStatus = "" And PrinterStatus = "" Then Return "La impresora no responde adecuadamente. Es probable que no se haya podido establecer conexión con el dispositivo."

        Dim aStr_estado_impresora(15) As String
        Dim aStr_estado_fiscal(15) As String

        'cargo el vector de estados de la impresora.
        Dim estado_impresora As Integer = Integer.Parse(PrinterStatus, System.Globalization.NumberStyles.HexNumber)
        Dim estado_fiscal As Integer = Integer.Parse(FiscalStatus, System.Globalization.NumberStyles.HexNumber)

        aStr_estado_impresora(0) = ""
        aStr_estado_impresora(1) = ""
        aStr_estado_impresora(2) = "Error de Impresora"
        aStr_estado_impresora(3) = "Impresora fuera de línea"
        aStr_estado_impresora(4) = ""
        aStr_estado_impresora(5) = ""
        aStr_estado_impresora(6) = ""
        aStr_estado_impresora(7) = ""
        aStr_estado_impresora(8) = ""
        aStr_estado_impresora(9) = ""
        aStr_estado_impresora(10) = ""
        aStr_estado_impresora(11) = ""
        aStr_estado_impresora(12) = ""
        aStr_estado_impresora(13) = ""
        aStr_estado_impresora(14) = "Impresora sin papel"
        aStr_estado_impresora(15) = "Error en impresora fiscal"

        aStr_estado_fiscal(0) = "Error en chequeo de memoria fiscal"
        aStr_estado_fiscal(1) = "Error en chequeo de la memoria de trabajo"
        aStr_estado_fiscal(2) = ""
        aStr_estado_fiscal(3) = "Comando desconocido"
        aStr_estado_fiscal(4) = "Datos no validos en un campo"
        aStr_estado_fiscal(5) = "Comando no valido para el estado fiscal actual"
        aStr_estado_fiscal(6) = "Desborde del total"
        aStr_estado_fiscal(7) = "Memoria fiscal llena"
        aStr_estado_fiscal(8) = ""
        aStr_estado_fiscal(9) = ""
        aStr_estado_fiscal(10) = ""
        aStr_estado_fiscal(11) = ""
        aStr_estado_fiscal(12) = ""
        aStr_estado_fiscal(13) = ""
        aStr_estado_fiscal(14) = ""
        aStr_estado_fiscal(15) = "Error en controlador fiscal"

        ' posicion doubles from 1 up to 16384, testing bits 0 to 14 of each word. A printer word
        ' of "0008" sets bit 3 and adds "Impresora fuera de línea". A fiscal word of "0010" sets
        ' bit 4 and adds "Datos no validos en un campo".
        Dim posicion As Integer = 1
        For i = 0 To 14
            ' The And of two Integers is converted to Boolean, so any nonzero result counts as
            ' set. A set bit whose text is empty adds nothing.
            If (estado_impresora And (posicion)) Then
                If aStr_estado_impresora(i) <> "" Then Devolver += "Estado impresor: " & aStr_estado_impresora(i) & vbNewLine
            End If
            posicion *= 2
        Next

        posicion = 1
        For i = 0 To 14
            If (estado_fiscal And (posicion)) Then
                If aStr_estado_fiscal(i) <> "" Then Devolver += "Estado fiscal: " & aStr_estado_fiscal(i) & vbNewLine
            End If
            posicion *= 2
        Next

        ' The raw words are appended only when at least one text was found, so a status with only
        ' unlisted bits still yields "" and passes the pre-check.
        If Devolver <> "" Then Devolver += vbNewLine & "Estado Fiscal: " & FiscalStatus & vbNewLine & "Estado Impresora: " & PrinterStatus & vbNewLine
        Return Devolver
    End Function
    ''' <summary>
    ''' Decides from the last command's status whether that command took effect. It returns False on
    ''' an empty fiscal word or on any checked bit, and True otherwise.
    ''' </summary>
    Public Overrides Function comando_ok() As Boolean
        'Interpreta si la impresora está en condiciones de recibir un comando de impresión
        'Es decir, si no presenta un error de impresión que requiera intervención humana.
        Dim fiscal_status As Integer
        Dim printer_status As Integer

        ' An empty fiscal word means no usable answer, so every retry loop treats the command as
        ' failed.
        If oEpson.FiscalStatus = "" Then Return False
        fiscal_status = Integer.Parse(oEpson.FiscalStatus, System.Globalization.NumberStyles.HexNumber)

        Dim Estado_Impresora_Error_impresora_mask As Integer = 0
        Dim Estado_Impresora_Error_mecanico_no_recuperable_mask As Integer = 2
        Dim Estado_Impresora_Error_de_impresora_mask As Integer = 4
        Dim Estado_Impresora_Impresora_fuera_de_linea_mask As Integer = 8
        Dim Estado_Impresora_Error_en_el_guillotinador_mask As Integer = 16
        Dim Estado_Impresora_Presentador_de_documento_lleno_mask As Integer = 32
        Dim Estado_Impresora_Presentador_de_documento_vacio_mask As Integer = 64
        Dim Estado_Impresora_Firma_digital_mal_configurada As Integer = 128
        Dim Estado_Impresora_Impresora_sin_papel_mask As Integer = 16384
        Dim Estado_Impresora_Tapa_abierta_mask As Integer = 32768

        ' In the fiscal word, bits with values 2, 8, 16, 32, 64 and 128 reject the command. Bit 0
        ' is not checked, so a fiscal word of "0001" passes here even though DescripcionEstado
        ' reports a memory-check error, which then stops the next method's pre-check.
        If (fiscal_status And Estado_Impresora_Error_impresora_mask) Or
           (fiscal_status And Estado_Impresora_Error_mecanico_no_recuperable_mask) Or
           (fiscal_status And Estado_Impresora_Impresora_fuera_de_linea_mask) Or
           (fiscal_status And Estado_Impresora_Error_en_el_guillotinador_mask) Or
           (fiscal_status And Estado_Impresora_Presentador_de_documento_lleno_mask) Or
           (fiscal_status And Estado_Impresora_Presentador_de_documento_vacio_mask) Or
           (fiscal_status And Estado_Impresora_Firma_digital_mal_configurada) Then Return False

        ' The printer word is parsed only after the fiscal checks pass. If it is empty or not
        ' hexadecimal, Integer.Parse throws, and most retry loops do not catch that.
        printer_status = Integer.Parse(oEpson.PrinterStatus, System.Globalization.NumberStyles.HexNumber)
        ' In the printer word, the values 4, 8 and 16384 reject the command. A word of "4000" has
        ' value 16384 and makes the command count as failed.
        If (printer_status And Estado_Impresora_Error_de_impresora_mask) Or
           (printer_status And Estado_Impresora_Impresora_fuera_de_linea_mask) Or
           (printer_status And Estado_Impresora_Impresora_sin_papel_mask) Then Return False
        Return True

    End Function
End Class
