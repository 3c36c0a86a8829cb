' Stand-in for Gma.QrCodeNet.Encoding.Windows.Render (GraphicsRenderer, FixedModuleSize, QuietZoneModules, DrawingSize): the members the program calls, drawing with System.Drawing.
Imports System.Drawing.Imaging
Imports System.IO

Namespace Windows.Render

    ''' <summary>
    ''' Draws a BitMatrix as ModuleSize-pixel squares over a light square padded by the quiet zone
    ''' on each side, at the top-left of a Graphics or, through WriteToStream, in a new bitmap saved
    ''' to a stream; width 21, size 4 and Two give (21 + 2·2)·4 = 100 pixels.
    ''' </summary>
    Public Enum QuietZoneModules
        Two = 2
    End Enum

    Public Class DrawingSize
        Public Sub New(ByVal codeWidth As Integer, ByVal moduleSize As Integer)
            Me.CodeWidth = codeWidth
            Me.ModuleSize = moduleSize
        End Sub

        ''' <summary>Side of the drawn code in pixels, quiet zone included.</summary>
        Public ReadOnly Property CodeWidth As Integer
        Public ReadOnly Property ModuleSize As Integer
    End Class

    ''' <summary>Each module is moduleSize pixels; the quiet zone is that many modules on each side.</summary>
    Public Class FixedModuleSize
        Private ReadOnly tamano As Integer
        Private ReadOnly zona As QuietZoneModules

        Public Sub New(ByVal moduleSize As Integer, ByVal quietZoneModules As QuietZoneModules)
            tamano = moduleSize
            zona = quietZoneModules
        End Sub

        Friend ReadOnly Property Zona_modulos As Integer
            Get
                Return zona
            End Get
        End Property

        Public Function GetSize(ByVal matrixWidth As Integer) As DrawingSize
            Return New DrawingSize((matrixWidth + 2 * zona) * tamano, tamano)
        End Function
    End Class

    Public Class GraphicsRenderer
        Private ReadOnly oscuro As Brush
        Private ReadOnly claro As Brush

        Public Sub New(ByVal fixedModuleSize As FixedModuleSize, ByVal darkBrush As Brush, ByVal lightBrush As Brush)
            SizeCalculator = fixedModuleSize
            oscuro = darkBrush
            claro = lightBrush
        End Sub

        Public ReadOnly Property SizeCalculator As FixedModuleSize

        ''' <summary>Draws the code with its quiet zone at the top-left corner of g.</summary>
        Public Sub Draw(ByVal g As Graphics, ByVal matrix As BitMatrix)
            Dim tam As DrawingSize = SizeCalculator.GetSize(matrix.Width)
            Dim m As Integer = tam.ModuleSize
            Dim borde As Integer = SizeCalculator.Zona_modulos * m
            g.FillRectangle(claro, 0, 0, tam.CodeWidth, tam.CodeWidth)
            For i As Integer = 0 To matrix.Width - 1
                For j As Integer = 0 To matrix.Width - 1
                    If matrix(i, j) Then g.FillRectangle(oscuro, borde + i * m, borde + j * m, m, m)
                Next
            Next
        End Sub

        Public Sub WriteToStream(ByVal matrix As BitMatrix, ByVal imageFormat As ImageFormat, ByVal stream As Stream)
            Dim lado As Integer = SizeCalculator.GetSize(matrix.Width).CodeWidth
            Using bmp As New Bitmap(lado, lado)
                Using g As Graphics = Graphics.FromImage(bmp)
                    Draw(g, matrix)
                End Using
                bmp.Save(stream, imageFormat)
            End Using
        End Sub
    End Class

End Namespace
