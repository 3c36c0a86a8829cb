' Stand-in for the HARDKey hardware licence key driver: no key can be had here, so every call finds none and grants nothing.

''' <summary>
''' The key's connection. A state of "00000" would mean the key answered; this stand-in never
''' finds a key, so after any call the state is "00001" with HARDKEY_MENSAJE_ERROR saying so.
''' </summary>
Public Module mHARDKEY

    Public Const ESTADO_LLAVE_NO_ENCONTRADA As String = "00001"

    Public HARDKeyEstado As String = ESTADO_LLAVE_NO_ENCONTRADA
    Public HARDKEY_MENSAJE_ERROR As String = "No se encontró la llave HARDKey."

    Friend CONEXION As String = ""

    ''' <summary>Sets the kind of connection (LOCAL, LAN, IP) to look for the key on.</summary>
    Public Sub HARDKeyIniciar(ByVal conexion As String)
        mHARDKEY.CONEXION = If(conexion, "")
        SinLlave()
    End Sub

    Public Sub HARDKeyIniciarConexion(ByVal reintentos As Integer)
        SinLlave()
    End Sub

    Public Sub HARDKeyVerificarConexion()
        SinLlave()
    End Sub

    ''' <summary>No module is enabled without a key.</summary>
    Public Function HARDKeyModuloHabilitado(ByVal modulo As Integer) As Boolean
        SinLlave()
        Return False
    End Function

    Friend Sub SinLlave()
        HARDKeyEstado = ESTADO_LLAVE_NO_ENCONTRADA
        HARDKEY_MENSAJE_ERROR = "No se encontró la llave HARDKey" & If(CONEXION = "", "", " (conexión " & CONEXION & ")") & "."
    End Sub

End Module
