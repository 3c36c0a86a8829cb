' Stand-in for Gma.QrCodeNet.Encoding (QrEncoder, QrCode, BitMatrix, ErrorCorrectionLevel): the members the program calls, handing the encoding on to QRCoder.
Imports QRCoder

Public Enum ErrorCorrectionLevel
    H
End Enum

''' <summary>The modules of a QR code, without quiet zone: True is a dark module.</summary>
Public Class BitMatrix
    Private ReadOnly modulos As Boolean(,)

    Friend Sub New(ByVal modulos As Boolean(,))
        Me.modulos = modulos
    End Sub

    Public ReadOnly Property Width As Integer
        Get
            Return modulos.GetLength(0)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal i As Integer, ByVal j As Integer) As Boolean
        Get
            Return modulos(i, j)
        End Get
    End Property
End Class

Public Class QrCode
    Public Property Matrix As BitMatrix
End Class

Public Class QrEncoder
    Private ReadOnly nivel As ErrorCorrectionLevel

    Public Sub New(ByVal errorCorrectionLevel As ErrorCorrectionLevel)
        nivel = errorCorrectionLevel
    End Sub

    ''' <summary>Encodes content as a QR code (byte mode, UTF-8 where needed); False when it doesn't fit.</summary>
    Public Function TryEncode(ByVal content As String, ByRef qrCode As QrCode) As Boolean
        Dim datos As QRCodeData
        Try
            Using generador As New QRCodeGenerator
                datos = generador.CreateQrCode(content, QRCodeGenerator.ECCLevel.H)
            End Using
        Catch ex As QRCoder.Exceptions.DataTooLongException
            qrCode = New QrCode
            Return False
        End Try
        ' QRCoder's matrix carries a 4-module quiet zone on each side; the matrix here has none.
        Const BORDE As Integer = 4
        Dim ancho As Integer = datos.ModuleMatrix.Count - 2 * BORDE
        Dim modulos(ancho - 1, ancho - 1) As Boolean
        For fila As Integer = 0 To ancho - 1
            For columna As Integer = 0 To ancho - 1
                modulos(columna, fila) = datos.ModuleMatrix(fila + BORDE)(columna + BORDE)
            Next
        Next
        qrCode = New QrCode With {.Matrix = New BitMatrix(modulos)}
        Return True
    End Function
End Class
