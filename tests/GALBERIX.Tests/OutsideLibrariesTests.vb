Imports Xunit

' Outside libraries as the program calls them: the invoice QR code (oQr_encoder over the QR code stand-in).
Public Class OutsideLibrariesTests

    ' The text an invoice QR carries (the tax authority's JSON), as the roll printers pass it to
    ' oQr_encoder: Base64 of its UTF-8 bytes.
    Private Const DATOS_FACTURA As String =
        "{""ver"":1,""fecha"":""2026-03-05"",""cuit"":30712345679,""ptoVta"":3,""tipoCmp"":6,""nroCmp"":1245," &
        """importe"":12100.5,""moneda"":""PES"",""ctz"":1,""tipoDocRec"":96,""nroDocRec"":28111222,""tipoCodAut"":""E"",""codAut"":76123456789012}"

    Private Shared Function Leer(ByVal imagen As Bitmap) As String
        Dim lector As New ZXing.BarcodeReader
        lector.Options.PossibleFormats = New List(Of ZXing.BarcodeFormat) From {ZXing.BarcodeFormat.QR_CODE}
        Dim resultado As ZXing.Result = lector.Decode(imagen)
        Assert.NotNull(resultado)
        Return resultado.Text
    End Function

    <Fact>
    Public Sub BitmapQR_de_una_factura_se_lee_con_sus_datos()
        Dim texto As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(DATOS_FACTURA))

        Using qr As Bitmap = GALBERIX.oQr_encoder.BitmapQR(texto, 9)
            Dim leido As String = Leer(qr)
            Assert.Equal(texto, leido)
            Assert.Equal(DATOS_FACTURA, System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(leido)))
        End Using
    End Sub

    <Fact>
    Public Sub QR_escribe_una_imagen_que_se_lee_con_el_texto()
        Dim archivo As String = GALBERIX.oQr_encoder.QR("https://www.afip.gob.ar/fe/qr/?p=" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(DATOS_FACTURA)), 4)
        Try
            Assert.EndsWith(".jpeg", archivo)
            Using imagen As New Bitmap(archivo)
                Assert.StartsWith("https://www.afip.gob.ar/fe/qr/?p=", Leer(imagen))
            End Using
        Finally
            IO.File.Delete(archivo)
        End Try
    End Sub

End Class
