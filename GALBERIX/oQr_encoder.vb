''' <summary>
''' Turns text into a QR code image, either saved to a file path in the temp folder or returned as
''' an in-memory bitmap. Both paths encode at error-correction level H and draw black modules on
''' white with a two-module quiet zone, at the caller's pixel size per module. QR picks a fresh path
''' and hands it to ArchivoQR, which draws and saves the image there. BitmapQR writes PNG bytes to a
''' stream and loads them back as a Bitmap.
''' </summary>
Public Class oQr_encoder

    Public Shared Function QR(ByVal texto As String, ByVal moduleSize As Integer) As String

        Dim TempName As String = IO.Path.GetTempFileName
        ' GetTempFileName creates an empty file to reserve a unique name; deleting it leaves only
        ' the derived .jpeg path, which ArchivoQR then creates.
        IO.File.Delete(TempName)
        Dim FullPathName As String = TempName.Replace(".tmp", ".jpeg")

        ArchivoQR(texto, moduleSize, FullPathName)

        Return FullPathName

    End Function


    Private Shared Sub ArchivoQR(ByVal texto As String, ByVal moduleSize As Integer, ByVal FullPathName As String)

        Dim qrencoder As New Gma.QrCodeNet.Encoding.QrEncoder(Gma.QrCodeNet.Encoding.ErrorCorrectionLevel.H)

        Dim qrcode As New Gma.QrCodeNet.Encoding.QrCode
        qrencoder.TryEncode(texto, qrcode)

        Dim render As New Gma.QrCodeNet.Encoding.Windows.Render.GraphicsRenderer(New Gma.QrCodeNet.Encoding.Windows.Render.FixedModuleSize(moduleSize, Gma.QrCodeNet.Encoding.Windows.Render.QuietZoneModules.Two),
                                                                          Brushes.Black,
                                                                          Brushes.White)


        ' The bitmap is square and sized from the matrix width plus the quiet zone.
        Dim size As Gma.QrCodeNet.Encoding.Windows.Render.DrawingSize = render.SizeCalculator.GetSize(qrcode.Matrix.Width)
        Using bmp As New Bitmap(size.CodeWidth, size.CodeWidth)
            Using g As Graphics = Graphics.FromImage(bmp)
                render.Draw(g, qrcode.Matrix)
            End Using

            bmp.Save(FullPathName)
        End Using
    End Sub

    Public Shared Function BitmapQR(ByVal texto As String, ByVal moduleSize As Integer) As System.Drawing.Bitmap

        Dim qrencoder As New Gma.QrCodeNet.Encoding.QrEncoder(Gma.QrCodeNet.Encoding.ErrorCorrectionLevel.H)

        Dim qrcode As New Gma.QrCodeNet.Encoding.QrCode
        qrencoder.TryEncode(texto, qrcode)

        Dim render As New Gma.QrCodeNet.Encoding.Windows.Render.GraphicsRenderer(New Gma.QrCodeNet.Encoding.Windows.Render.FixedModuleSize(moduleSize, Gma.QrCodeNet.Encoding.Windows.Render.QuietZoneModules.Two),
                                                                          Brushes.Black,
                                                                          Brushes.White)


        Dim size As Gma.QrCodeNet.Encoding.Windows.Render.DrawingSize = render.SizeCalculator.GetSize(qrcode.Matrix.Width)

        Dim strmimage As System.IO.MemoryStream = New System.IO.MemoryStream()

        render.WriteToStream(qrcode.Matrix, System.Drawing.Imaging.ImageFormat.Png, strmimage)

        ' A Bitmap loaded from a stream needs that stream to stay open while the bitmap is used,
        ' so strmimage must not be disposed here.
        Dim bmpImage As New Bitmap(strmimage)

        Return bmpImage


    End Function
End Class
