''' <summary>
''' Licence data that Main's licence check fills in: which control is in use and the expiry
''' date it reported. No constant-date licence is set, so CONSTANTE is never chosen by itself,
''' and a date after the expiry counts as expired.
''' </summary>
Public Class oDatosLicencia

    ''' <summary>"CONSTANTE", "HARDKEY" or "FINGERPRINT"; empty until the check runs.</summary>
    Public Shared TIPO_CONTOL_LICENCIA As String = ""

    ''' <summary>No fixed-date licence is issued: the constant date is Date.MinValue.</summary>
    Public Shared ReadOnly CONST_FECHA_VENCE_CONSTANTE As Date = Date.MinValue

    ''' <summary>Expiry reported by the key or the remote licence; Date.MinValue until then.</summary>
    Public Shared FECHA_VENCE_LICENCIA_VARIABLE As Date = Date.MinValue

    ''' <summary>Expiry date of the licence in force.</summary>
    Public Shared Function FECHA_LICENCIA() As Date
        If TIPO_CONTOL_LICENCIA = "CONSTANTE" Then Return CONST_FECHA_VENCE_CONSTANTE
        Return FECHA_VENCE_LICENCIA_VARIABLE
    End Function

    ''' <summary>True when the given date (of a voucher or entry) falls after the licence's expiry.</summary>
    Public Shared Function LICENCIA_VENCIDA(ByVal fecha As Date) As Boolean
        Return fecha.Date > FECHA_LICENCIA().Date
    End Function

End Class
