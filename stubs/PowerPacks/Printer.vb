' Stand-in for the VB6 Printer of Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6: the members the program calls, drawing through System.Drawing.Printing.
Imports System.Drawing.Printing

''' <summary>
''' One printer, named as the system names it. What is drawn is kept page by page (positions in
''' twips) and sent to the printer as one job on EndDoc; KillDoc drops it.
''' </summary>
Public Class Printer

    Private Const TWIPS_POR_CM As Double = 1440.0 / 2.54

    Private ReadOnly nombre As String
    Private anchoTwips As Double
    Private altoTwips As Double
    Private modoEscala As Short = ScaleModeConstants.vbTwips
    Private twipsPorUnidadX As Double = 1
    Private twipsPorUnidadY As Double = 1
    Private posX As Double
    Private posY As Double
    Private nombreFuente As String = "Arial"
    Private tamanoFuente As Single = 8.25F
    Private negrita As Boolean
    Private paginas As New List(Of List(Of Action(Of Graphics)))

    Friend Sub New(ByVal DeviceName As String)
        nombre = DeviceName
        ' The page is the printer's default paper (hundredths of an inch); A4 when it can't be read.
        Dim ancho As Double = 827, alto As Double = 1169
        Try
            Dim ps As New PrinterSettings With {.PrinterName = DeviceName}
            ancho = ps.DefaultPageSettings.PaperSize.Width
            alto = ps.DefaultPageSettings.PaperSize.Height
        Catch ex As Exception
        End Try
        anchoTwips = ancho * 14.4
        altoTwips = alto * 14.4
        paginas.Add(New List(Of Action(Of Graphics)))
    End Sub

    Public ReadOnly Property DeviceName As String
        Get
            Return nombre
        End Get
    End Property

    ''' <summary>Page height in twips.</summary>
    Public Property Height As Integer
        Get
            Return CInt(altoTwips)
        End Get
        Set(ByVal value As Integer)
            altoTwips = value
            If modoEscala <> 0 Then FijarModo(modoEscala)
        End Set
    End Property

    ''' <summary>0 = user scale (set through ScaleWidth/ScaleHeight), 1 = twips, 7 = centimetres.</summary>
    Public Property ScaleMode As Short
        Get
            Return modoEscala
        End Get
        Set(ByVal value As Short)
            If value <> 0 Then FijarModo(value)
            modoEscala = value
        End Set
    End Property

    Private Sub FijarModo(ByVal modo As Short)
        Select Case modo
            Case ScaleModeConstants.vbTwips
                twipsPorUnidadX = 1
            Case ScaleModeConstants.vbCentimeters
                twipsPorUnidadX = TWIPS_POR_CM
            Case Else
                Throw New ArgumentException("ScaleMode " & modo & " no soportado.")
        End Select
        twipsPorUnidadY = twipsPorUnidadX
    End Sub

    ''' <summary>Page width in scale units; setting it makes a user scale of that many units across.</summary>
    Public Property ScaleWidth As Single
        Get
            Return CSng(anchoTwips / twipsPorUnidadX)
        End Get
        Set(ByVal value As Single)
            twipsPorUnidadX = anchoTwips / value
            modoEscala = 0
        End Set
    End Property

    Public Property ScaleHeight As Single
        Get
            Return CSng(altoTwips / twipsPorUnidadY)
        End Get
        Set(ByVal value As Single)
            twipsPorUnidadY = altoTwips / value
            modoEscala = 0
        End Set
    End Property

    Public Property CurrentX As Single
        Get
            Return CSng(posX / twipsPorUnidadX)
        End Get
        Set(ByVal value As Single)
            posX = value * twipsPorUnidadX
        End Set
    End Property

    Public Property CurrentY As Single
        Get
            Return CSng(posY / twipsPorUnidadY)
        End Get
        Set(ByVal value As Single)
            posY = value * twipsPorUnidadY
        End Set
    End Property

    Public Property FontName As String
        Get
            Return nombreFuente
        End Get
        Set(ByVal value As String)
            nombreFuente = value
        End Set
    End Property

    Public Property FontSize As Single
        Get
            Return tamanoFuente
        End Get
        Set(ByVal value As Single)
            tamanoFuente = value
        End Set
    End Property

    Public Property FontBold As Boolean
        Get
            Return negrita
        End Get
        Set(ByVal value As Boolean)
            negrita = value
        End Set
    End Property

    Private Function Fuente() As Font
        Return New Font(nombreFuente, tamanoFuente, If(negrita, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
    End Function

    Private Shared ReadOnly formato As StringFormat = CrearFormato()

    Private Shared Function CrearFormato() As StringFormat
        Dim f As StringFormat = CType(StringFormat.GenericTypographic.Clone, StringFormat)
        f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap
        Return f
    End Function

    ' Text is measured in points on a bitmap's Graphics, as it will be drawn on the page.
    Private Shared ReadOnly medidor As Graphics = CrearMedidor()

    Private Shared Function CrearMedidor() As Graphics
        Dim g As Graphics = Graphics.FromImage(New Bitmap(1, 1))
        g.PageUnit = GraphicsUnit.Point
        Return g
    End Function

    Public Function TextWidth(ByVal Str As String) As Single
        Using f As Font = Fuente()
            SyncLock medidor
                Return CSng(medidor.MeasureString(Str, f, PointF.Empty, formato).Width * 20 / twipsPorUnidadX)
            End SyncLock
        End Using
    End Function

    Public Function TextHeight(ByVal Str As String) As Single
        Using f As Font = Fuente()
            SyncLock medidor
                Return CSng(f.GetHeight(medidor) * 20 / twipsPorUnidadY)
            End SyncLock
        End Using
    End Function

    ''' <summary>Prints the arguments one after the other at CurrentX/CurrentY, then moves to the start of the next line.</summary>
    Public Sub Print(ByVal ParamArray args() As Object)
        Dim texto As String = String.Concat(Array.ConvertAll(args, Function(a) If(a Is Nothing, "", a.ToString)))
        Dim f As Font = Fuente()
        Dim x As Single = CSng(posX / 20), y As Single = CSng(posY / 20)
        paginas(paginas.Count - 1).Add(Sub(g) g.DrawString(texto, f, Brushes.Black, x, y, formato))
        SyncLock medidor
            posY += f.GetHeight(medidor) * 20
        End SyncLock
        posX = 0
    End Sub

    ''' <summary>A line from (x1, y1) to (x2, y2); with box a rectangle on those corners, filled with fill. Color -1 is black.</summary>
    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal color As Integer, ByVal box As Boolean, ByVal fill As Boolean)
        Dim c As Color = If(color = -1, Drawing.Color.Black, ColorTranslator.FromOle(color))
        Dim ax As Single = CSng(x1 * twipsPorUnidadX / 20), ay As Single = CSng(y1 * twipsPorUnidadY / 20)
        Dim bx As Single = CSng(x2 * twipsPorUnidadX / 20), by As Single = CSng(y2 * twipsPorUnidadY / 20)
        paginas(paginas.Count - 1).Add(
            Sub(g)
                Dim r As New RectangleF(Math.Min(ax, bx), Math.Min(ay, by), Math.Abs(bx - ax), Math.Abs(by - ay))
                If box AndAlso fill Then
                    Using b As New SolidBrush(c)
                        g.FillRectangle(b, r)
                    End Using
                ElseIf box Then
                    Using p As New Pen(c, 0)
                        g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                    End Using
                Else
                    Using p As New Pen(c, 0)
                        g.DrawLine(p, ax, ay, bx, by)
                    End Using
                End If
            End Sub)
        posX = x2 * twipsPorUnidadX
        posY = y2 * twipsPorUnidadY
    End Sub

    ''' <summary>
    ''' Draws the picture at (x1, y1) with size width1 x height1 (NaN: the picture's own size). The
    ''' part of the picture taken is x2, y2, width2, height2 in its pixels (NaN: all of it).
    ''' </summary>
    Public Sub PaintPicture(ByVal picture As Image, ByVal x1 As Single, ByVal y1 As Single,
                            Optional ByVal width1 As Single = Single.NaN, Optional ByVal height1 As Single = Single.NaN,
                            Optional ByVal x2 As Single = Single.NaN, Optional ByVal y2 As Single = Single.NaN,
                            Optional ByVal width2 As Single = Single.NaN, Optional ByVal height2 As Single = Single.NaN)
        Dim imagen As New Bitmap(picture)
        Dim destino As New RectangleF(CSng(x1 * twipsPorUnidadX / 20), CSng(y1 * twipsPorUnidadY / 20),
                                      If(Single.IsNaN(width1), picture.Width * 72.0F / picture.HorizontalResolution, CSng(width1 * twipsPorUnidadX / 20)),
                                      If(Single.IsNaN(height1), picture.Height * 72.0F / picture.VerticalResolution, CSng(height1 * twipsPorUnidadY / 20)))
        Dim origen As New RectangleF(If(Single.IsNaN(x2), 0, x2), If(Single.IsNaN(y2), 0, y2),
                                     If(Single.IsNaN(width2), imagen.Width, width2), If(Single.IsNaN(height2), imagen.Height, height2))
        paginas(paginas.Count - 1).Add(Sub(g) g.DrawImage(imagen, destino, origen, GraphicsUnit.Pixel))
    End Sub

    Public Sub NewPage()
        paginas.Add(New List(Of Action(Of Graphics)))
        posX = 0
        posY = 0
    End Sub

    ''' <summary>Drops everything drawn since the last EndDoc.</summary>
    Public Sub KillDoc()
        paginas = New List(Of List(Of Action(Of Graphics))) From {New List(Of Action(Of Graphics))}
        posX = 0
        posY = 0
    End Sub

    ''' <summary>Sends the pages drawn to the printer as one job, then starts a new document.</summary>
    Public Sub EndDoc()
        Dim trabajo As List(Of List(Of Action(Of Graphics))) = paginas
        KillDoc()
        If trabajo.Count = 1 AndAlso trabajo(0).Count = 0 Then Exit Sub

        Using pd As New PrintDocument
            pd.PrinterSettings.PrinterName = nombre
            pd.PrintController = New StandardPrintController
            pd.DefaultPageSettings.PaperSize = New PaperSize("GT", CInt(anchoTwips / 14.4), CInt(altoTwips / 14.4))
            pd.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            Dim pagina As Integer = 0
            AddHandler pd.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    e.Graphics.PageUnit = GraphicsUnit.Point
                    For Each dibujo As Action(Of Graphics) In trabajo(pagina)
                        dibujo(e.Graphics)
                    Next
                    pagina += 1
                    e.HasMorePages = pagina < trabajo.Count
                End Sub
            pd.Print()
        End Using
    End Sub

End Class
