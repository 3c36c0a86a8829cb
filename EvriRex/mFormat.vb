''' <summary>
''' Number texts as the fiscal printers take them.
''' </summary>
Friend Module mFormat

    ''' <summary>
    ''' Drops the decimal separator of a number already formatted with fixed decimals, whichever
    ''' separator the culture used: "1.500" and "1,500" both give "1500", "0.2100" gives "02100".
    ''' </summary>
    Public Function FormatSinSeparadorDecimal(numero As String) As String
        If numero Is Nothing Then Return ""
        Return numero.Replace(".", "").Replace(",", "")
    End Function

    ''' <summary>
    ''' Formats a number with the given pattern and a point as decimal separator, whatever the
    ''' culture: 2.5 with "0.000" gives "2.500".
    ''' </summary>
    Public Function FormatSeparadorPunto(numero As Decimal, formato As String) As String
        Return numero.ToString(formato, Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
