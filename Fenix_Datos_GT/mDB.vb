''' <summary>
''' Connection settings of the data layer and the shared helpers that the program reads through
''' mDB. ParametrosConexionBaseDatos is called once by Main with the values of the local
''' configuration; every class of the layer then opens its connections with
''' CADENA_CONEXION_SQLSERVER. The connection is a SQL login on the server (and port) that the
''' settings name; a named instance is not used, since SqlClient under Mono cannot resolve one.
''' </summary>
Partial Public Module mDB

    Public SERVIDOR_SQLSERVER As String = ""
    Public INSTANCIA_SQLSERVER As String = ""
    Public LOGIN_NAME_SQLSERVER As String = ""
    Public PASSWORD_SQLSERVER As String = ""
    Public NOMBRE_BASE_DATOS As String = "GT"

    ''' <summary>The connection is always a SQL login, never Windows authentication.</summary>
    Public INTEGRATED_SECURITY As Boolean = False

    ''' <summary>Company record (TABLA_CUITS.REGISTRO) that Main sets after the start screen.</summary>
    Public REGISTRO_CUIT As Integer = 0

    ''' <summary>Local number of this database (GT_META_DATOS); 0 is the central server.</summary>
    Public P_NUMERO_LOCAL As Byte = 0

    ''' <summary>Name of the user that logged in.</summary>
    Public USUARIO As String = ""

    Public PATH_ARCHIVOS_DE_PROGRAMA As String = ""

    ''' <summary>True when this database is the central one (local number 0).</summary>
    Public ReadOnly Property SERVIDOR_CENTRAL As Boolean
        Get
            Return P_NUMERO_LOCAL = 0
        End Get
    End Property

    ''' <summary>Server name as the report engine's SetConnection takes it.</summary>
    Public ReadOnly Property SERVIDOR_SET_CONECTION_CRYSTAL As String
        Get
            Return SERVIDOR_SQLSERVER
        End Get
    End Property

    ''' <summary>
    ''' Stores the connection parameters. The instance is kept but not put into the data source.
    ''' </summary>
    Public Sub ParametrosConexionBaseDatos(ByVal servidor As String, ByVal instancia As String, ByVal login_name As String, ByVal password As String, ByVal base_datos As String)
        SERVIDOR_SQLSERVER = If(servidor, "").Trim
        INSTANCIA_SQLSERVER = If(instancia, "").Trim
        LOGIN_NAME_SQLSERVER = If(login_name, "")
        PASSWORD_SQLSERVER = If(password, "")
        If Not String.IsNullOrEmpty(base_datos) Then NOMBRE_BASE_DATOS = base_datos.Trim
    End Sub

    ''' <summary>
    ''' Builds a connection string for the given server and database. A timeout of
    ''' Integer.MinValue (or any value below 1) keeps SqlClient's default connect timeout.
    ''' </summary>
    Friend Function CADENA_CONEXION(ByVal servidor As String, ByVal nombre_base_datos As String, ByVal login_name As String, ByVal password As String, Optional ByVal timeout As Integer = Integer.MinValue) As String
        Dim csb As New SqlClient.SqlConnectionStringBuilder()
        csb.DataSource = servidor
        csb.InitialCatalog = nombre_base_datos
        csb.IntegratedSecurity = False
        csb.UserID = login_name
        csb.Password = password
        If timeout > 0 Then csb.ConnectTimeout = timeout
        Return csb.ConnectionString
    End Function

    ''' <summary>
    ''' Connection string of the program's database from the parameters stored by
    ''' ParametrosConexionBaseDatos; the timeout is the connect timeout in seconds.
    ''' </summary>
    Public Function CADENA_CONEXION_SQLSERVER(Optional ByVal timeout As Integer = Integer.MinValue) As String
        Return CADENA_CONEXION(SERVIDOR_SQLSERVER, NOMBRE_BASE_DATOS, LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER, timeout)
    End Function

    ''' <summary>Format string with the given number of decimals, e.g. 2 gives "0.00".</summary>
    Public Function FORMATO_NUMERICO_SIMPLE(ByVal decimales As Integer) As String
        If decimales <= 0 Then Return "0"
        Return "0." & New String("0"c, decimales)
    End Function

    ''' <summary>
    ''' Final price from a net price: IVA and the internal-tax percentage are applied to the net
    ''' price, then the fixed internal tax, ICLyGN and TH amounts are added.
    ''' </summary>
    Public Function CALCULA_PRECIO_FINAL(ByVal precio_neto As Decimal, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal) As Decimal
        Return precio_neto * (1D + porcentaje_iva / 100D + porcentaje_impuesto_interno / 100D) + impuesto_interno_fijo + impuesto_iclygn + impuesto_th
    End Function

    ''' <summary>Inverse of CALCULA_PRECIO_FINAL: the net price that gives that final price.</summary>
    Public Function CALCULA_PRECIO_NETO(ByVal precio_final As Decimal, ByVal porcentaje_iva As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal, ByVal impuesto_iclygn As Decimal, ByVal impuesto_th As Decimal) As Decimal
        Return (precio_final - impuesto_interno_fijo - impuesto_iclygn - impuesto_th) / (1D + porcentaje_iva / 100D + porcentaje_impuesto_interno / 100D)
    End Function

    ''' <summary>
    ''' Internal taxes of one line: the percentage on the line's net amount after bonification
    ''' and discount, plus the fixed amount per unit.
    ''' </summary>
    Public Function CalculaImporteImpuestosInternos(ByVal cantidad As Decimal, ByVal precio_neto As Decimal, ByVal importe_bonificacion As Decimal, ByVal importe_descuento As Decimal, ByVal porcentaje_impuesto_interno As Decimal, ByVal impuesto_interno_fijo As Decimal) As Decimal
        Return (cantidad * precio_neto - importe_bonificacion - importe_descuento) * porcentaje_impuesto_interno / 100D + cantidad * impuesto_interno_fijo
    End Function

    ''' <summary>
    ''' Checks a CUIT/CUIL: 11 digits (dashes and spaces ignored) whose last digit is the
    ''' modulo-11 check digit with weights 5,4,3,2,7,6,5,4,3,2.
    ''' </summary>
    Public Function CuitValido(ByVal cuit As String) As Boolean
        If cuit Is Nothing Then Return False
        Dim s As String = cuit.Replace("-", "").Replace(" ", "").Trim
        If s.Length <> 11 OrElse Not s.All(AddressOf Char.IsDigit) Then Return False
        Dim pesos() As Integer = {5, 4, 3, 2, 7, 6, 5, 4, 3, 2}
        Dim suma As Integer = 0
        For i As Integer = 0 To 9
            suma += CInt(AscW(s(i)) - 48) * pesos(i)
        Next
        Dim digito As Integer = 11 - (suma Mod 11)
        If digito = 11 Then digito = 0
        If digito = 10 Then Return False
        Return digito = AscW(s(10)) - 48
    End Function

    ''' <summary>
    ''' Checks a CBU: 22 digits in two blocks (8 and 14), each ending in its check digit
    ''' (weights 3,1,7,9 repeated from the right).
    ''' </summary>
    Public Function ValidaCBU(ByVal cbu As String) As Boolean
        If cbu Is Nothing Then Return False
        Dim s As String = cbu.Replace("-", "").Replace(" ", "").Trim
        If s.Length <> 22 OrElse Not s.All(AddressOf Char.IsDigit) Then Return False
        Return BloqueCBUValido(s.Substring(0, 8)) AndAlso BloqueCBUValido(s.Substring(8, 14))
    End Function

    Private Function BloqueCBUValido(ByVal bloque As String) As Boolean
        Dim pesos() As Integer = {3, 1, 7, 9}
        Dim suma As Integer = 0
        Dim n As Integer = bloque.Length - 1
        For i As Integer = 0 To n - 1
            ' weights run 3,1,7,9 from the digit next to the check digit leftwards
            suma += (AscW(bloque(n - 1 - i)) - 48) * pesos(i Mod 4)
        Next
        Dim digito As Integer = (10 - (suma Mod 10)) Mod 10
        Return digito = AscW(bloque(n)) - 48
    End Function

    ''' <summary>Drops a table if it exists, on the caller's transaction.</summary>
    Public Sub DROP_TABLE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String)
        If oSQLServerManagement.EXISTE_TABLA(trs, tabla) Then
            Using cmd As New SqlClient.SqlCommand("DROP TABLE " & tabla, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

    ''' <summary>Adds a column unless the table already has it.</summary>
    Public Sub ALTER_TABLE_ADD_COLUMN(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal columna As String, ByVal tipo As String)
        If Not oSQLServerManagement.COLUMNA_EXISTE(trs, tabla, columna) Then
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE " & tabla & " ADD " & columna & " " & tipo, trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

    ''' <summary>Renames a column when the old name exists and the new one does not.</summary>
    Public Sub ALTER_TABLE_RENAME_COLUMN(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal columna_anterior As String, ByVal columna_nueva As String)
        If oSQLServerManagement.COLUMNA_EXISTE(trs, tabla, columna_anterior) AndAlso Not oSQLServerManagement.COLUMNA_EXISTE(trs, tabla, columna_nueva) Then
            Using cmd As New SqlClient.SqlCommand("EXEC SP_RENAME @objeto, @nuevo, 'COLUMN'", trs.Connection, trs)
                cmd.Parameters.AddWithValue("@objeto", tabla & "." & columna_anterior)
                cmd.Parameters.AddWithValue("@nuevo", columna_nueva)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

End Module
