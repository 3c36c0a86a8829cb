''' <summary>
''' Rounding, period and decimal-separator helpers of the data layer, with the kinds that the
''' callers reach through Module2.
''' </summary>
Public Module Module2

    ''' <summary>
    ''' Beneficiary kind of a registered customer under decree 567/2019 (IVA on basic goods). A new
    ''' sale starts with DescuentoFinal, the benefit passed on as a lower rate.
    ''' </summary>
    Public Enum TiposBeneficioInscriptosIVADto5672019 As Byte
        NONE = 0
        DescuentoFinal = 1
        NO_CORRESPONDE = 2
        No_beneficiario = 3
        Desconocido = 4
        DESACTIVADO = 5
    End Enum

    Public Enum TiposProductorMateriaPrimaENUM As Byte
        PRODUCTORES = 1
        COMERCIANTES = 2
    End Enum

    Public Enum TiposFormaEmisionFacturaCompraENUM As Byte
        DESDE_COMPROBANTE = 1
        NoExportacion = 2
        LIQUIDACION = 3
        LIQUIDACION_PRODUCTOR = 4
        Liquidacion_de_compras_de_granos_a_productores = 5
        Liquidación_primario = 6
    End Enum

    ''' <summary>Rounds half away from zero to the given decimals (2.5 with 0 decimals gives 3).</summary>
    Public Function Redondeo(ByVal importe As Decimal, ByVal decimales As Integer) As Decimal
        Return Math.Round(importe, decimales, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>Turns "." and "," into the current culture's decimal separator.</summary>
    Public Function ReemplazoPuntoDecimalConSeparadorDecimalWindows(ByVal valor As String) As String
        Dim separador As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Return valor.Replace(".", separador).Replace(",", separador)
    End Function

    ''' <summary>
    ''' Year of a period written as yyyyMM or MM/yyyy (separators ignored).
    ''' </summary>
    Public Function GetAnioPeriodo(ByVal periodo As String) As Integer
        Dim s As String = SoloDigitos(periodo)
        If s.Length <> 6 Then Throw New ArgumentException("Período inválido: " & periodo)
        If CInt(s.Substring(0, 4)) >= 1900 Then Return CInt(s.Substring(0, 4))
        Return CInt(s.Substring(2, 4))
    End Function

    ''' <summary>Month of a period written as yyyyMM or MM/yyyy.</summary>
    Public Function GetMesPeriodo(ByVal periodo As String) As Integer
        Dim s As String = SoloDigitos(periodo)
        If s.Length <> 6 Then Throw New ArgumentException("Período inválido: " & periodo)
        If CInt(s.Substring(0, 4)) >= 1900 Then Return CInt(s.Substring(4, 2))
        Return CInt(s.Substring(0, 2))
    End Function

    Private Function SoloDigitos(ByVal valor As String) As String
        Return New String(If(valor, "").Where(AddressOf Char.IsDigit).ToArray())
    End Function

End Module
