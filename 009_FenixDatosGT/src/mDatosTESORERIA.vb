''' <summary>
''' Shared plumbing of the treasury and accounting classes: runs one statement on the caller's
''' transaction, or on a connection of its own when trs is Nothing, with the values as parameters
''' given in name/value pairs. @REGISTRO_CUIT is always the current company (mDB.REGISTRO_CUIT).
''' </summary>
Friend Module mDatosTESORERIA

    Private Function COMANDO(ByVal cSql As String, ByVal cn As SqlClient.SqlConnection, ByVal trs As SqlClient.SqlTransaction, ByVal pares() As Object) As SqlClient.SqlCommand
        Dim cmd As New SqlClient.SqlCommand(cSql, cn, trs)
        If cSql.IndexOf("@REGISTRO_CUIT", StringComparison.OrdinalIgnoreCase) >= 0 Then cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
        For i As Integer = 0 To pares.Length - 2 Step 2
            Dim v As Object = pares(i + 1)
            If v Is Nothing Then v = DBNull.Value
            If TypeOf v Is [Enum] Then v = Convert.ChangeType(v, [Enum].GetUnderlyingType(v.GetType()))
            If TypeOf v Is Date AndAlso CDate(v) = Date.MinValue Then v = DBNull.Value
            cmd.Parameters.AddWithValue(CStr(pares(i)), v)
        Next
        Return cmd
    End Function

    Friend Function EJECUTAR_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal ParamArray pares() As Object) As Integer
        If trs IsNot Nothing Then
            Using cmd = COMANDO(cSql, trs.Connection, trs, pares)
                Return cmd.ExecuteNonQuery()
            End Using
        End If
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cmd = COMANDO(cSql, cn, Nothing, pares)
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>The first column of the first row, or Nothing when there is no row or it is NULL.</summary>
    Friend Function ESCALAR_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal ParamArray pares() As Object) As Object
        Dim r As Object
        If trs IsNot Nothing Then
            Using cmd = COMANDO(cSql, trs.Connection, trs, pares)
                r = cmd.ExecuteScalar()
            End Using
        Else
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using cmd = COMANDO(cSql, cn, Nothing, pares)
                    r = cmd.ExecuteScalar()
                End Using
            End Using
        End If
        If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
        Return r
    End Function

    ''' <summary>Fills tabla (a new DataTable when Nothing) and returns it.</summary>
    Friend Function LLENAR_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As DataTable, ByVal cSql As String, ByVal ParamArray pares() As Object) As DataTable
        If tabla Is Nothing Then tabla = New DataTable
        If trs IsNot Nothing Then
            Using da As New SqlClient.SqlDataAdapter(COMANDO(cSql, trs.Connection, trs, pares))
                da.Fill(tabla)
            End Using
        Else
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using da As New SqlClient.SqlDataAdapter(COMANDO(cSql, cn, Nothing, pares))
                    da.Fill(tabla)
                End Using
            End Using
        End If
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

    ''' <summary>The column names of a table, read from an empty SELECT on the transaction.</summary>
    Friend Function COLUMNAS_TESORERIA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As List(Of String)
        Dim r As New List(Of String)
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM " & tabla & " WHERE 1 = 0", trs.Connection, trs)
            Using rd = cmd.ExecuteReader()
                For i As Integer = 0 To rd.FieldCount - 1
                    r.Add(rd.GetName(i).ToUpperInvariant())
                Next
            End Using
        End Using
        Return r
    End Function
End Module
