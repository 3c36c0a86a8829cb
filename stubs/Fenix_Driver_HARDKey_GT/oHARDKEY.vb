' Stand-in for the HARDKey licence key's readings: with no key there is no serial, no expiry date and no optional module.

Public Class oHARDKEY

    Public Shared ReadOnly Property HARDKEY_MENSAJE_ERROR As String
        Get
            Return mHARDKEY.HARDKEY_MENSAJE_ERROR
        End Get
    End Property

    ''' <summary>Date.MinValue: no licence date can be read without the key.</summary>
    Public Shared Function FechaVencimientoLicenciaUsoHARDKey() As Date
        mHARDKEY.SinLlave()
        Return Date.MinValue
    End Function

    ''' <summary>Short.MinValue: the optional module's slot cannot be read without the key.</summary>
    Public Shared Function LeerOpcionalHARDKEY(ByVal slot As Short) As Short
        mHARDKEY.SinLlave()
        Return Short.MinValue
    End Function

    Public Shared Function LeerNumeSerieHARDKey() As String
        mHARDKEY.SinLlave()
        Return ""
    End Function

    Public Shared Sub FinConexionHARDKey(ByVal reintentos As Integer)
        mHARDKEY.SinLlave()
    End Sub

End Class

' Stand-in for the remote licence renewal of the HARDKey: the licence server can't be reached, so no renewal is ever granted.
Public Class oHabilitacionLicenciaUsoRemotaHardkey

    ''' <summary>Always False: no licence is granted.</summary>
    Public Shared Function HbilitacionRemotaAutomatica(ByVal timeout_ms As Integer) As Boolean
        Return False
    End Function

End Class
