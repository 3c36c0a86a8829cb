' SQL Server stand-in: T-SQL tokenizer and batch parser (statements, IF, BEGIN...END) used by the rewriter; pure functions.
Imports System.Text

Public Enum TokKind
    Word
    QuotedId
    Str
    Num
    Param
    SysVar
    Op
    ''' <summary>PostgreSQL text already rendered by the rewriter, emitted as it is.</summary>
    Raw
End Enum

Public Class Tok
    Public Kind As TokKind
    Public Text As String

    Public Sub New(kind As TokKind, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    Public ReadOnly Property U As String
        Get
            Return Text.ToUpperInvariant()
        End Get
    End Property

    Public Function IsWord(ParamArray words() As String) As Boolean
        If Kind <> TokKind.Word Then Return False
        Dim x = U
        For Each w In words
            If x = w Then Return True
        Next
        Return False
    End Function

    Public Function IsOp(o As String) As Boolean
        Return Kind = TokKind.Op AndAlso Text = o
    End Function

    Public Overrides Function ToString() As String
        Return Kind.ToString() & ":" & Text
    End Function
End Class

Public MustInherit Class TStmt
End Class

Public Class PlainStmt
    Inherits TStmt
    Public Toks As List(Of Tok)
    Public Sub New(t As List(Of Tok))
        Toks = t
    End Sub
End Class

Public Class IfStmt
    Inherits TStmt
    Public Cond As List(Of Tok)
    Public ThenStmt As TStmt
    Public ElseStmt As TStmt
End Class

Public Class BlockStmt
    Inherits TStmt
    Public Items As New List(Of TStmt)
End Class

Public Module TSqlTokens

    Private Function IsWordChar(c As Char) As Boolean
        ' "@" does not continue a word here, so a@b splits into a word and a parameter, while SQL
        ' Server lets @ follow the first character of a regular identifier.
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c
    End Function

    ''' <summary>Splits T-SQL into tokens; comments and blanks are dropped, N'' strings lose the N.</summary>
    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim i = 0
        Dim n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0)
                    i += 1
                End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                i += 1
                Dim sb As New StringBuilder
                ' An unclosed string takes the rest of the text as its value, unlike SQL Server,
                ' which reports an unclosed quotation mark.
                While i < n
                    If sql(i) = "'"c Then
                        If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                            sb.Append("'"c)
                            i += 2
                            Continue While
                        End If
                        i += 1
                        Exit While
                    End If
                    sb.Append(sql(i))
                    i += 1
                End While
                r.Add(New Tok(TokKind.Str, sb.ToString()))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                i += 1
                Dim sb As New StringBuilder
                While i < n
                    If sql(i) = close Then
                        If i + 1 < n AndAlso sql(i + 1) = close Then
                            sb.Append(close)
                            i += 2
                            Continue While
                        End If
                        i += 1
                        Exit While
                    End If
                    sb.Append(sql(i))
                    i += 1
                End While
                r.Add(New Tok(TokKind.QuotedId, sb.ToString()))
            ElseIf c = "@"c Then
                Dim sys = i + 1 < n AndAlso sql(i + 1) = "@"c
                Dim s = i
                i += If(sys, 2, 1)
                While i < n AndAlso IsWordChar(sql(i))
                    i += 1
                End While
                r.Add(New Tok(If(sys, TokKind.SysVar, TokKind.Param), sql.Substring(s, i - s)))
            ElseIf c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                Dim s = i + 2
                i = s
                While i < n AndAlso Uri.IsHexDigit(sql(i))
                    i += 1
                End While
                ' A 0x literal comes out as PostgreSQL bytea text of kind Raw rather than a SQL
                ' Server binary constant.
                r.Add(New Tok(TokKind.Raw, "'\x" & sql.Substring(s, i - s) & "'::bytea"))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s = i
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c)
                    i += 1
                End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse ((sql(i + 1) = "+"c OrElse sql(i + 1) = "-"c) AndAlso i + 2 < n AndAlso Char.IsDigit(sql(i + 2)))) Then
                    i += 2
                    While i < n AndAlso Char.IsDigit(sql(i))
                        i += 1
                    End While
                End If
                r.Add(New Tok(TokKind.Num, sql.Substring(s, i - s)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                Dim s = i
                While i < n AndAlso IsWordChar(sql(i))
                    i += 1
                End While
                r.Add(New Tok(TokKind.Word, sql.Substring(s, i - s)))
            Else
                Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                If two = "<>" OrElse two = "!=" OrElse two = "<=" OrElse two = ">=" OrElse two = "!<" OrElse two = "!>" Then
                    r.Add(New Tok(TokKind.Op, two))
                    i += 2
                Else
                    r.Add(New Tok(TokKind.Op, c.ToString()))
                    i += 1
                End If
            End If
        End While
        Return r
    End Function

    ''' <summary>Parses a batch into statements: plain statements, IF cond stmt [ELSE stmt], BEGIN ... END.</summary>
    Public Function ParseBatch(sql As String) As List(Of TStmt)
        Dim toks = Tokenize(sql)
        Dim pos = 0
        Dim r As New List(Of TStmt)
        While pos < toks.Count
            If toks(pos).IsOp(";") Then
                pos += 1
                Continue While
            End If
            r.Add(ParseStmt(toks, pos))
        End While
        Return r
    End Function

    Private Function IsBeginBlock(toks As List(Of Tok), pos As Integer) As Boolean
        Return toks(pos).IsWord("BEGIN") AndAlso Not (pos + 1 < toks.Count AndAlso toks(pos + 1).IsWord("TRAN", "TRANSACTION"))
    End Function

    Private Function ParseStmt(toks As List(Of Tok), ByRef pos As Integer) As TStmt
        While pos < toks.Count AndAlso toks(pos).IsOp(";")
            pos += 1
        End While
        If pos >= toks.Count Then Return New BlockStmt
        Dim t = toks(pos)
        If t.IsWord("IF") Then
            pos += 1
            Dim st As New IfStmt
            st.Cond = Collect(toks, pos)
            st.ThenStmt = ParseStmt(toks, pos)
            Dim p2 = pos
            While p2 < toks.Count AndAlso toks(p2).IsOp(";")
                p2 += 1
            End While
            If p2 < toks.Count AndAlso toks(p2).IsWord("ELSE") Then
                pos = p2 + 1
                st.ElseStmt = ParseStmt(toks, pos)
            End If
            Return st
        ElseIf t.IsWord("CREATE", "ALTER") AndAlso pos + 1 < toks.Count AndAlso toks(pos + 1).IsWord("PROCEDURE", "PROC") Then
            ' a procedure body is the rest of the batch
            Dim body = toks.GetRange(pos, toks.Count - pos)
            pos = toks.Count
            Return New PlainStmt(body)
        ElseIf IsBeginBlock(toks, pos) Then
            pos += 1
            Dim b As New BlockStmt
            While pos < toks.Count
                If toks(pos).IsOp(";") Then
                    pos += 1
                    Continue While
                End If
                If toks(pos).IsWord("END") Then
                    pos += 1
                    Exit While
                End If
                b.Items.Add(ParseStmt(toks, pos))
            End While
            Return b
        End If
        Return New PlainStmt(Collect(toks, pos))
    End Function

    Private ReadOnly ObjectWords As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
        "TABLE", "INDEX", "UNIQUE", "CLUSTERED", "NONCLUSTERED", "VIEW", "PROCEDURE", "PROC", "DATABASE", "FUNCTION", "TRIGGER", "SCHEMA"}

    ''' <summary>Collects one statement's tokens (or an IF condition) from pos up to the next statement start at depth 0.</summary>
    Private Function Collect(toks As List(Of Tok), ByRef pos As Integer) As List(Of Tok)
        Dim r As New List(Of Tok)
        Dim depth = 0
        Dim caseDepth = 0
        Dim first As String = If(pos < toks.Count AndAlso toks(pos).Kind = TokKind.Word, toks(pos).U, "")
        Dim insertNeedsSelect = (first = "INSERT")
        While pos < toks.Count
            Dim t = toks(pos)
            If r.Count > 0 AndAlso depth = 0 AndAlso caseDepth = 0 Then
                If t.IsOp(";") Then Exit While
                If t.Kind = TokKind.Word Then
                    Dim prev = r(r.Count - 1)
                    Dim nxt = If(pos + 1 < toks.Count, toks(pos + 1), Nothing)
                    Select Case t.U
                        Case "IF"
                            If Not prev.IsWord("TABLE", "INDEX", "VIEW", "PROCEDURE", "PROC", "DATABASE") Then Exit While
                        Case "ELSE", "BEGIN", "END", "EXEC", "EXECUTE", "DECLARE", "PRINT", "USE", "COMMIT", "ROLLBACK", "TRUNCATE"
                            Exit While
                        Case "INSERT", "UPDATE", "DELETE"
                            If Not prev.IsWord("ON") Then Exit While
                        Case "CREATE", "ALTER", "DROP"
                            If nxt IsNot Nothing AndAlso nxt.Kind = TokKind.Word AndAlso ObjectWords.Contains(nxt.Text) Then Exit While
                        Case "SELECT"
                            If Not prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT") AndAlso Not insertNeedsSelect Then Exit While
                            insertNeedsSelect = False
                        Case "VALUES"
                            insertNeedsSelect = False
                    End Select
                End If
            End If
            If t.IsOp("(") Then depth += 1
            If t.IsOp(")") Then depth -= 1
            If t.IsWord("CASE") Then caseDepth += 1
            If t.IsWord("END") AndAlso caseDepth > 0 Then caseDepth -= 1
            r.Add(t)
            pos += 1
        End While
        Return r
    End Function

End Module
