''' <summary>
''' Access to the central server's database (oDBCentral's connection) from a branch: whether it
''' can be reached, and the few lookups that branches make there.
''' </summary>
Public Class oSERVIDOR_CENTRAL

    ''' <summary>True when a connection to the central database opens within a few seconds.</summary>
    Public Shared Function TratarDeAbrirConexion() As Boolean
        ' With no central server configured, this returns False without trying to connect.
        If oDBCentral.SERVIDOR_SQLSERVER_CENTRAL = "" Then Return False
        Try
            ' Any failure to open, whether the server is unreachable, the login is refused or the
            ' connection times out, is caught below and reported as False rather than thrown.
            Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL(5))
                cn.Open()
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each call opens and closes its own connection with no transaction, so consecutive lookups
    ''' may see different data. consulta is executed as given; only values travel as parameters.
    ''' </summary>
    Friend Shared Function ESCALAR(ByVal consulta As String, ByVal ParamArray parametros() As SqlClient.SqlParameter) As Object
        Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(consulta, cn)
                cmd.Parameters.AddRange(parametros)
                Dim v As Object = cmd.ExecuteScalar()
                ' ExecuteScalar returns Nothing when no row matches and DBNull when the first
                ' column is NULL. Both become DBNull.Value, so callers test a single value.
                If v Is Nothing Then Return DBNull.Value
                Return v
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Each statement commits on its own. The affected-row count is discarded, so an UPDATE that
    ''' matches no row passes without error.
    ''' </summary>
    Friend Shared Sub EJECUTAR(ByVal consulta As String, ByVal ParamArray parametros() As SqlClient.SqlParameter)
        Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL())
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(consulta, cn)
                cmd.Parameters.AddRange(parametros)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class

''' <summary>The company settings that branches copy from the central server's TABLA_CUITS.</summary>
Public Class oSERVIDOR_CENTRAL_TABLA_CUITS

    ''' <summary>
    ''' The column name is concatenated into the SQL, and every caller in this class passes a
    ''' constant. A missing REGISTRO yields DBNull, the same as a NULL column.
    ''' </summary>
    Private Shared Function CAMPO(ByVal registro_cuit As Integer, ByVal columna As String) As Object
        Return oSERVIDOR_CENTRAL.ESCALAR("SELECT " & columna & " FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO", New SqlClient.SqlParameter("@REGISTRO", registro_cuit))
    End Function

    Public Shared Function SELECT_PREFIJO_CODIGO_PESABLES(ByVal registro_cuit As Integer) As String
        Dim v As Object = CAMPO(registro_cuit, "PREFIJO_CODIGO_PESABLES")
        ' A missing company or a NULL prefix gives "".
        Return If(v Is DBNull.Value, "", CStr(v))
    End Function

    Public Shared Function SELECT_LONGITUD_CODIGO_PESABLES(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "LONGITUD_CODIGO_PESABLES")
        ' A missing value gives 0. CByte throws an OverflowException for a stored value outside 0
        ' to 255.
        Return If(v Is DBNull.Value, CByte(0), CByte(v))
    End Function

    Public Shared Function SELECT_TIPO_DATO_CODIGO_PESABLES(ByVal registro_cuit As Integer) As Byte
        ' Reads the column exactly as spelled here, so this name must match the central table's
        ' column.
        Dim v As Object = CAMPO(registro_cuit, "TIPO_DATO_CODIGO_PESALBES")
        Return If(v Is DBNull.Value, CByte(0), CByte(v))
    End Function

    Public Shared Function SELECT_DECIMALES_CODIGOS_PESABLES(ByVal registro_cuit As Integer) As Byte
        Dim v As Object = CAMPO(registro_cuit, "DECIMALES_CODIGOS_PESABLES")
        Return If(v Is DBNull.Value, CByte(0), CByte(v))
    End Function

End Class

