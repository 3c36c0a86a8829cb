''' <summary>
''' Program-wide values that Main sets once the company is chosen (decimals of prices and
''' quantities, flags of the local configuration) and that the screens read.
''' </summary>
Public Module mVariablesGlobales

    Public DECIMALES_PRECIO As Byte = 2
    Public DECIMALES_CANTIDAD As Byte = 2

    ''' <summary>Display format of prices with DECIMALES_PRECIO decimals, e.g. "#,##0.00".</summary>
    Public ReadOnly Property FORMATO_PRECIO As String
        Get
            Return FORMATO_MILES(DECIMALES_PRECIO)
        End Get
    End Property

    ''' <summary>Display format of quantities with DECIMALES_CANTIDAD decimals.</summary>
    Public ReadOnly Property FORMATO_CANTIDAD As String
        Get
            Return FORMATO_MILES(DECIMALES_CANTIDAD)
        End Get
    End Property

    Private Function FORMATO_MILES(ByVal decimales As Integer) As String
        If decimales <= 0 Then Return "#,##0"
        Return "#,##0." & New String("0"c, decimales)
    End Function

    ''' <summary>The local currency (TiposMonedaENUM.PESOS).</summary>
    Public Const MONEDA_LOCAL As Byte = TiposMonedaENUM.PESOS

    ''' <summary>When True, internal (1001) vouchers are shown along with the fiscal ones.</summary>
    Public PUBLIC_FLAG_COMPROBANTES_1001 As Boolean = False

    ''' <summary>When True, vouchers of internal type 2 are included in lists.</summary>
    Public PUBLIC_FLAG_TIPO_INTERNO_2 As Boolean = False

    ''' <summary>Log text collected during long processes and shown to the user at the end.</summary>
    Public LOG_STRING_BUILDER_GT As New System.Text.StringBuilder

End Module
