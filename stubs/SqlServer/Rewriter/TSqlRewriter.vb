' SQL Server stand-in: rewrites one T-SQL statement into PostgreSQL (names, types, TOP, functions, DDL, PIVOT, UPDATE..FROM); pure functions.
Imports System.Text

''' <summary>One statement as PostgreSQL runs it, or a special action the stand-in performs itself.</summary>
Public Class Rewritten
    Public Sql As String
    ''' <summary>T-SQL parameter names (upper case, with @) in the order of $1, $2, ...</summary>
    Public ParamNames As New List(Of String)
    ''' <summary>SELECT, INSERT, UPDATE, DELETE, DDL or OTHER.</summary>
    Public Kind As String = "OTHER"
    ''' <summary>Nothing, or CREATE_DATABASE, DROP_DATABASE, CREATE/ALTER/DROP_PROCEDURE, USE, NOOP, BEGIN_TRAN, COMMIT, ROLLBACK.</summary>
    Public Special As String
    Public SpecialArg As String
    ''' <summary>Upper-case name (first 63 chars) to the spelling the statement used, for result column names.</summary>
    Public Spellings As New Dictionary(Of String, String)
    Public IsDdl As Boolean
    ''' <summary>The tokens Sql was rendered from, and where each one starts in Sql (to find what an error position points at).</summary>
    Public Toks As List(Of Tok)
    Public Offsets As New List(Of Integer)
End Class

