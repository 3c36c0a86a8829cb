' SQL Server stand-in: one client session on PostgreSQL (Npgsql): runs rewritten statements, transactions, IF/@@ROWCOUNT, SQL Server result types.
Imports Npgsql
Imports NpgsqlTypes

Public Class Session
    Implements IDisposable

    Public DatabaseName As String
    Private conn As NpgsqlConnection
    Private tx As NpgsqlTransaction
    Private txId As Long
    Private Shared txCounter As Long
    Private lastRowCount As Long
    Private ReadOnly columnTypes As New Dictionary(Of String, String)
    ' bumped by every DDL statement in any session, so that no session keeps column types an ALTER changed
    Private Shared ddlGeneration As Integer
    Private cacheGeneration As Integer
    Private txHadDdl As Boolean
    Private currentCmd As NpgsqlCommand
    Public Cancelled As Boolean

    ''' <summary>Attention from the client: cancels the running statement.</summary>
    Public Sub Cancel()
        Cancelled = True
        Try
            currentCmd?.Cancel()
        Catch
        End Try
    End Sub

    Public Sub New(database As String)
        Open(database)
    End Sub

    ''' <summary>Maps a SQL Server database name to the PostgreSQL database (master is postgres; case is ignored).</summary>
    Private Sub Open(database As String)
        If conn IsNot Nothing Then
            conn.Dispose()
            conn = Nothing
        End If
        Dim pgName = ResolveDatabase(database)
        If pgName Is Nothing Then Throw New InvalidOperationException("Database '" & database & "' does not exist.")
        Program.EnsureBootstrapped(pgName)
        conn = New NpgsqlConnection(Program.ConnectionString(pgName))
        conn.Open()
        DatabaseName = If(pgName = "postgres", "master", pgName)
        columnTypes.Clear()
    End Sub

    Public Shared Function ResolveDatabase(database As String) As String
        If String.IsNullOrEmpty(database) OrElse database.Equals("master", StringComparison.OrdinalIgnoreCase) Then Return "postgres"
        Using c As New NpgsqlConnection(Program.ConnectionString("postgres"))
            c.Open()
            Using cmd As New NpgsqlCommand("SELECT datname FROM pg_database WHERE lower(datname) = lower($1) AND datallowconn", c)
                cmd.Parameters.AddWithValue(database)
                Return TryCast(cmd.ExecuteScalar(), String)
            End Using
        End Using
    End Function

    Public Sub Reset(keepTransaction As Boolean)
        If Not keepTransaction AndAlso tx IsNot Nothing Then
            Try
                tx.Rollback()
            Catch
            End Try
            tx = Nothing
        End If
    End Sub

    Public Function BeginTransaction() As Long
        If tx IsNot Nothing Then Throw New InvalidOperationException("A transaction is already open.")
        tx = conn.BeginTransaction()
        txId = Threading.Interlocked.Increment(txCounter)
        Return txId
    End Function

    Public Function Commit() As Long
        If tx Is Nothing Then Throw New InvalidOperationException("The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        tx.Commit()
        tx = Nothing
        If txHadDdl Then Threading.Interlocked.Increment(ddlGeneration)
        txHadDdl = False
        Return txId
    End Function

    Public Function Rollback() As Long
        If tx Is Nothing Then Throw New InvalidOperationException("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        tx.Rollback()
        tx = Nothing
        Return txId
    End Function

    ''' <summary>Runs a batch (or the statement of an sp_executesql call) and writes its results and DONE tokens.</summary>
    Public Sub ExecuteBatch(sql As String, params As Dictionary(Of String, TdsParam), w As TdsWriter, inRpc As Boolean)
        Dim doneToken = If(inRpc, &HFF, &HFD)
        Dim ok = True
        Try
            Dim stmts = ParseBatch(sql)
            For Each st In stmts
                RunStmt(st, params, w, doneToken)
            Next
        Catch ex As Exception
            ok = False
            Dim msg = ex.Message
            If TypeOf ex Is PostgresException Then msg = DirectCast(ex, PostgresException).MessageText & " (" & DirectCast(ex, PostgresException).SqlState & ")"
            Console.Error.WriteLine("ERROR " & If(TypeOf ex Is PostgresException, msg, ex.ToString()) & " IN " & sql)
            ' Every failure reaches the client as error number 50000 carrying the message text,
            ' whereas SQL Server reports each error under its own number.
            w.Error(50000, msg)
        End Try
        If inRpc Then
            w.ReturnStatus(If(ok, 0, 1))
            w.Done(&HFE, If(ok, TdsWriter.DONE_FINAL, TdsWriter.DONE_ERROR), &HE0, 0)
        Else
            w.Done(&HFD, If(ok, TdsWriter.DONE_FINAL, TdsWriter.DONE_ERROR), 0, 0)
        End If
    End Sub

    Private Sub RunStmt(st As TStmt, params As Dictionary(Of String, TdsParam), w As TdsWriter, doneToken As Integer)
        If TypeOf st Is BlockStmt Then
            For Each s In DirectCast(st, BlockStmt).Items
                RunStmt(s, params, w, doneToken)
            Next
        ElseIf TypeOf st Is IfStmt Then
            Dim ifs = DirectCast(st, IfStmt)
            Dim cond As New List(Of Tok) From {New Tok(TokKind.Word, "SELECT"), New Tok(TokKind.Word, "CASE"), New Tok(TokKind.Word, "WHEN")}
            For Each t In ifs.Cond
                cond.Add(SysVarValue(t))
            Next
            cond.Add(New Tok(TokKind.Word, "THEN"))
            cond.Add(New Tok(TokKind.Num, "1"))
            cond.Add(New Tok(TokKind.Word, "ELSE"))
            cond.Add(New Tok(TokKind.Num, "0"))
            cond.Add(New Tok(TokKind.Word, "END"))
            Dim rw = Rewrite(cond, Function(q, names) Describe(q, names, params))
            Dim v = Convert.ToInt32(WithRetry(rw, params, Function(cmd) cmd.ExecuteScalar()))
            If v = 1 Then
                RunStmt(ifs.ThenStmt, params, w, doneToken)
            ElseIf ifs.ElseStmt IsNot Nothing Then
                RunStmt(ifs.ElseStmt, params, w, doneToken)
            End If
        Else
            Dim toks = DirectCast(st, PlainStmt).Toks.Select(Function(t) SysVarValue(t)).ToList()
            If toks.Count > 0 AndAlso toks(0).IsWord("EXEC", "EXECUTE") Then
                ' procedure arguments (EXEC SP_RENAME @objeto, @nuevo) are passed as their values
                For i = 0 To toks.Count - 1
                    Dim tp As TdsParam = Nothing
                    If toks(i).Kind = TokKind.Param AndAlso params.TryGetValue(toks(i).Text, tp) AndAlso tp.Value IsNot Nothing Then toks(i) = New Tok(TokKind.Str, TdsWriter.TextOf(tp.Value))
                Next
            End If
            RunPlain(Rewrite(toks, Function(q, names) Describe(q, names, params)), params, w, doneToken)
        End If
    End Sub

    ''' <summary>The column names of a query, as PostgreSQL gives them.</summary>
    Private Function Describe(sql As String, names As List(Of String), params As Dictionary(Of String, TdsParam)) As List(Of String)
        Dim rw As New Rewritten With {.Sql = "SELECT * FROM (" & sql & ") AS tds_source LIMIT 0", .ParamNames = names}
        Return WithRetry(rw, params, Function(cmd)
                                         Using rd = cmd.ExecuteReader()
                                             Return Enumerable.Range(0, rd.FieldCount).Select(Function(i) rd.GetName(i)).ToList()
                                         End Using
                                     End Function)
    End Function

    Private Function SysVarValue(t As Tok) As Tok
        If t.Kind <> TokKind.SysVar Then Return t
        Select Case t.U
            Case "@@ROWCOUNT" : Return New Tok(TokKind.Num, lastRowCount.ToString())
            ' @@TRANCOUNT is only ever 0 or 1 in this stub, unlike SQL Server, where each nested
            ' BEGIN TRANSACTION raises it by one.
            Case "@@TRANCOUNT" : Return New Tok(TokKind.Num, If(tx Is Nothing, "0", "1"))
            ' @@VERSION gives this fixed string here rather than the build details a real SQL
            ' Server reports.
            Case "@@VERSION" : Return New Tok(TokKind.Str, "Microsoft SQL Server 2016 (SQL Server stand-in on PostgreSQL)")
            Case "@@SERVERNAME" : Return New Tok(TokKind.Str, Environment.MachineName)
            Case "@@SPID" : Return New Tok(TokKind.Num, conn.ProcessID.ToString())
        End Select
        ' Any other system variable, such as @@ERROR or @@IDENTITY, throws here, whereas SQL
        ' Server returns a value for it.
        Throw New NotSupportedException(t.Text & " is not supported")
    End Function

    Private Function WithSavepoint(Of T)(f As Func(Of T)) As T
        If Cancelled Then Throw New OperationCanceledException("Operation cancelled by user.")
        If tx Is Nothing Then Return f()
        tx.Save("tds_stmt")
        Try
            Dim r = f()
            tx.Release("tds_stmt")
            Return r
        Catch
            tx.Rollback("tds_stmt")
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Builds the command. Mode 0 types parameters as the client sent them (strings untyped); mode 1 sends every
    ''' value untyped so PostgreSQL converts it to what its use needs, as SQL Server converts implicitly
    ''' (a number compared with an nvarchar column); mode 2 types strings as text where nothing else gives a type.
    ''' </summary>
    Private Function MakeCommand(rw As Rewritten, params As Dictionary(Of String, TdsParam), Optional mode As Integer = 0) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(rw.Sql, conn, tx)
        cmd.CommandTimeout = 0
        currentCmd = cmd
        For Each nm In rw.ParamNames
            Dim tp As TdsParam = Nothing
            If Not params.TryGetValue(nm, tp) Then Throw New InvalidOperationException("Must declare the scalar variable """ & nm & """.")
            Dim p As New NpgsqlParameter()
            Dim v = If(tp.Value, DBNull.Value)
            Select Case tp.Type
                Case "INT" : p.NpgsqlDbType = NpgsqlDbType.Integer
                Case "SMALLINT", "TINYINT", "BIT" : p.NpgsqlDbType = NpgsqlDbType.Smallint
                Case "BIGINT" : p.NpgsqlDbType = NpgsqlDbType.Bigint
                Case "DECIMAL" : p.NpgsqlDbType = NpgsqlDbType.Numeric
                Case "FLOAT" : p.NpgsqlDbType = NpgsqlDbType.Double
                Case "REAL" : p.NpgsqlDbType = NpgsqlDbType.Real
                Case "DATETIME" : p.NpgsqlDbType = NpgsqlDbType.Timestamp
                    If TypeOf v Is DateTime Then v = DateTime.SpecifyKind(DirectCast(v, DateTime), DateTimeKind.Unspecified)
                Case "DATE" : p.NpgsqlDbType = NpgsqlDbType.Date
                Case "TIME" : p.NpgsqlDbType = NpgsqlDbType.Time
                Case "BINARY" : p.NpgsqlDbType = NpgsqlDbType.Bytea
                Case "GUID" : p.NpgsqlDbType = NpgsqlDbType.Uuid
                Case Else : p.NpgsqlDbType = NpgsqlDbType.Unknown ' strings: PostgreSQL types them from their use
            End Select
            If mode = 1 AndAlso tp.Type <> "BINARY" AndAlso v IsNot DBNull.Value Then
                p.NpgsqlDbType = NpgsqlDbType.Unknown
                If TypeOf v Is DateTime Then
                    v = DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
                Else
                    v = TdsWriter.TextOf(v)
                End If
            ElseIf mode = 2 AndAlso tp.Type = "STRING" Then
                p.NpgsqlDbType = NpgsqlDbType.Text
            End If
            p.Value = v
            cmd.Parameters.Add(p)
        Next
        Return cmd
    End Function

    Private Sub RunPlain(rw As Rewritten, params As Dictionary(Of String, TdsParam), w As TdsWriter, doneToken As Integer)
        Select Case rw.Special
            Case "NOOP"
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "CREATE_DATABASE"
                Program.CreateDatabase(rw.SpecialArg)
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "DROP_DATABASE"
                Program.DropDatabase(rw.SpecialArg)
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "CREATE_PROCEDURE", "ALTER_PROCEDURE", "DROP_PROCEDURE"
                Dim sqlText = If(rw.Special = "CREATE_PROCEDURE", "INSERT INTO ""SYS"".""PROCEDURES"" (""NAME"", ""DEFINITION"") VALUES (upper($1), $2)",
                              If(rw.Special = "ALTER_PROCEDURE", "UPDATE ""SYS"".""PROCEDURES"" SET ""DEFINITION"" = $2 WHERE ""NAME"" = upper($1)",
                                 "DELETE FROM ""SYS"".""PROCEDURES"" WHERE ""NAME"" = upper($1) AND $2 IS NOT NULL"))
                Using cmd As New NpgsqlCommand(sqlText, conn, tx)
                    cmd.Parameters.AddWithValue(rw.SpecialArg)
                    cmd.Parameters.AddWithValue(rw.Sql)
                    If WithSavepoint(Function() cmd.ExecuteNonQuery()) = 0 Then Throw New InvalidOperationException("Cannot find the procedure '" & rw.SpecialArg & "'.")
                End Using
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "ALTER_DATABASE"
                If ResolveDatabase(rw.SpecialArg) Is Nothing Then Throw New InvalidOperationException("Database '" & rw.SpecialArg & "' does not exist.")
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "USE"
                Dim db = rw.SpecialArg
                Open(db)
                w.EnvChange(1, DatabaseName, db)
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "BEGIN_TRAN"
                ' A BEGIN TRANSACTION inside an open transaction does nothing here, so the next
                ' COMMIT ends the whole transaction; SQL Server instead nests it and commits only
                ' at the outermost COMMIT.
                If tx Is Nothing Then BeginTransaction()
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "COMMIT"
                Commit()
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
            Case "ROLLBACK"
                Rollback()
                w.Done(doneToken, TdsWriter.DONE_MORE, 0, 0)
                Return
        End Select
        If rw.IsDdl Then
            Threading.Interlocked.Increment(ddlGeneration)
            txHadDdl = tx IsNot Nothing
        End If
        Dim result = WithRetry(rw, params, Function(cmd) Fetch(cmd, rw))
        Dim curCmd = 0
        Select Case rw.Kind
            Case "SELECT" : curCmd = &HC1
            Case "INSERT" : curCmd = &HC3
            Case "DELETE" : curCmd = &HC4
            Case "UPDATE" : curCmd = &HC5
        End Select
        If result.Columns IsNot Nothing Then
            w.ColMetadata(result.Columns)
            For Each row In result.Rows
                w.Row(result.Columns, row)
            Next
            lastRowCount = result.Rows.Count
            w.Done(doneToken, TdsWriter.DONE_MORE Or TdsWriter.DONE_COUNT, &HC1, result.Rows.Count)
        ElseIf rw.IsDdl OrElse result.RecordsAffected < 0 Then
            lastRowCount = 0
            w.Done(doneToken, TdsWriter.DONE_MORE, curCmd, 0)
        Else
            lastRowCount = result.RecordsAffected
            w.Done(doneToken, TdsWriter.DONE_MORE Or TdsWriter.DONE_COUNT, curCmd, result.RecordsAffected)
        End If
    End Sub

    ''' <summary>Runs f on the statement; when PostgreSQL finds no operator or type for a typed parameter, runs it again with the parameters untyped.</summary>
    Private Function WithRetry(Of T)(rw As Rewritten, params As Dictionary(Of String, TdsParam), f As Func(Of NpgsqlCommand, T)) As T
        Dim mode = 0
        Do
            Using cmd = MakeCommand(rw, params, mode)
                Try
                    Return WithSavepoint(Function() f(cmd))
                Catch ex As PostgresException When ex.SqlState = "42804" AndAlso ex.Position > 0 AndAlso ex.MessageText.StartsWith("CASE types ")
                    ' CASE results of text and a number: SQL Server converts them to the type of higher precedence
                    Dim m = Text.RegularExpressions.Regex.Match(ex.MessageText, "^CASE types (.+) and (.+) cannot be matched$")
                    Dim rw2 = If(m.Success, CastCaseResults(rw, ex.Position, m.Groups(1).Value, m.Groups(2).Value), Nothing)
                    If rw2 Is Nothing Then Throw
                    rw = rw2
                Catch ex As PostgresException When rw.ParamNames.Count > 0 AndAlso mode = 0 AndAlso (ex.SqlState = "42883" OrElse ex.SqlState = "42804" OrElse ex.SqlState = "42P18")
                    mode = If(ex.SqlState = "42P18", 2, 1)
                End Try
            End Using
        Loop
    End Function

    Private Class FetchResult
        Public Columns As List(Of TdsColumn)
        Public Rows As New List(Of Object())
        Public RecordsAffected As Integer
    End Class

    Private Function Fetch(cmd As NpgsqlCommand, rw As Rewritten) As FetchResult
        Dim r As New FetchResult
        Dim schema As IReadOnlyList(Of Schema.NpgsqlDbColumn) = Nothing
        Using rd = cmd.ExecuteReader()
            If rd.FieldCount > 0 Then
                schema = rd.GetColumnSchema()
                While rd.Read()
                    Dim vals(rd.FieldCount - 1) As Object
                    rd.GetValues(vals)
                    For k = 0 To vals.Length - 1
                        If vals(k) Is Nothing Then vals(k) = DBNull.Value
                    Next
                    r.Rows.Add(vals)
                End While
            End If
            r.RecordsAffected = rd.RecordsAffected
        End Using
        If schema IsNot Nothing Then
            r.Columns = New List(Of TdsColumn)
            For i = 0 To schema.Count - 1
                r.Columns.Add(ColumnFor(schema(i), i, r.Rows, rw))
            Next
        End If
        Return r
    End Function

    ''' <summary>Declared type (domain name) of a table column, from pg_attribute.</summary>
    Private Function DeclaredType(tableOid As UInteger, attnum As Short) As String
        Dim key = tableOid.ToString() & ":" & attnum.ToString()
        Dim t As String = Nothing
        Dim gen = Threading.Volatile.Read(ddlGeneration)
        If gen <> cacheGeneration Then
            columnTypes.Clear()
            cacheGeneration = gen
        End If
        If columnTypes.TryGetValue(key, t) Then Return t
        Using cmd As New NpgsqlCommand("SELECT t.typname FROM pg_attribute a JOIN pg_type t ON t.oid = a.atttypid WHERE a.attrelid = $1 AND a.attnum = $2", conn, tx)
            cmd.Parameters.Add(New NpgsqlParameter With {.NpgsqlDbType = NpgsqlDbType.Oid, .Value = tableOid})
            cmd.Parameters.Add(New NpgsqlParameter With {.NpgsqlDbType = NpgsqlDbType.Smallint, .Value = attnum})
            t = TryCast(cmd.ExecuteScalar(), String)
        End Using
        columnTypes(key) = t
        Return t
    End Function

    ''' <summary>The SQL Server type of a result column: the declared T-SQL type for table columns, expression rules otherwise.</summary>
    Private Function ColumnFor(c As Schema.NpgsqlDbColumn, index As Integer, rows As List(Of Object()), rw As Rewritten) As TdsColumn
        Dim col As New TdsColumn
        Dim spelled As String = Nothing
        Dim pgName = If(c.ColumnName, "")
        col.Name = If(rw.Spellings.TryGetValue(Key63(pgName), spelled), spelled, pgName)
        If col.Name = "?column?" Then col.Name = ""
        Dim declared As String = Nothing
        If c.TableOID <> 0 AndAlso c.ColumnAttributeNumber.HasValue AndAlso c.ColumnAttributeNumber.Value > 0 Then
            declared = DeclaredType(c.TableOID, CShort(c.ColumnAttributeNumber.Value))
        End If
        Dim pgType = If(If(declared, c.DataTypeName), "")
        Dim paren = pgType.IndexOf("("c)
        If paren > 0 Then pgType = pgType.Substring(0, paren)
        Select Case pgType.Trim()
            Case "t_tinyint" : col.Type = "INT1"
            Case "t_bit", "boolean", "bool" : col.Type = "BIT"
            Case "t_money" : col.Type = "MONEY"
            Case "t_smallmoney" : col.Type = "SMALLMONEY"
            Case "t_datetime", "t_smalldatetime", "timestamp", "timestamp without time zone", "timestamp with time zone", "timestamptz" : col.Type = "DATETIME"
            Case "date" : col.Type = "DATE"
            Case "smallint", "int2" : col.Type = "INT2"
            Case "integer", "int4", "oid" : col.Type = "INT4"
            Case "bigint", "int8"
                ' COUNT(*) and SUM(int) are int in SQL Server
                col.Type = If(declared Is Nothing AndAlso rows.All(Function(rr) rr(index) Is DBNull.Value OrElse (Convert.ToInt64(rr(index)) >= Integer.MinValue AndAlso Convert.ToInt64(rr(index)) <= Integer.MaxValue)), "INT4", "INT8")
            Case "numeric"
                col.Type = "DECIMAL"
                Dim sc = 0
                For Each rr In rows
                    If TypeOf rr(index) Is Decimal Then sc = Math.Max(sc, (Decimal.GetBits(DirectCast(rr(index), Decimal))(3) >> 16) And &HFF)
                Next
                If c.NumericScale.HasValue AndAlso c.NumericScale.Value >= 0 AndAlso c.NumericScale.Value < 38 Then sc = Math.Max(sc, c.NumericScale.Value)
                ' Decimal result columns get a scale of at most 12 here, while SQL Server decimal
                ' allows a scale up to 38.
                col.Scale = Math.Min(sc, 12)
            Case "real", "float4" : col.Type = "REAL"
            Case "double precision", "float8" : col.Type = "FLOAT"
            Case "bytea" : col.Type = "VARBINARYMAX"
            Case Else
                col.Type = "NVARCHAR"
                For Each rr In rows
                    If rr(index) IsNot DBNull.Value AndAlso TdsWriter.TextOf(rr(index)).Length > 4000 Then
                        col.Type = "NVARCHARMAX"
                        Exit For
                    End If
                Next
        End Select
        Return col
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If tx IsNot Nothing Then tx.Rollback()
        Catch
        End Try
        conn?.Dispose()
    End Sub
End Class
