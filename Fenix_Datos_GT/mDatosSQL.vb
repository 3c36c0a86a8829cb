''' <summary>
''' Shared work of the data classes of purchases, weighbridge, stock, costs, production, transport and the other tables
''' kept per company: run one parameterised statement, inside the caller's transaction when one is
''' given, else on a connection of its own. Parameters go in pairs: name, value (Nothing = NULL).
''' A class, not a module, so that its names never clash with other modules' unqualified calls.
''' </summary>
Friend NotInheritable Class mDatosSQL

    Private Shared Sub PARAMETROS(ByVal cmd As SqlClient.SqlCommand, ByVal p() As Object)
        For i As Integer = 0 To p.Length - 2 Step 2
            Dim v As Object = p(i + 1)
            ' An unset Date (1/1/0001) does not fit in DATETIME: it is stored as NULL.
            If v Is Nothing OrElse (TypeOf v Is Date AndAlso CDate(v) = Date.MinValue) Then v = DBNull.Value
            If TypeOf v Is [Enum] Then v = Convert.ChangeType(v, [Enum].GetUnderlyingType(v.GetType()))
            cmd.Parameters.AddWithValue(CStr(p(i)), v)
        Next
    End Sub

    Friend Shared Function EJECUTAR(ByVal trs As SqlClient.SqlTransaction, ByVal sql As String, ByVal ParamArray p() As Object) As Integer
        If trs Is Nothing Then
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlClient.SqlCommand(sql, cn)
                    PARAMETROS(cmd, p)
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        Using cmd As New SqlClient.SqlCommand(sql, trs.Connection, trs)
            PARAMETROS(cmd, p)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The first column of the first row; DBNull.Value when there is no row.</summary>
    Friend Shared Function ESCALAR(ByVal trs As SqlClient.SqlTransaction, ByVal sql As String, ByVal ParamArray p() As Object) As Object
        Dim v As Object
        If trs Is Nothing Then
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlClient.SqlCommand(sql, cn)
                    PARAMETROS(cmd, p)
                    v = cmd.ExecuteScalar()
                End Using
            End Using
        Else
            Using cmd As New SqlClient.SqlCommand(sql, trs.Connection, trs)
                PARAMETROS(cmd, p)
                v = cmd.ExecuteScalar()
            End Using
        End If
        If v Is Nothing Then Return DBNull.Value
        Return v
    End Function

    Friend Shared Function TABLA(ByVal trs As SqlClient.SqlTransaction, ByVal sql As String, ByVal ParamArray p() As Object) As DataTable
        Dim dt As New DataTable
        LLENAR(trs, dt, sql, p)
        Return dt
    End Function

    Friend Shared Sub LLENAR(ByVal trs As SqlClient.SqlTransaction, ByVal dt As DataTable, ByVal sql As String, ByVal ParamArray p() As Object)
        If trs Is Nothing Then
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlClient.SqlCommand(sql, cn)
                    PARAMETROS(cmd, p)
                    Using da As New SqlClient.SqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                End Using
            End Using
        Else
            Using cmd As New SqlClient.SqlCommand(sql, trs.Connection, trs)
                PARAMETROS(cmd, p)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End If
    End Sub

    Friend Shared Function EXISTE_FILA(ByVal trs As SqlClient.SqlTransaction, ByVal sql As String, ByVal ParamArray p() As Object) As Boolean
        Return ESCALAR(trs, sql, p) IsNot DBNull.Value
    End Function

    Friend Shared Function A_TEXTO(ByVal v As Object) As String
        If v Is Nothing OrElse v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Friend Shared Function A_DECIMAL(ByVal v As Object) As Decimal
        If v Is Nothing OrElse v Is DBNull.Value Then Return 0D
        Return CDec(v)
    End Function

    Friend Shared Function A_ENTERO(ByVal v As Object) As Integer
        If v Is Nothing OrElse v Is DBNull.Value Then Return 0
        Return CInt(v)
    End Function

    Friend Shared Function A_BOOLEANO(ByVal v As Object) As Boolean
        If v Is Nothing OrElse v Is DBNull.Value Then Return False
        Return CBool(v)
    End Function

    Friend Shared Function A_FECHA(ByVal v As Object) As Date
        If v Is Nothing OrElse v Is DBNull.Value Then Return Nothing
        Return CDate(v)
    End Function

    ''' <summary>Runs the CREATE TABLE text in the caller's transaction.</summary>
    Friend Shared Sub CREAR(ByVal trs As SqlClient.SqlTransaction, ByVal sql As String)
        EJECUTAR(trs, sql)
    End Sub

    ''' <summary>The next key: MAX(columna) + 1 among the company's rows of the table, 1 when empty.</summary>
    Friend Shared Function PROXIMO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal columna As String) As Integer
        Return A_ENTERO(ESCALAR(trs, "SELECT MAX(" & columna & ") FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT)) + 1
    End Function

End Class
