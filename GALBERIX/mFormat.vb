''' <summary>
''' Number texts for the tax agencies' files: a point as decimal separator whatever the culture
''' (the fiscal printers' EvriRex.mFormat is the library's own, not the program's).
''' </summary>
Public Module mFormat

    ''' <summary>
    ''' The amount with two decimals and a point: 1234.5 gives "1234.50", -3 gives "-3.00".
    ''' </summary>
    Public Function FormatSeparadorDecimalPunto(ByVal numero As Decimal) As String
        Return numero.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The number with the given pattern and a point as decimal separator: 2.5 with "0.00" gives
    ''' "2.50".
    ''' </summary>
    Public Function FormatSepararConPunto(ByVal numero As Decimal, ByVal formato As String) As String
        Return numero.ToString(formato, Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
