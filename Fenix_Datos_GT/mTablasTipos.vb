''' <summary>
''' Shared work of the TIPOS_* lookup tables: each has TIPO (the code that the program stores and
''' compares through its enum), DESCRIPCION and COMENTARIOS, plus the columns of its own kind. The
''' fixed rows come from the enum: one row per value, described by its first declared name.
''' </summary>
Friend Module mTablasTipos

    ''' <summary>TIPO is SMALLINT, or the type of the columns that store it where the screens cast a list's SelectedValue to it (INT for an enum, TINYINT for CByte).</summary>
    Friend Sub CREATE_TABLA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, Optional ByVal columnas As String = "", Optional ByVal tipo As String = "SMALLINT")
        Using cmd As New SqlClient.SqlCommand("CREATE TABLE " & tabla & " (TIPO " & tipo & " NOT NULL, DESCRIPCION NVARCHAR(100), COMENTARIOS NVARCHAR(255)" & columnas & ", CONSTRAINT PK_" & tabla & " PRIMARY KEY CLUSTERED (TIPO))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>"NOTA_DE_CREDITO" gives "NOTA DE CREDITO".</summary>
    Friend Function DESCRIPCION_DE_NOMBRE(ByVal nombre As String) As String
        Return nombre.Trim("_"c).Replace("_", " ").ToUpperInvariant
    End Function

    Friend Function EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal tipo As Integer) As Boolean
        Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM " & tabla & " WHERE TIPO = @TIPO", trs.Connection, trs)
            cmd.Parameters.AddWithValue("@TIPO", tipo)
            Return CInt(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ''' <summary>Adds a row unless its TIPO is there. Extra values go to the named columns.</summary>
    Friend Sub INSERTAR_SI_FALTA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal tipo As Integer, ByVal descripcion As String, ByVal comentarios As String, ByVal ParamArray extra() As Object)
        If EXISTE(trs, tabla, tipo) Then Exit Sub
        INSERTAR(trs, tabla, tipo, descripcion, comentarios, extra)
    End Sub

    Friend Sub INSERTAR(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal tipo As Integer, ByVal descripcion As String, ByVal comentarios As String, ByVal ParamArray extra() As Object)
        Dim columnas As String = "TIPO, DESCRIPCION, COMENTARIOS"
        Dim valores As String = "@TIPO, @DESCRIPCION, @COMENTARIOS"
        Using cmd As New SqlClient.SqlCommand()
            cmd.Connection = trs.Connection
            cmd.Transaction = trs
            cmd.Parameters.AddWithValue("@TIPO", tipo)
            cmd.Parameters.AddWithValue("@DESCRIPCION", descripcion)
            cmd.Parameters.AddWithValue("@COMENTARIOS", If(comentarios, ""))
            For i As Integer = 0 To extra.Length - 2 Step 2
                columnas &= ", " & CStr(extra(i))
                valores &= ", @P" & i
                cmd.Parameters.AddWithValue("@P" & i, If(extra(i + 1), DBNull.Value))
            Next
            cmd.CommandText = "INSERT INTO " & tabla & " (" & columnas & ") VALUES (" & valores & ")"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>One row per distinct value of the enum that the table has not got yet.</summary>
    Friend Sub INICIALIZA_ENUM(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal tipo_enum As Type, Optional ByVal desde As Integer = Integer.MinValue)
        Dim vistos As New HashSet(Of Integer)
        ' Fields come in declaration order, so of several names of one value the first declared describes it.
        For Each campo As Reflection.FieldInfo In tipo_enum.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
            Dim valor As Integer = Convert.ToInt32(campo.GetValue(Nothing))
            If valor < desde OrElse Not vistos.Add(valor) Then Continue For
            INSERTAR_SI_FALTA(trs, tabla, valor, DESCRIPCION_DE_NOMBRE(campo.Name), "")
        Next
    End Sub

    Friend Function CAMPO(ByVal tabla As String, ByVal columna As String, ByVal tipo As Integer) As Object
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT " & columna & " FROM " & tabla & " WHERE TIPO = @TIPO", cn)
                cmd.Parameters.AddWithValue("@TIPO", tipo)
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing Then Return DBNull.Value
                Return v
            End Using
        End Using
    End Function

    Friend Function TEXTO(ByVal tabla As String, ByVal columna As String, ByVal tipo As Integer) As String
        Dim v As Object = CAMPO(tabla, columna, tipo)
        If v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    Friend Function EXISTE(ByVal tabla As String, ByVal tipo As Integer) As Boolean
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM " & tabla & " WHERE TIPO = @TIPO", cn)
                cmd.Parameters.AddWithValue("@TIPO", tipo)
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

End Module
