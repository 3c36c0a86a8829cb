''' <summary>
''' Shared work of the sales document classes (VENTAS_FACTURAS, VENTAS_REMITOS, RECIBOS ... and their
''' child tables), whose rows are keyed by REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO: reading one column
''' of a document, setting one, numbering a new one, and writing the rows of a typed table under a
''' document.
''' </summary>
Friend Module mVentasDatos

    ''' <summary>One column of one document; Nothing when the document or the value is missing.</summary>
    Friend Function VALOR_DOCUMENTO(ByVal tabla As String, ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Object
        Return ESCALAR_VENTAS("SELECT " & columna & " FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", trs,
                       "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Function

    ''' <summary>Scalar query with @REGISTRO_CUIT and the given name/value pairs (mDatosSQL), in trs or a connection of its own; NULL reads as Nothing.</summary>
    Friend Function ESCALAR_VENTAS(ByVal cSql As String, ByVal trs As SqlClient.SqlTransaction, ByVal ParamArray valores() As Object) As Object
        Dim r As Object = mDatosSQL.ESCALAR(trs, cSql, CON_CUIT(valores))
        If IsDBNull(r) Then Return Nothing
        Return r
    End Function

    Friend Function EJECUTAR_VENTAS(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal ParamArray valores() As Object) As Integer
        Return mDatosSQL.EJECUTAR(trs, cSql, CON_CUIT(valores))
    End Function

    ''' <summary>Runs a statement in a transaction of its own.</summary>
    Friend Function EJECUTAR_VENTAS_SOLO(ByVal cSql As String, ByVal ParamArray valores() As Object) As Integer
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                Dim n As Integer = EJECUTAR_VENTAS(trs, cSql, valores)
                trs.Commit()
                Return n
            End Using
        End Using
    End Function

    ''' <summary>The company's @REGISTRO_CUIT before the name/value pairs.</summary>
    Private Function CON_CUIT(ByVal valores() As Object) As Object()
        Return New Object() {"@REGISTRO_CUIT", REGISTRO_CUIT}.Concat(valores).ToArray()
    End Function

    ''' <summary>@REGISTRO_CUIT plus name/value pairs; Nothing is sent as NULL.</summary>
    Friend Sub PARAMETROS_VENTAS(ByVal cmd As SqlClient.SqlCommand, ByVal valores() As Object)
        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
        For i As Integer = 0 To valores.Length - 1 Step 2
            Dim v As Object = valores(i + 1)
            If v IsNot Nothing AndAlso TypeOf v Is [Enum] Then v = Convert.ToInt32(v)
            cmd.Parameters.AddWithValue(CStr(valores(i)), If(v, DBNull.Value))
        Next
    End Sub

    ''' <summary>Sets one column of one document.</summary>
    Friend Sub ASIGNA_DOCUMENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal valor As Object)
        EJECUTAR_VENTAS(trs, "UPDATE " & tabla & " SET " & columna & " = @VALOR WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                 "@VALOR", valor, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Next REGISTRO of a table for the company and local database: the highest plus 1 (1 for the first).</summary>
    Friend Function PROXIMO_REGISTRO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_local As Integer) As Integer
        Return CInt(ESCALAR_VENTAS("SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", trs, "@NUMERO_LOCAL", numero_local))
    End Function

    ''' <summary>Columns of a table as the database has them (read from an empty SELECT).</summary>
    Friend Function COLUMNAS_TABLA(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String) As List(Of String)
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT * FROM " & tabla & " WHERE 1 = 0", trs.Connection, trs))
            da.Fill(dt)
        End Using
        Return dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpperInvariant).ToList
    End Function

    ''' <summary>
    ''' Writes the live rows of a typed table under one document: every column the table and the
    ''' DataTable share is copied, the document's key is set, and a row without RENGLON gets its
    ''' position (1, 2 ...). Deleted rows are skipped; an unset date is stored as NULL.
    ''' </summary>
    Friend Sub INSERTAR_FILAS(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal filas As DataTable)
        If filas Is Nothing OrElse Not filas.Rows.Cast(Of DataRow).Any(Function(r) r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached) Then Return
        Dim columnas As List(Of String) = COLUMNAS_TABLA(trs, tabla)
        Dim comunes As List(Of String) = filas.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpperInvariant).
            Where(Function(c) columnas.Contains(c) AndAlso c <> "REGISTRO_CUIT" AndAlso c <> "NUMERO_LOCAL" AndAlso c <> "REGISTRO").ToList
        Dim renglon As Integer = 0
        For Each fila As DataRow In filas.Rows
            If fila.RowState = DataRowState.Deleted OrElse fila.RowState = DataRowState.Detached Then Continue For
            renglon += 1
            Dim nombres As New List(Of String) From {"REGISTRO_CUIT", "NUMERO_LOCAL", "REGISTRO"}
            Dim valores As New List(Of Object) From {"@NUMERO_LOCAL", numero_local, "@REGISTRO", registro}
            For Each c As String In comunes
                Dim v As Object = fila(c)
                If c = "RENGLON" AndAlso (IsDBNull(v) OrElse CInt(v) = 0) Then v = renglon
                nombres.Add(c)
                valores.Add("@" & c)
                valores.Add(VALOR_COLUMNA(v))
            Next
            If columnas.Contains("RENGLON") AndAlso Not nombres.Contains("RENGLON") Then
                nombres.Add("RENGLON")
                valores.Add("@RENGLON")
                valores.Add(renglon)
            End If
            EJECUTAR_VENTAS(trs, "INSERT INTO " & tabla & " (" & String.Join(", ", nombres) & ") VALUES (" & String.Join(", ", nombres.Select(Function(n) "@" & n)) & ")", valores.ToArray)
        Next
    End Sub

    ''' <summary>Value of a row's column for a parameter: DBNull and a Date holding Nothing (Date.MinValue) go as NULL.</summary>
    Friend Function VALOR_COLUMNA(ByVal v As Object) As Object
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        If TypeOf v Is Date Then Return FECHA_O_NULO(CDate(v))
        Return v
    End Function

    ''' <summary>Deletes the rows of a child table under one document.</summary>
    Friend Sub BORRAR_FILAS(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_local As Integer, ByVal registro As Integer)
        EJECUTAR_VENTAS(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Date for a parameter: an unset date (Nothing or MinValue) goes as NULL.</summary>
    Friend Function FECHA_O_NULO(ByVal fecha As Date) As Object
        If fecha = Nothing OrElse fecha = Date.MinValue Then Return Nothing
        Return fecha
    End Function

    ''' <summary>Number for a parameter: the MinValue marker the callers use for "none" goes as NULL.</summary>
    Friend Function NUMERO_O_NULO(ByVal numero As Long) As Object
        If numero = Integer.MinValue OrElse numero = Short.MinValue OrElse numero = Long.MinValue Then Return Nothing
        Return numero
    End Function

    ''' <summary>INSERT of a document in this local database with the next register, from column/value pairs; returns the register.</summary>
    Friend Function INSERTAR_DOCUMENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal valores As List(Of Object)) As Integer
        Dim numero_local As Integer = P_NUMERO_LOCAL
        Dim registro As Integer = PROXIMO_REGISTRO(trs, tabla, numero_local)
        Dim todos As New List(Of Object)(valores)
        todos.AddRange({"NUMERO_LOCAL", numero_local, "REGISTRO", registro, "F_ALTA", Date.Now})
        Dim nombres As List(Of String) = Enumerable.Range(0, todos.Count \ 2).Select(Function(k) CStr(todos(2 * k))).ToList
        Dim parametros As New List(Of Object)
        For k As Integer = 0 To nombres.Count - 1
            parametros.Add("@" & nombres(k))
            parametros.Add(todos(2 * k + 1))
        Next
        EJECUTAR_VENTAS(trs, "INSERT INTO " & tabla & " (REGISTRO_CUIT, " & String.Join(", ", nombres) & ") VALUES (@REGISTRO_CUIT, " & String.Join(", ", nombres.Select(Function(x) "@" & x)) & ")", parametros.ToArray)
        Return registro
    End Function

    ''' <summary>UPDATE of one document from column/value pairs.</summary>
    Friend Sub ACTUALIZAR_DOCUMENTO(ByVal trs As SqlClient.SqlTransaction, ByVal tabla As String, ByVal numero_local As Integer, ByVal registro As Integer, ByVal valores As List(Of Object))
        Dim asignaciones As New List(Of String)
        Dim parametros As New List(Of Object) From {"@NUMERO_LOCAL", numero_local, "@REGISTRO", registro}
        For k As Integer = 0 To valores.Count \ 2 - 1
            asignaciones.Add(CStr(valores(2 * k)) & " = @" & CStr(valores(2 * k)))
            parametros.Add("@" & CStr(valores(2 * k)))
            parametros.Add(valores(2 * k + 1))
        Next
        EJECUTAR_VENTAS(trs, "UPDATE " & tabla & " SET " & String.Join(", ", asignaciones) & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", parametros.ToArray)
    End Sub
End Module
