''' <summary>
''' Connection to the central server's database. With local number 0 Main points it at the
''' program's own database; a branch points it at the central server of the local configuration.
''' </summary>
Public Class oDBCentral

    Public Shared SERVIDOR_SQLSERVER_CENTRAL As String = ""
    Private Shared INSTANCIA_SQLSERVER_CENTRAL As String = ""
    Private Shared LOGIN_NAME_SQLSERVER_CENTRAL As String = ""
    Private Shared PASSWORD_SQLSERVER_CENTRAL As String = ""
    Private Shared NOMBRE_BASE_DATOS_CENTRAL As String = ""

    Public Shared Sub ParametrosConexionBaseDatosCentral(ByVal servidor As String, ByVal instancia As String, ByVal login_name As String, ByVal password As String, ByVal nombre_base_datos As String)
        SERVIDOR_SQLSERVER_CENTRAL = If(servidor, "").Trim
        INSTANCIA_SQLSERVER_CENTRAL = If(instancia, "").Trim
        LOGIN_NAME_SQLSERVER_CENTRAL = If(login_name, "")
        PASSWORD_SQLSERVER_CENTRAL = If(password, "")
        NOMBRE_BASE_DATOS_CENTRAL = If(nombre_base_datos, "").Trim
    End Sub

    ''' <summary>
    ''' Connection string of the central database; timeout as in mDB.CADENA_CONEXION_SQLSERVER.
    ''' Empty while no central server is set, which the callers read as "not configured".
    ''' </summary>
    Public Shared Function CADENA_CONEXION_SQLSERVER_CENTRAL(Optional ByVal timeout As Integer = Integer.MinValue) As String
        If SERVIDOR_SQLSERVER_CENTRAL = "" Then Return ""
        Return mDB.CADENA_CONEXION(SERVIDOR_SQLSERVER_CENTRAL, NOMBRE_BASE_DATOS_CENTRAL, LOGIN_NAME_SQLSERVER_CENTRAL, PASSWORD_SQLSERVER_CENTRAL, timeout)
    End Function

End Class
