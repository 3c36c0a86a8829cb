''' <summary>
''' Shared plumbing of the treasury and accounting classes: runs one statement on the caller's
''' transaction, or on a connection of its own when trs is Nothing, with the values as parameters
''' given in name/value pairs. @REGISTRO_CUIT is always the current company (mDB.REGISTRO_CUIT).
''' </summary>
Friend Module mDatosTESORERIA

    ''' <summary>The company's @REGISTRO_CUIT before the name/value pairs, when the statement names it.</summary>
    Private Function CON_CUIT(ByVal cSql As String, ByVal pares() As Object) As Object()
        If cSql.IndexOf("@REGISTRO_CUIT", StringComparison.OrdinalIgnoreCase) < 0 Then Return pares
        Return New Object() {"@REGISTRO_CUIT", REGISTRO_CUIT}.Concat(pares).ToArray()
    End Function

    Friend Function EJECUTAR_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal ParamArray pares() As Object) As Integer
        Return mDatosSQL.EJECUTAR(trs, cSql, CON_CUIT(cSql, pares))
    End Function

    ''' <summary>The first column of the first row, or Nothing when there is no row or it is NULL.</summary>
    Friend Function ESCALAR_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal ParamArray pares() As Object) As Object
        Dim r As Object = mDatosSQL.ESCALAR(trs, cSql, CON_CUIT(cSql, pares))
        If IsDBNull(r) Then Return Nothing
        Return r
    End Function

    ''' <summary>Fills tabla (a new DataTable when Nothing) and returns it.</summary>
    Friend Function LLENAR_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As DataTable, ByVal cSql As String, ByVal ParamArray pares() As Object) As DataTable
        If tabla Is Nothing Then tabla = New DataTable
        mDatosSQL.LLENAR(trs, tabla, cSql, CON_CUIT(cSql, pares))
        Return tabla
    End Function

    ''' <summary>
    ''' Creates a table that hangs from a treasury entry: the entry's key (REGISTRO_CUIT,
    ''' NUMERO_LOCAL, REGISTRO) and columnas. With clave the primary key is the entry's key plus
    ''' those columns ("" for one row per entry); without it the entry's key gets a plain index.
    ''' </summary>
    Friend Sub CREATE_TABLA_ASIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal columnas As String, Optional ByVal clave As String = Nothing)
        Dim cSql As String = "CREATE TABLE " & tabla & " (REGISTRO_CUIT INT NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, REGISTRO INT NOT NULL, " & columnas
        If clave IsNot Nothing Then
            EJECUTAR_TESORERIA(trs, cSql & ", CONSTRAINT PK_" & tabla & " PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO" & If(clave = "", "", ", " & clave) & "))")
        Else
            EJECUTAR_TESORERIA(trs, cSql & ")")
            EJECUTAR_TESORERIA(trs, "CREATE INDEX IX_" & tabla & " ON " & tabla & " (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)")
        End If
    End Sub

End Module
