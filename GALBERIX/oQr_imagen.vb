''' <summary>
''' The QR data of an electronic voucher: CadenaQr gives the JSON text with the voucher's fields
''' (version, date, issuer CUIT, point of sale, voucher type and number, total, currency and rate,
''' receiver's document, authorisation type and code); the printers encode its Base64 in the QR.
''' ImagePath writes that QR to an image file for the report and gives the file's path.
''' </summary>
Public Class oQr_imagen

    Private Shared Function SoloDigitos(ByVal texto As String) As String
        Dim s As New System.Text.StringBuilder
        For Each c As Char In If(texto, "")
            If Char.IsDigit(c) Then s.Append(c)
        Next
        Return If(s.Length = 0, "0", s.ToString)
    End Function

    Public Shared Function CadenaQr(ByVal version As Integer, ByVal fecha As Date, ByVal cuit As String, ByVal punto_venta As Integer, ByVal tipo_comprobante As Integer,
                                    ByVal numero_comprobante As Long, ByVal importe As Decimal, ByVal moneda As String, ByVal cotizacion As Decimal,
                                    ByVal tipo_documento_receptor As Integer, ByVal numero_documento_receptor As String, ByVal tipo_codigo_autorizacion As String,
                                    ByVal codigo_autorizacion As String) As String
        Dim inv = System.Globalization.CultureInfo.InvariantCulture
        Return "{""ver"":" & version.ToString(inv) &
               ",""fecha"":""" & fecha.ToString("yyyy-MM-dd", inv) & """" &
               ",""cuit"":" & SoloDigitos(cuit) &
               ",""ptoVta"":" & punto_venta.ToString(inv) &
               ",""tipoCmp"":" & tipo_comprobante.ToString(inv) &
               ",""nroCmp"":" & numero_comprobante.ToString(inv) &
               ",""importe"":" & importe.ToString("0.00", inv) &
               ",""moneda"":""" & moneda & """" &
               ",""ctz"":" & cotizacion.ToString("0.######", inv) &
               ",""tipoDocRec"":" & tipo_documento_receptor.ToString(inv) &
               ",""nroDocRec"":" & SoloDigitos(numero_documento_receptor) &
               ",""tipoCodAut"":""" & tipo_codigo_autorizacion & """" &
               ",""codAut"":" & SoloDigitos(codigo_autorizacion) & "}"
    End Function

    Public Shared Function ImagePath(ByVal version As Integer, ByVal fecha As Date, ByVal cuit As String, ByVal punto_venta As Integer, ByVal tipo_comprobante As Integer,
                                     ByVal numero_comprobante As Long, ByVal importe As Decimal, ByVal moneda As String, ByVal cotizacion As Decimal,
                                     ByVal tipo_documento_receptor As Integer, ByVal numero_documento_receptor As String, ByVal tipo_codigo_autorizacion As String,
                                     ByVal codigo_autorizacion As String) As String
        Dim cadena As String = CadenaQr(version, fecha, cuit, punto_venta, tipo_comprobante, numero_comprobante, importe, moneda, cotizacion,
                                        tipo_documento_receptor, numero_documento_receptor, tipo_codigo_autorizacion, codigo_autorizacion)
        ' Encoded as the roll printers encode it: the Base64 of the UTF-8 text.
        Return oQr_encoder.QR(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(cadena)), 9)
    End Function

End Class