''' <summary>The branch's own row in the central server's TABLA_LOCALES.</summary>
Public Class oSERVIDOR_CENTRAL_TABLA_LOCALES

    ''' <summary>
    ''' COUNT(*) always returns a number, so the CInt conversion never receives DBNull.
    ''' </summary>
    Public Shared Function EXISTE(ByVal numero As Integer) As Boolean
        Return CInt(oSERVIDOR_CENTRAL.ESCALAR("SELECT COUNT(*) FROM TABLA_LOCALES WHERE NUMERO = @NUMERO", New SqlClient.SqlParameter("@NUMERO", numero))) > 0
    End Function

    ''' <summary>Registers where this branch's database is; the password comes already encrypted.</summary>
    Public Shared Sub UPDATE(ByVal numero As Integer, ByVal servidor As String, ByVal instancia As String, ByVal nombre_base_datos As String, ByVal login_name As String, ByVal password As String)
        ' Changes nothing if no row has this NUMERO; EXISTE lets a caller check first. The
        ' password is stored exactly as passed.
        oSERVIDOR_CENTRAL.EJECUTAR("UPDATE TABLA_LOCALES SET SERVIDOR_SQLSERVER = @SERVIDOR, INSTANCIA_SQLSERVER = @INSTANCIA, NOMBRE_BASE_DATOS_SQLSERVER = @BASE, LOGIN_NAME_SQLSERVER = @LOGIN, PASSWORD_SQLSERVER = @PASSWORD WHERE NUMERO = @NUMERO",
                                   New SqlClient.SqlParameter("@SERVIDOR", servidor), New SqlClient.SqlParameter("@INSTANCIA", instancia),
                                   New SqlClient.SqlParameter("@BASE", nombre_base_datos), New SqlClient.SqlParameter("@LOGIN", login_name),
                                   New SqlClient.SqlParameter("@PASSWORD", password), New SqlClient.SqlParameter("@NUMERO", numero))
    End Sub

    Public Shared Sub UPDATE_FECHA_ACTUALIZACION_TABLAS(ByVal numero As Integer, ByVal fecha As Date)
        ' Date.MinValue stands for "no date" and is written as NULL rather than as a date.
        oSERVIDOR_CENTRAL.EJECUTAR("UPDATE TABLA_LOCALES SET FECHA_ACTUALIZACION_TABLAS = @FECHA WHERE NUMERO = @NUMERO",
                                   New SqlClient.SqlParameter("@FECHA", If(fecha = Date.MinValue, CObj(DBNull.Value), CObj(fecha))), New SqlClient.SqlParameter("@NUMERO", numero))
    End Sub

End Class

''' <summary>Delivery notes of the current company as the central server holds them.</summary>
Public Class oSERVIDOR_CENTRAL_VENTAS_REMITOS

    ''' <summary>
    ''' Always filters by mDB.REGISTRO_CUIT, so the caller supplies only the branch and the record
    ''' number. A missing note yields DBNull.
    ''' </summary>
    Private Shared Function CAMPO(ByVal numero_local As Byte, ByVal registro As Integer, ByVal columna As String) As Object
        Return oSERVIDOR_CENTRAL.ESCALAR("SELECT " & columna & " FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                                         New SqlClient.SqlParameter("@REGISTRO_CUIT", mDB.REGISTRO_CUIT), New SqlClient.SqlParameter("@NUMERO_LOCAL", numero_local), New SqlClient.SqlParameter("@REGISTRO", registro))
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Byte, ByVal registro As Integer) As Short
        Dim v As Object = CAMPO(numero_local, registro, "NUMERO1")
        ' A missing note or a NULL value gives 0.
        Return If(v Is DBNull.Value, 0S, CShort(v))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Byte, ByVal registro As Integer) As Integer
        Dim v As Object = CAMPO(numero_local, registro, "NUMERO2")
        Return If(v Is DBNull.Value, 0, CInt(v))
    End Function

    Public Shared Function SELECT_FECHA(ByVal numero_local As Byte, ByVal registro As Integer) As Date
        Dim v As Object = CAMPO(numero_local, registro, "FECHA")
        ' A missing note or a NULL date gives Date.MinValue.
        Return If(v Is DBNull.Value, Date.MinValue, CDate(v))
    End Function

End Class

''' <summary>Lines of the central server's delivery notes of the current company.</summary>
Public Class oSERVIDOR_CENTRAL_VENTAS_REMITOS_ITEMS

    ''' <summary>
    ''' Selects one line by the four-part key, including RENGLON. A missing line or a NULL column
    ''' gives "", so callers cannot tell an empty text from an absent line.
    ''' </summary>
    Private Shared Function TEXTO(ByVal numero_local As Byte, ByVal registro As Integer, ByVal renglon As Short, ByVal columna As String) As String
        Dim v As Object = oSERVIDOR_CENTRAL.ESCALAR("SELECT " & columna & " FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                                                    New SqlClient.SqlParameter("@REGISTRO_CUIT", mDB.REGISTRO_CUIT), New SqlClient.SqlParameter("@NUMERO_LOCAL", numero_local),
                                                    New SqlClient.SqlParameter("@REGISTRO", registro), New SqlClient.SqlParameter("@RENGLON", renglon))
        Return If(v Is DBNull.Value, "", CStr(v))
    End Function

    Public Shared Function SELECT_CODIGO(ByVal numero_local As Byte, ByVal registro As Integer, ByVal renglon As Short) As String
        Return TEXTO(numero_local, registro, renglon, "CODIGO")
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal numero_local As Byte, ByVal registro As Integer, ByVal renglon As Short) As String
        Return TEXTO(numero_local, registro, renglon, "DESCRIPCION")
    End Function

    Public Shared Function SELECT_UNIDAD_MEDIDA(ByVal numero_local As Byte, ByVal registro As Integer, ByVal renglon As Short) As String
        Return TEXTO(numero_local, registro, renglon, "UNIDAD_MEDIDA")
    End Function

End Class