Public Module TSqlRewriter

    Private Function S(ParamArray a() As String) As HashSet(Of String)
        Return New HashSet(Of String)(a, StringComparer.OrdinalIgnoreCase)
    End Function

    Private ReadOnly Keywords As HashSet(Of String) = S(
        "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "NULL", "IS", "IN", "LIKE", "AS", "ON", "JOIN", "INNER", "LEFT", "RIGHT",
        "OUTER", "FULL", "CROSS", "GROUP", "BY", "ORDER", "HAVING", "ASC", "DESC", "DISTINCT", "UNION", "ALL", "INSERT", "INTO",
        "VALUES", "UPDATE", "SET", "DELETE", "CASE", "WHEN", "THEN", "ELSE", "END", "EXISTS", "BETWEEN", "CREATE", "TABLE", "ALTER",
        "ADD", "DROP", "COLUMN", "CONSTRAINT", "PRIMARY", "KEY", "FOREIGN", "REFERENCES", "INDEX", "UNIQUE", "DEFAULT", "CHECK",
        "ESCAPE", "TOP", "PERCENT", "IF", "BEGIN", "EXEC", "EXECUTE", "PIVOT", "FOR", "WITH", "EXCEPT", "INTERSECT", "ANY", "SOME",
        "TRAN", "TRANSACTION", "COMMIT", "ROLLBACK", "DATABASE", "CASCADE", "TRUNCATE", "VIEW", "OVER", "PARTITION", "INCLUDE")

    Private ReadOnly TypeWords As HashSet(Of String) = S(
        "INT", "INTEGER", "BIGINT", "SMALLINT", "TINYINT", "BIT", "MONEY", "SMALLMONEY", "DECIMAL", "NUMERIC", "REAL", "FLOAT",
        "DATETIME", "SMALLDATETIME", "DATETIME2", "DATE", "TIME", "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT",
        "IMAGE", "VARBINARY", "BINARY", "UNIQUEIDENTIFIER")

    Private ReadOnly TableHints As HashSet(Of String) = S(
        "NOLOCK", "UPDLOCK", "ROWLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "NOWAIT", "READUNCOMMITTED",
        "READCOMMITTED", "REPEATABLEREAD", "SERIALIZABLE", "INDEX", "FORCESEEK")

    ''' <summary>
    ''' ISNULL becomes coalesce, which takes its result type from all its arguments, unlike SQL
    ''' Server's ISNULL, which returns the type of its first argument. DATALENGTH becomes
    ''' octet_length, which counts bytes in the database encoding, whereas SQL Server counts two
    ''' bytes per character for nvarchar.
    ''' </summary>
    Private ReadOnly FunctionNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "coalesce"}, {"DATALENGTH", "octet_length"}, {"NEWID", "gen_random_uuid"}, {"COUNT_BIG", "count"},
        {"REPLICATE", "repeat"}, {"DB_NAME", "current_database"}, {"CEILING", "ceil"}}

    ''' <summary>Maps a T-SQL type name (with its length or precision arguments) to the PostgreSQL type the stand-in stores it as.</summary>
    Public Function MapType(name As String, args As List(Of String)) As String
        Select Case name.ToUpperInvariant()
            Case "INT", "INTEGER" : Return "integer"
            Case "BIGINT" : Return "bigint"
            Case "SMALLINT" : Return "smallint"
            Case "TINYINT" : Return "t_tinyint"
            Case "BIT" : Return "t_bit"
            Case "MONEY" : Return "t_money"
            Case "SMALLMONEY" : Return "t_smallmoney"
            Case "DECIMAL", "NUMERIC"
                If args.Count = 0 Then Return "numeric(18,0)"
                Return "numeric(" & String.Join(",", args) & ")"
            Case "REAL" : Return "real"
            Case "FLOAT"
                If args.Count = 1 AndAlso Val(args(0)) <= 24 Then Return "real"
                Return "double precision"
            Case "DATETIME" : Return "t_datetime"
            Case "SMALLDATETIME" : Return "t_smalldatetime"
            ' A timestamp keeps microseconds, whereas SQL Server's datetime2 keeps seven
            ' fractional digits by default.
            Case "DATETIME2" : Return "timestamp"
            Case "DATE" : Return "date"
            Case "TIME" : Return "time"
            ' Every character type maps to citext and loses its declared length. A value longer
            ' than that length is therefore stored whole, where SQL Server by default raises a
            ' truncation error.
            Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT" : Return "citext"
            Case "IMAGE", "VARBINARY", "BINARY" : Return "bytea"
            Case "UNIQUEIDENTIFIER" : Return "uuid"
        End Select
        Return name
    End Function

    Public Function QuoteId(name As String) As String
        Return """" & name.ToUpperInvariant().Replace("""", """""") & """"
    End Function

    Private Function Raw(s As String) As Tok
        Return New Tok(TokKind.Raw, s)
    End Function

    Private Function IsIdent(t As Tok) As Boolean
        Return t.Kind = TokKind.QuotedId OrElse (t.Kind = TokKind.Word AndAlso Not Keywords.Contains(t.Text))
    End Function

    ''' <summary>Index of the parenthesis closing the one at open, or -1.</summary>
    Private Function MatchParen(toks As List(Of Tok), open As Integer) As Integer
        Dim d = 0
        For i = open To toks.Count - 1
            If toks(i).IsOp("(") Then d += 1
            If toks(i).IsOp(")") Then
                d -= 1
                If d = 0 Then Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>Splits toks(from..to-1) at depth-0 commas.</summary>
    Private Function SplitArgs(toks As List(Of Tok), from As Integer, [to] As Integer) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim d = 0
        For i = from To [to] - 1
            Dim t = toks(i)
            If t.IsOp("(") Then d += 1
            If t.IsOp(")") Then d -= 1
            If d = 0 AndAlso t.IsOp(",") Then
                r.Add(cur)
                cur = New List(Of Tok)
            Else
                cur.Add(t)
            End If
        Next
        r.Add(cur)
        Return r
    End Function

    ''' <summary>Rewrites one statement's tokens into PostgreSQL.</summary>
    ''' <param name="describe">Gives the column names of a query (PostgreSQL text, parameter names): PIVOT over a source selecting * needs them.</param>
    Public Function Rewrite(input As List(Of Tok), Optional describe As Func(Of String, List(Of String), List(Of String)) = Nothing) As Rewritten
        Dim r As New Rewritten
        Dim toks As New List(Of Tok)(input)
        For Each t In toks
            If t.Kind = TokKind.Word OrElse t.Kind = TokKind.QuotedId Then
                Dim k = Key63(t.Text)
                If Not r.Spellings.ContainsKey(k) Then r.Spellings(k) = t.Text
            End If
        Next
        If toks.Count = 0 Then
            r.Special = "NOOP"
            Return r
        End If
        Dim first = If(toks(0).Kind = TokKind.Word, toks(0).U, "")
        Dim second = If(toks.Count > 1 AndAlso toks(1).Kind = TokKind.Word, toks(1).U, "")
        Select Case first
            Case "SELECT" : r.Kind = "SELECT"
            Case "INSERT" : r.Kind = "INSERT"
            Case "UPDATE" : r.Kind = "UPDATE"
            Case "DELETE" : r.Kind = "DELETE"
            Case "CREATE", "ALTER", "DROP", "TRUNCATE"
                r.Kind = "DDL"
                r.IsDdl = True
        End Select

        ' Actions the stand-in performs itself.
        If (first = "CREATE" OrElse first = "DROP") AndAlso second = "DATABASE" AndAlso toks.Count > 2 Then
            r.Special = If(first = "CREATE", "CREATE_DATABASE", "DROP_DATABASE")
            r.SpecialArg = toks(2).Text
            Return r
        End If
        If (first = "CREATE" OrElse first = "ALTER" OrElse first = "DROP") AndAlso (second = "PROCEDURE" OrElse second = "PROC") AndAlso toks.Count > 2 Then
            ' procedures are kept as text (the program creates two and never calls them)
            r.Special = first & "_PROCEDURE"
            r.SpecialArg = toks(2).Text
            r.Sql = String.Join(" ", toks.Select(Function(x) If(x.Kind = TokKind.Str, "'" & x.Text.Replace("'", "''") & "'", If(x.Kind = TokKind.QuotedId, "[" & x.Text & "]", x.Text))))
            Return r
        End If
        If first = "ALTER" AndAlso second = "DATABASE" AndAlso toks.Count > 5 AndAlso toks(3).IsWord("SET") AndAlso toks(4).IsWord("COMPATIBILITY_LEVEL") Then
            ' PostgreSQL has one dialect level: the stand-in's rewriting; the database must exist
            r.Special = "ALTER_DATABASE"
            r.SpecialArg = toks(2).Text
            Return r
        End If
        If first = "USE" AndAlso toks.Count > 1 Then
            r.Special = "USE"
            r.SpecialArg = toks(1).Text
            Return r
        End If
        ' These statements do nothing here. In SQL Server they change session options (SET
        ' IDENTITY_INSERT among them), send a message or declare a variable.
        If first = "SET" OrElse first = "PRINT" OrElse first = "DECLARE" Then
            r.Special = "NOOP"
            Return r
        End If
        If first = "BEGIN" AndAlso (second = "TRAN" OrElse second = "TRANSACTION") Then
            r.Special = "BEGIN_TRAN"
            Return r
        End If
        If first = "COMMIT" OrElse first = "ROLLBACK" Then
            r.Special = first
            Return r
        End If
        If first = "ALTER" AndAlso second = "INDEX" Then
            ' ALTER INDEX ix|ALL ON t REBUILD|REORGANIZE
            Dim onIdx = toks.FindIndex(Function(x) x.IsWord("ON"))
            ' Whatever index name is given, every index of the table is rebuilt, and REORGANIZE is
            ' treated as REBUILD. SQL Server acts only on the named index unless ALL is given.
            If onIdx > 0 AndAlso onIdx + 1 < toks.Count Then
                r.Sql = "REINDEX TABLE " & QuoteId(toks(onIdx + 1).Text)
                Return r
            End If
        End If
        If (first = "EXEC" OrElse first = "EXECUTE") AndAlso second = "SP_RENAME" Then
            r.Kind = "DDL"
            r.IsDdl = True
            r.Sql = RenameSql(toks)
            Return r
        End If

        StripNoise(toks, r.IsDdl)
        If r.IsDdl Then MapDdlTypes(toks)
        RewriteCastConvertIif(toks)
        If first = "ALTER" AndAlso second = "TABLE" Then RewriteAlterTable(toks)
        Dim indexComment As String = Nothing
        If first = "CREATE" OrElse (first = "DROP" AndAlso second = "INDEX") Then indexComment = RewriteIndexNames(toks)
        Try
            RewritePivot(toks, describe)
        Catch ex As ArgumentOutOfRangeException
            Throw New NotSupportedException("This PIVOT form is not supported by the SQL Server stand-in.")
        End Try
        RewriteTop(toks)
        RewriteOrderByNulls(toks)
        If first = "UPDATE" Then RewriteUpdate(toks)
        If first = "INSERT" AndAlso Not second = "INTO" Then toks.Insert(1, New Tok(TokKind.Word, "INTO"))
        If first = "DELETE" AndAlso Not second = "FROM" Then toks.Insert(1, New Tok(TokKind.Word, "FROM"))
        r.Sql = Render(toks, r)
        If indexComment IsNot Nothing Then
            Dim ix = toks.FindIndex(Function(x) x.IsWord("INDEX"))
            r.Sql = "DO $tds$ BEGIN " & r.Sql & "; COMMENT ON INDEX " & toks(ix + 1).Text & " IS " & SqlLiteral(indexComment) & "; END $tds$"
        End If
        Return r
    End Function

    Public Function Key63(name As String) As String
        Dim u = name.ToUpperInvariant()
        Return If(u.Length > 63, u.Substring(0, 63), u)
    End Function

    ''' <summary>EXEC SP_RENAME 'T.C', 'N' [, 'COLUMN'] and EXEC SP_RENAME 'T', 'N' as ALTER TABLE ... RENAME.</summary>
    Private Function RenameSql(toks As List(Of Tok)) As String
        Dim args = toks.Where(Function(t) t.Kind = TokKind.Str OrElse t.Kind = TokKind.QuotedId).Select(Function(t) t.Text).ToList()
        If args.Count < 2 Then Throw New ArgumentException("SP_RENAME needs two names")
        Dim oldName = args(0).Replace("[", "").Replace("]", "")
        If oldName.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then oldName = oldName.Substring(4)
        Dim newName = args(1).Replace("[", "").Replace("]", "")
        Dim what = If(args.Count > 2, args(2).ToUpperInvariant(), "")
        Dim dot = oldName.IndexOf("."c)
        If what = "INDEX" AndAlso dot > 0 Then
            Dim tbl = oldName.Substring(0, dot)
            Dim pgNew = SqlLiteral(IndexPgName(tbl, newName))
            Return FindIndexSql(tbl, oldName.Substring(dot + 1), "EXECUTE format('ALTER INDEX %I RENAME TO %I', n, " & pgNew & "); " &
                                "EXECUTE format('COMMENT ON INDEX %I IS %L', " & pgNew & ", " & SqlLiteral(newName.ToUpperInvariant()) & ");")
        End If
        If dot > 0 Then
            Return "ALTER TABLE " & QuoteId(oldName.Substring(0, dot)) & " RENAME COLUMN " & QuoteId(oldName.Substring(dot + 1)) & " TO " & QuoteId(newName)
        End If
        Return "ALTER TABLE " & QuoteId(oldName) & " RENAME TO " & QuoteId(newName)
    End Function

    ''' <summary>Drops dbo./master. prefixes, COLLATE clauses, CLUSTERED, ON [PRIMARY], WITH (index options), ASC/DESC in key lists.</summary>
    Private Sub StripNoise(toks As List(Of Tok), isDdl As Boolean)
        Dim i = 0
        While i < toks.Count
            Dim t = toks(i)
            Dim nxtDot = i + 1 < toks.Count AndAlso toks(i + 1).IsOp(".")
            If nxtDot AndAlso (t.Kind = TokKind.Word OrElse t.Kind = TokKind.QuotedId) AndAlso (t.U = "DBO" OrElse t.U = "MASTER") Then
                toks.RemoveRange(i, 2)
                If t.U = "MASTER" AndAlso i < toks.Count AndAlso toks(i).IsOp(".") Then toks.RemoveAt(i)
                Continue While
            End If
            ' The collation named here is not applied, unlike SQL Server, which compares and sorts
            ' the value by it.
            If t.IsWord("COLLATE") AndAlso i + 1 < toks.Count Then
                toks.RemoveRange(i, 2)
                Continue While
            End If
            ' The clustered or nonclustered choice is dropped here and nothing takes its place.
            If t.IsWord("CLUSTERED", "NONCLUSTERED") Then
                toks.RemoveAt(i)
                Continue While
            End If
            If t.IsWord("SYSDATABASES", "SYSOBJECTS", "SYSCOLUMNS", "SYSINDEXES") AndAlso Not (i > 0 AndAlso toks(i - 1).IsOp(".")) Then
                toks.Insert(i, New Tok(TokKind.Word, "SYS"))
                toks.Insert(i + 1, New Tok(TokKind.Op, "."))
                i += 3
                Continue While
            End If
            If Not isDdl AndAlso t.IsWord("WITH") AndAlso i > 0 AndAlso IsIdent(toks(i - 1)) AndAlso i + 2 < toks.Count AndAlso toks(i + 1).IsOp("(") AndAlso toks(i + 2).Kind = TokKind.Word AndAlso TableHints.Contains(toks(i + 2).Text) Then
                ' table hints: PostgreSQL locks rows as it writes them
                toks.RemoveRange(i, MatchParen(toks, i + 1) - i + 1)
                Continue While
            End If
            If isDdl Then
                If (t.IsWord("ON") OrElse t.IsWord("TEXTIMAGE_ON")) AndAlso i + 1 < toks.Count AndAlso (toks(i + 1).U = "PRIMARY") Then
                    toks.RemoveRange(i, 2)
                    Continue While
                End If
                ' Index and table options in WITH ( ... ), such as a fill factor, are dropped
                ' here, while SQL Server applies them.
                If t.IsWord("WITH") AndAlso i + 1 < toks.Count AndAlso toks(i + 1).IsOp("(") Then
                    Dim e = MatchParen(toks, i + 1)
                    If e > 0 Then
                        toks.RemoveRange(i, e - i + 1)
                        Continue While
                    End If
                End If
                ' The seed and increment of IDENTITY(seed, increment) are dropped, so the column
                ' counts from 1 by 1 whatever was given. BY DEFAULT also accepts explicit values
                ' without IDENTITY_INSERT, which SQL Server refuses.
                If t.IsWord("IDENTITY") Then
                    Dim e = If(i + 1 < toks.Count AndAlso toks(i + 1).IsOp("("), MatchParen(toks, i + 1), i)
                    toks.RemoveRange(i, e - i + 1)
                    toks.Insert(i, Raw("GENERATED BY DEFAULT AS IDENTITY"))
                End If
            End If
            i += 1
        End While
        If isDdl Then
            For k = toks.Count - 2 To 0 Step -1
                ' In ALTER statements and CREATE TABLE, ASC and DESC are removed from the key
                ' lists of KEY and UNIQUE, so a descending key is built ascending. SQL Server
                ' keeps the order given.
                If toks(k).IsWord("KEY", "UNIQUE") AndAlso toks(k + 1).IsOp("(") AndAlso Not toks(0).IsWord("CREATE") OrElse
                   (toks(k).IsWord("KEY", "UNIQUE") AndAlso toks(k + 1).IsOp("(") AndAlso toks.Count > 1 AndAlso toks(1).IsWord("TABLE")) Then
                    Dim e = MatchParen(toks, k + 1)
                    For j = e - 1 To k + 2 Step -1
                        If toks(j).IsWord("ASC", "DESC") Then toks.RemoveAt(j)
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>Reads a type at toks(i) (name plus optional (args)) and replaces it with the PostgreSQL type.</summary>
    Private Sub ReplaceTypeAt(toks As List(Of Tok), i As Integer)
        Dim name = toks(i).Text
        Dim args As New List(Of String)
        Dim last = i
        If i + 1 < toks.Count AndAlso toks(i + 1).IsOp("(") Then
            Dim e = MatchParen(toks, i + 1)
            If e > 0 Then
                For j = i + 2 To e - 1
                    If Not toks(j).IsOp(",") Then args.Add(toks(j).Text)
                Next
                last = e
            End If
        End If
        toks.RemoveRange(i, last - i + 1)
        toks.Insert(i, Raw(MapType(name, args)))
    End Sub

    ''' <summary>In CREATE/ALTER statements, a type name right after a column name becomes the PostgreSQL type.</summary>
    Private Sub MapDdlTypes(toks As List(Of Tok))
        Dim i = 1
        While i < toks.Count
            Dim t = toks(i)
            If t.Kind = TokKind.Word AndAlso TypeWords.Contains(t.Text) AndAlso IsIdent(toks(i - 1)) AndAlso
               Not (i >= 2 AndAlso toks(i - 2).IsWord("TABLE", "INDEX", "CONSTRAINT")) Then
                ReplaceTypeAt(toks, i)
            End If
            i += 1
        End While
    End Sub

    ''' <summary>CAST(x AS type) types, CONVERT(type, x[, style]) to CAST(x AS type), IIF(c, a, b) to CASE.</summary>
    Private Sub RewriteCastConvertIif(toks As List(Of Tok))
        Dim i = 0
        While i < toks.Count - 1
            Dim t = toks(i)
            If t.Kind = TokKind.Word AndAlso toks(i + 1).IsOp("(") Then
                Dim e = MatchParen(toks, i + 1)
                If e < 0 Then Exit While
                Select Case t.U
                    Case "CAST"
                        ' the type follows the last depth-0 AS
                        Dim d = 0
                        For j = i + 2 To e - 1
                            If toks(j).IsOp("(") Then d += 1
                            If toks(j).IsOp(")") Then d -= 1
                            If d = 0 AndAlso toks(j).IsWord("AS") AndAlso j + 1 < e AndAlso toks(j + 1).Kind = TokKind.Word AndAlso TypeWords.Contains(toks(j + 1).Text) Then
                                ReplaceTypeAt(toks, j + 1)
                                Exit For
                            End If
                        Next
                    Case "CONVERT"
                        ' Any third argument (the style) is dropped, so dates and numbers convert
                        ' in PostgreSQL's default text form rather than in the style SQL Server
                        ' would apply.
                        Dim args = SplitArgs(toks, i + 2, e)
                        If args.Count >= 2 AndAlso args(0).Count > 0 Then
                            Dim typeToks = New List(Of Tok)(args(0))
                            ReplaceTypeAt(typeToks, 0)
                            Dim repl As New List(Of Tok) From {New Tok(TokKind.Word, "CAST"), New Tok(TokKind.Op, "(")}
                            repl.AddRange(args(1))
                            repl.Add(New Tok(TokKind.Word, "AS"))
                            repl.AddRange(typeToks)
                            repl.Add(New Tok(TokKind.Op, ")"))
                            toks.RemoveRange(i, e - i + 1)
                            toks.InsertRange(i, repl)
                        End If
                    Case "IIF"
                        Dim args = SplitArgs(toks, i + 2, e)
                        If args.Count = 3 Then
                            Dim repl As New List(Of Tok) From {New Tok(TokKind.Word, "CASE"), New Tok(TokKind.Word, "WHEN")}
                            repl.AddRange(args(0))
                            repl.Add(New Tok(TokKind.Word, "THEN"))
                            repl.AddRange(args(1))
                            repl.Add(New Tok(TokKind.Word, "ELSE"))
                            repl.AddRange(args(2))
                            repl.Add(New Tok(TokKind.Word, "END"))
                            toks.RemoveRange(i, e - i + 1)
                            toks.InsertRange(i, repl)
                        End If
                End Select
            End If
            i += 1
        End While
    End Sub

    Private ReadOnly ConstraintStarts As HashSet(Of String) = S("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK")

    ''' <summary>ALTER TABLE t ADD c type[, d type] / ALTER COLUMN c type [NOT] NULL / DROP COLUMN a, b.</summary>
    Private Sub RewriteAlterTable(toks As List(Of Tok))
        If toks.Count < 4 Then Return
        Dim tableTok = toks(2)
        Dim verb = toks(3)
        If verb.IsWord("ADD") Then
            If toks.Count > 4 AndAlso toks(4).Kind = TokKind.Word AndAlso ConstraintStarts.Contains(toks(4).Text) Then
                ' ADD CONSTRAINT DF_x DEFAULT v FOR col
                Dim forIdx = toks.FindIndex(Function(x) x.IsWord("FOR"))
                Dim defIdx = toks.FindIndex(Function(x) x.IsWord("DEFAULT"))
                If toks(4).IsWord("CONSTRAINT") AndAlso defIdx > 0 AndAlso forIdx > defIdx AndAlso forIdx + 1 < toks.Count Then
                    Dim col = toks(forIdx + 1)
                    Dim value = toks.GetRange(defIdx + 1, forIdx - defIdx - 1)
                    toks.RemoveRange(3, toks.Count - 3)
                    toks.Add(New Tok(TokKind.Word, "ALTER"))
                    toks.Add(New Tok(TokKind.Word, "COLUMN"))
                    toks.Add(col)
                    toks.Add(New Tok(TokKind.Word, "SET"))
                    toks.Add(New Tok(TokKind.Word, "DEFAULT"))
                    toks.AddRange(value)
                End If
                Return
            End If
            Dim parts = SplitArgs(toks, 4, toks.Count)
            Dim repl As New List(Of Tok)
            For Each p In parts
                If repl.Count > 0 Then repl.Add(New Tok(TokKind.Op, ","))
                repl.Add(New Tok(TokKind.Word, "ADD"))
                If Not (p.Count > 0 AndAlso p(0).Kind = TokKind.Word AndAlso ConstraintStarts.Contains(p(0).Text)) Then repl.Add(New Tok(TokKind.Word, "COLUMN"))
                repl.AddRange(p)
            Next
            toks.RemoveRange(3, toks.Count - 3)
            toks.AddRange(repl)
        ElseIf verb.IsWord("ALTER") AndAlso toks.Count > 6 AndAlso toks(4).IsWord("COLUMN") Then
            Dim col = toks(5)
            Dim typ = toks(6)
            Dim rest = toks.Skip(7).ToList()
            Dim notNull = rest.Count >= 2 AndAlso rest(0).IsWord("NOT") AndAlso rest(1).IsWord("NULL")
            Dim isNull = rest.Count >= 1 AndAlso rest(0).IsWord("NULL")
            toks.RemoveRange(3, toks.Count - 3)
            Dim colSql = QuoteId(col.Text)
            Dim sql = "ALTER COLUMN " & colSql & " TYPE " & typ.Text & " USING " & colSql & "::" & typ.Text
            If notNull Then sql &= ", ALTER COLUMN " & colSql & " SET NOT NULL"
            If isNull Then sql &= ", ALTER COLUMN " & colSql & " DROP NOT NULL"
            toks.Add(Raw(sql))
        ElseIf verb.IsWord("DROP") AndAlso toks.Count > 5 AndAlso toks(4).IsWord("COLUMN") Then
            Dim parts = SplitArgs(toks, 5, toks.Count)
            Dim repl As New List(Of Tok)
            For Each p In parts
                If repl.Count > 0 Then repl.Add(New Tok(TokKind.Op, ","))
                repl.Add(New Tok(TokKind.Word, "DROP"))
                repl.Add(New Tok(TokKind.Word, "COLUMN"))
                repl.AddRange(p)
            Next
            toks.RemoveRange(3, toks.Count - 3)
            toks.AddRange(repl)
        End If
    End Sub

    ''' <summary>
    ''' Index names are per table in SQL Server, per schema and at most 63 bytes in PostgreSQL. An index ix on t
    ''' is stored under IndexPgName(t, ix) with the SQL Server name as its comment, which sys.indexes reads.
    ''' </summary>
    Public Function IndexPgName(table As String, index As String) As String
        Dim u = index.ToUpperInvariant()
        Dim h As UInteger = 2166136261UI
        For Each c In table.ToUpperInvariant() & "." & u
            h = CUInt((CULng(h Xor CUInt(AscW(c))) * 16777619UL) And &HFFFFFFFFUL)
        Next
        Return If(u.Length > 50, u.Substring(0, 50), u) & "_" & h.ToString("X8")
    End Function

    Private Function SqlLiteral(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    ''' <summary>PL/pgSQL that finds the index an SQL Server name stands for on a table (into n) or fails as SQL Server does.</summary>
    Private Function FindIndexSql(table As String, index As String, action As String) As String
        Return "DO $tds$ DECLARE n text; BEGIN SELECT c.relname INTO n FROM pg_index i JOIN pg_class c ON c.oid = i.indexrelid " &
               "WHERE i.indrelid = " & SqlLiteral(QuoteId(table)) & "::regclass AND upper(coalesce(obj_description(c.oid, 'pg_class'), c.relname)) = " & SqlLiteral(index.ToUpperInvariant()) & "; " &
               "IF n IS NULL THEN RAISE EXCEPTION " & SqlLiteral("Cannot find the index '" & table & "." & index & "', because it does not exist or you do not have permission.") & "; END IF; " &
               action & " END $tds$"
    End Function

    ''' <summary>CREATE INDEX gets its PostgreSQL name (wrapped with its comment after rendering); DROP INDEX t.ix / ix ON t finds it by comment.</summary>
    Private Function RewriteIndexNames(toks As List(Of Tok)) As String
        If toks(0).IsWord("CREATE") Then
            Dim ix = toks.FindIndex(Function(x) x.IsWord("INDEX"))
            If ix < 0 OrElse ix + 3 >= toks.Count OrElse Not toks(ix + 2).IsWord("ON") Then Return Nothing
            If toks.Take(ix).Any(Function(x) x.IsWord("TABLE")) Then Return Nothing
            Dim name = toks(ix + 1).Text
            toks(ix + 1) = Raw(QuoteId(IndexPgName(toks(ix + 3).Text, name)))
            Return name.ToUpperInvariant()
        End If
        Dim table As String = Nothing, index As String = Nothing
        If toks.Count >= 5 AndAlso toks(3).IsOp(".") Then
            table = toks(2).Text : index = toks(4).Text
        ElseIf toks.Count >= 5 AndAlso toks(3).IsWord("ON") Then
            index = toks(2).Text : table = toks(4).Text
        End If
        If table IsNot Nothing Then
            toks.Clear()
            toks.Add(Raw(FindIndexSql(table, index, "EXECUTE format('DROP INDEX %I', n);")))
        End If
        Return Nothing
    End Function

    ''' <summary>SELECT [DISTINCT] TOP n / TOP (n) ... becomes SELECT ... LIMIT n at the end of that SELECT's scope.</summary>
    Private Sub RewriteTop(toks As List(Of Tok))
        Dim i = 0
        While i < toks.Count
            If toks(i).IsWord("SELECT") Then
                Dim p = i + 1
                If p < toks.Count AndAlso toks(p).IsWord("DISTINCT") Then p += 1
                If p < toks.Count AndAlso toks(p).IsWord("TOP") AndAlso p + 1 < toks.Count Then
                    Dim argEnd = p + 1
                    If toks(p + 1).IsOp("(") Then argEnd = MatchParen(toks, p + 1)
                    Dim arg = toks.GetRange(p + 1, argEnd - p)
                    Dim removeCount = argEnd - p + 1
                    ' PERCENT is removed and n is used as a row count. TOP 10 PERCENT therefore
                    ' returns at most 10 rows, whereas SQL Server returns ten percent of the rows.
                    If argEnd + 1 < toks.Count AndAlso toks(argEnd + 1).IsWord("PERCENT") Then removeCount += 1
                    toks.RemoveRange(p, removeCount)
                    ' end of scope: the ')' closing the enclosing parenthesis, or the end
                    Dim d = 0
                    Dim j = p
                    While j < toks.Count
                        If toks(j).IsOp("(") Then d += 1
                        If toks(j).IsOp(")") Then
                            If d = 0 Then Exit While
                            d -= 1
                        End If
                        j += 1
                    End While
                    toks.Insert(j, Raw("LIMIT"))
                    toks.InsertRange(j + 1, arg)
                End If
            End If
            i += 1
        End While
    End Sub

    ''' <summary>SQL Server sorts NULL lowest: each ORDER BY item gets NULLS FIRST (ascending) or NULLS LAST (DESC).</summary>
    Private Sub RewriteOrderByNulls(toks As List(Of Tok))
        Dim i = 0
        While i < toks.Count - 1
            If toks(i).IsWord("ORDER") AndAlso toks(i + 1).IsWord("BY") Then
                Dim j = i + 2
                Dim d = 0
                While j <= toks.Count
                    Dim atEnd = j = toks.Count
                    Dim t = If(atEnd, Nothing, toks(j))
                    If Not atEnd Then
                        If t.IsOp("(") Then d += 1
                        If t.IsOp(")") AndAlso d > 0 Then
                            d -= 1
                            j += 1
                            Continue While
                        End If
                    End If
                    If atEnd OrElse (d = 0 AndAlso (t.IsOp(",") OrElse t.IsOp(")") OrElse t.IsOp(";") OrElse (t.Kind = TokKind.Raw AndAlso t.Text = "LIMIT") OrElse t.IsWord("UNION", "FOR", "OFFSET", "EXCEPT", "INTERSECT"))) Then
                        Dim desc = toks(j - 1).IsWord("DESC")
                        toks.Insert(j, Raw(If(desc, "NULLS LAST", "NULLS FIRST")))
                        j += 1
                        If atEnd OrElse Not t.IsOp(",") Then Exit While
                    End If
                    j += 1
                End While
                i = j
            End If
            i += 1
        End While
    End Sub

    ''' <summary>UPDATE t SET t.c = ... (qualified targets) and UPDATE t SET ... FROM t INNER JOIN u ON cond WHERE w.</summary>
    Private Sub RewriteUpdate(toks As List(Of Tok))
        If toks.Count < 3 Then Return
        Dim target = toks(1).U
        Dim setIdx = toks.FindIndex(Function(x) x.IsWord("SET"))
        If setIdx < 0 Then Return
        ' qualified SET targets
        Dim d = 0
        Dim i = setIdx + 1
        Dim atStart = True
        While i < toks.Count
            Dim t = toks(i)
            If t.IsOp("(") Then d += 1
            If t.IsOp(")") Then d -= 1
            If d = 0 AndAlso (t.IsWord("FROM") OrElse t.IsWord("WHERE")) Then Exit While
            If d = 0 AndAlso atStart AndAlso i + 3 < toks.Count AndAlso toks(i + 1).IsOp(".") AndAlso toks(i + 3).IsOp("=") Then
                toks.RemoveRange(i, 2)
            End If
            atStart = (d = 0 AndAlso toks(i).IsOp(","))
            i += 1
        End While
        ' FROM target INNER JOIN u ON cond ...
        Dim fromIdx = -1
        d = 0
        For j = setIdx To toks.Count - 1
            If toks(j).IsOp("(") Then d += 1
            If toks(j).IsOp(")") Then d -= 1
            If d = 0 AndAlso toks(j).IsWord("FROM") Then
                fromIdx = j
                Exit For
            End If
        Next
        If fromIdx < 0 OrElse fromIdx + 1 >= toks.Count OrElse toks(fromIdx + 1).U <> target Then Return
        Dim k = fromIdx + 2
        If k >= toks.Count OrElse toks(k).IsWord("WHERE") Then
            toks.RemoveRange(fromIdx, 2)
            Return
        End If
        If toks(k).IsWord("INNER") Then k += 1
        If Not toks(k).IsWord("JOIN") Then Return
        toks.RemoveRange(fromIdx + 1, k - fromIdx)
        ' now toks(fromIdx+1) is the joined table; find its ON
        Dim onIdx = -1
        d = 0
        For j = fromIdx + 1 To toks.Count - 1
            If toks(j).IsOp("(") Then d += 1
            If toks(j).IsOp(")") Then d -= 1
            If d = 0 AndAlso toks(j).IsWord("ON") Then
                onIdx = j
                Exit For
            End If
        Next
        If onIdx < 0 Then Return
        Dim condEnd = onIdx + 1
        d = 0
        While condEnd < toks.Count
            Dim t = toks(condEnd)
            If t.IsOp("(") Then d += 1
            If t.IsOp(")") Then d -= 1
            If d = 0 AndAlso t.IsWord("INNER", "LEFT", "RIGHT", "JOIN", "CROSS", "FULL", "WHERE") Then Exit While
            condEnd += 1
        End While
        Dim cond = toks.GetRange(onIdx + 1, condEnd - onIdx - 1)
        toks.RemoveRange(onIdx, condEnd - onIdx)
        Dim whereIdx = -1
        d = 0
        For j = fromIdx To toks.Count - 1
            If toks(j).IsOp("(") Then d += 1
            If toks(j).IsOp(")") Then d -= 1
            If d = 0 AndAlso toks(j).IsWord("WHERE") Then
                whereIdx = j
                Exit For
            End If
        Next
        If whereIdx < 0 Then
            toks.Add(New Tok(TokKind.Word, "WHERE"))
            toks.AddRange(cond)
        Else
            Dim ins As New List(Of Tok) From {New Tok(TokKind.Op, "(")}
            ins.AddRange(cond)
            ins.Add(New Tok(TokKind.Op, ")"))
            ins.Add(New Tok(TokKind.Word, "AND"))
            ins.Add(New Tok(TokKind.Op, "("))
            toks.InsertRange(whereIdx + 1, ins)
            toks.Add(New Tok(TokKind.Op, ")"))
        End If
    End Sub

    ''' <summary>Name a select-list item is known by: its alias, or its last identifier.</summary>
    Private Function ItemName(item As List(Of Tok)) As Tok
        If item.Count >= 2 AndAlso item(item.Count - 2).IsWord("AS") Then Return item(item.Count - 1)
        Dim last = item(item.Count - 1)
        If IsIdent(last) Then Return last
        Return Nothing
    End Function

    ''' <summary>FROM (sub) AS p PIVOT (AGG(v) FOR c IN ([a],[b])) AS t becomes a grouped derived table with AGG(CASE WHEN c = 'a' THEN v END) AS [a] ...</summary>
    Private Sub RewritePivot(toks As List(Of Tok), describe As Func(Of String, List(Of String), List(Of String)))
        Dim pv = toks.FindIndex(Function(x) x.IsWord("PIVOT"))
        If pv < 0 Then Return
        ' source: ( sub ) AS alias just before PIVOT
        Dim aliasIdx = pv - 1
        Dim closeIdx = If(toks(aliasIdx - 1).IsWord("AS"), aliasIdx - 2, aliasIdx - 1)
        If Not toks(closeIdx).IsOp(")") Then Throw New NotSupportedException("PIVOT needs a derived table source")
        Dim openIdx = -1
        Dim d = 0
        For j = closeIdx To 0 Step -1
            If toks(j).IsOp(")") Then d += 1
            If toks(j).IsOp("(") Then
                d -= 1
                If d = 0 Then
                    openIdx = j
                    Exit For
                End If
            End If
        Next
        Dim sub1 = toks.GetRange(openIdx + 1, closeIdx - openIdx - 1)
        ' select list of the source
        Dim fromPos = -1
        d = 0
        For j = 1 To sub1.Count - 1
            If sub1(j).IsOp("(") Then d += 1
            If sub1(j).IsOp(")") Then d -= 1
            If d = 0 AndAlso sub1(j).IsWord("FROM") Then
                fromPos = j
                Exit For
            End If
        Next
        Dim items = SplitArgs(sub1, 1, fromPos)
        ' PIVOT ( agg ( v ) FOR c IN ( list ) ) AS t
        Dim pOpen = pv + 1
        Dim pClose = MatchParen(toks, pOpen)
        Dim forIdx = toks.FindIndex(pOpen, Function(x) x.IsWord("FOR"))
        Dim aggTok = toks(pOpen + 1)
        Dim valueToks = toks.GetRange(pOpen + 3, forIdx - 1 - (pOpen + 3))
        Dim pivCol = toks(forIdx + 1)
        Dim listOpen = forIdx + 3
        Dim listClose = MatchParen(toks, listOpen)
        Dim values = SplitArgs(toks, listOpen + 1, listClose)
        Dim endIdx = pClose
        Dim outAlias As Tok = Nothing
        If endIdx + 1 < toks.Count AndAlso toks(endIdx + 1).IsWord("AS") Then endIdx += 1
        If endIdx + 1 < toks.Count AndAlso IsIdent(toks(endIdx + 1)) Then
            endIdx += 1
            outAlias = toks(endIdx)
        End If
        Dim valueName = If(valueToks.Count > 0, valueToks(valueToks.Count - 1).U, "")
        Dim others As New List(Of String)
        If describe IsNot Nothing AndAlso items.Any(Function(it) it.Count > 0 AndAlso it(it.Count - 1).IsOp("*")) Then
            ' the source selects * (or t.*): PIVOT groups by every column it has but the pivoted and the aggregated one
            Dim src = New List(Of Tok)(sub1)
            RewriteTop(src)
            Dim rs As New Rewritten
            For Each nm In describe(Render(src, rs), rs.ParamNames)
                If nm.ToUpperInvariant() <> pivCol.U AndAlso nm.ToUpperInvariant() <> valueName Then others.Add(QuoteId(nm))
            Next
            items.Clear()
        End If
        For Each it In items
            Dim nm = ItemName(it)
            If nm Is Nothing Then Continue For
            If nm.U = pivCol.U OrElse nm.U = valueName Then Continue For
            others.Add(QuoteId(nm.Text))
        Next
        Dim repl As New List(Of Tok)
        repl.Add(New Tok(TokKind.Op, "("))
        repl.Add(New Tok(TokKind.Word, "SELECT"))
        For Each o In others
            repl.Add(Raw(o))
            repl.Add(New Tok(TokKind.Op, ","))
        Next
        For vi = 0 To values.Count - 1
            Dim v = values(vi)(0)
            repl.Add(Raw(aggTok.Text.ToLowerInvariant() & "(CASE WHEN " & QuoteId(pivCol.Text) & " = '" & v.Text.Replace("'", "''") & "' THEN"))
            repl.AddRange(valueToks)
            repl.Add(Raw("END) AS"))
            repl.Add(v)
            If vi < values.Count - 1 Then repl.Add(New Tok(TokKind.Op, ","))
        Next
        repl.Add(New Tok(TokKind.Word, "FROM"))
        repl.AddRange(toks.GetRange(openIdx, aliasIdx - openIdx + 1))
        If others.Count > 0 Then repl.Add(Raw("GROUP BY " & String.Join(", ", others)))
        repl.Add(New Tok(TokKind.Op, ")"))
        repl.Add(New Tok(TokKind.Word, "AS"))
        repl.Add(If(outAlias, New Tok(TokKind.Word, "PVT")))
        toks.RemoveRange(openIdx, endIdx - openIdx + 1)
        toks.InsertRange(openIdx, repl)
    End Sub

    ''' <summary>Rank of a PostgreSQL type in SQL Server's data type precedence: 0 for text, -1 when not ranked here.</summary>
    Private Function PrecedenceRank(pgType As String) As Integer
        Select Case pgType
            Case "timestamp without time zone", "timestamp" : Return 10
            Case "date" : Return 9
            Case "double precision" : Return 8
            Case "real" : Return 7
            Case "numeric" : Return 6
            Case "bigint" : Return 5
            Case "integer" : Return 4
            Case "smallint" : Return 3
            Case "text", "citext", "character varying", "character", "unknown" : Return 0
        End Select
        Return -1
    End Function

    ''' <summary>
    ''' SQL Server gives a CASE the type of highest precedence among its results (a number before text; a blank
    ''' text converts to 0, or 1900-01-01 for dates); PostgreSQL refuses to mix text with a number. Given the
    ''' position PostgreSQL reports (1-based, in rw.Sql) and the two types it names, the CASE around that position
    ''' converts every result to the winning type. Nothing when the two types are not text and a number or date.
    ''' </summary>
    Public Function CastCaseResults(rw As Rewritten, position As Integer, type1 As String, type2 As String) As Rewritten
        Dim r1 = PrecedenceRank(type1), r2 = PrecedenceRank(type2)
        If rw.Toks Is Nothing OrElse Math.Min(r1, r2) <> 0 OrElse Math.Max(r1, r2) <= 0 Then Return Nothing
        Dim target = If(r1 > r2, type1, type2)
        Dim blank = If(Math.Max(r1, r2) >= 9, "'19000101'", "'0'")
        Dim toks As New List(Of Tok)(rw.Toks)
        Dim k = rw.Offsets.FindLastIndex(Function(o) o <= position - 1)
        ' the CASE the reported result belongs to
        Dim caseIdx = -1, nested = 0
        For j = k To 0 Step -1
            If toks(j).IsWord("END") Then nested += 1
            If toks(j).IsWord("CASE") Then
                If nested = 0 Then
                    caseIdx = j
                    Exit For
                End If
                nested -= 1
            End If
        Next
        If caseIdx < 0 Then Return Nothing
        ' its results: after each THEN and after ELSE, up to the next WHEN/ELSE/END of this CASE
        Dim starts As New List(Of Integer), ends As New List(Of Integer)
        Dim d = 0
        Dim inResult = False
        For j = caseIdx + 1 To toks.Count - 1
            Dim t = toks(j)
            If t.IsOp("(") OrElse t.IsWord("CASE") Then d += 1
            If t.IsOp(")") OrElse (t.IsWord("END") AndAlso d > 0) Then
                d -= 1
                Continue For
            End If
            If d = 0 AndAlso t.IsWord("WHEN", "ELSE", "END") AndAlso inResult Then
                ends.Add(j)
                inResult = False
            End If
            If d = 0 AndAlso t.IsWord("END") Then Exit For
            If d = 0 AndAlso t.IsWord("THEN", "ELSE") Then
                starts.Add(j + 1)
                inResult = True
            End If
        Next
        If starts.Count <> ends.Count Then Return Nothing
        For n = starts.Count - 1 To 0 Step -1
            toks.Insert(ends(n), Raw(")::text, " & blank & ") AS " & target & ")"))
            toks.Insert(starts(n), Raw("CAST(tds_blank(("))
        Next
        Dim r As New Rewritten With {.Kind = rw.Kind, .Special = rw.Special, .SpecialArg = rw.SpecialArg, .Spellings = rw.Spellings, .IsDdl = rw.IsDdl}
        r.Sql = Render(toks, r)
        Return r
    End Function

    ''' <summary>Writes the tokens as PostgreSQL: identifiers "UPPER", keywords as they are, functions renamed, @p as $n.</summary>
    Private Function Render(toks As List(Of Tok), r As Rewritten) As String
        Dim sb As New StringBuilder
        Dim isCreateIndex = toks.Count > 1 AndAlso toks(0).IsWord("CREATE") AndAlso toks.Take(4).Any(Function(x) x.IsWord("INDEX"))
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            Dim prev = If(i > 0, toks(i - 1), Nothing)
            Dim nextParen = i + 1 < toks.Count AndAlso toks(i + 1).IsOp("(")
            Dim s As String
            Select Case t.Kind
                Case TokKind.Raw
                    s = t.Text
                Case TokKind.Str
                    If prev IsNot Nothing AndAlso prev.IsWord("AS") Then
                        s = QuoteId(t.Text)
                    Else
                        s = "'" & t.Text.Replace("'", "''") & "'"
                    End If
                Case TokKind.Num, TokKind.Op
                    s = t.Text
                Case TokKind.Param
                    Dim nm = t.U
                    Dim idx = r.ParamNames.IndexOf(nm)
                    If idx < 0 Then
                        r.ParamNames.Add(nm)
                        idx = r.ParamNames.Count - 1
                    End If
                    s = "$" & (idx + 1).ToString()
                Case TokKind.SysVar
                    s = t.Text
                Case TokKind.QuotedId
                    s = QuoteId(t.Text)
                Case Else
                    Dim tableContext = prev IsNot Nothing AndAlso (prev.IsWord("INTO", "TABLE", "REFERENCES", "INSERT", "UPDATE") OrElse (isCreateIndex AndAlso prev.IsWord("ON")))
                    If nextParen AndAlso Not tableContext AndAlso (Not Keywords.Contains(t.Text) OrElse t.IsWord("LEFT", "RIGHT")) Then
                        Dim fn As String = Nothing
                        s = If(FunctionNames.TryGetValue(t.Text, fn), fn, t.Text.ToLowerInvariant())
                    ElseIf Keywords.Contains(t.Text) Then
                        s = t.U
                    Else
                        s = QuoteId(t.Text)
                    End If
            End Select
            If sb.Length > 0 AndAlso Not t.IsOp(".") AndAlso Not (prev IsNot Nothing AndAlso prev.IsOp(".")) Then sb.Append(" "c)
            r.Offsets.Add(sb.Length)
            sb.Append(s)
        Next
        r.Toks = toks
        Return sb.ToString()
    End Function

End Module
