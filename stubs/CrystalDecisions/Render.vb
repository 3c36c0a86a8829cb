' Stand-in for the Crystal Reports runtime: its renderer. A report is laid out plainly as lines of text (title,
' parameter values, then the rows of each table that passes the record selection formula, then its subreports),
' shown in the viewer, written to PDF on export and printed as is.
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Shared

    ''' <summary>
    ''' Lays a report out as plain text lines (title, parameter values, then each table's rows that
    ''' pass the record selection formula, then each subreport in the same way) and writes those
    ''' lines to a PDF file or sends them to a printer. The real Crystal Reports engine renders the
    ''' report's designed layout instead, with its sections, formatting and fonts, so output from
    ''' this stub shows only the data and not what a real report would look like.
    ''' </summary>
    Friend Module Render

        Private Const PageWidthChars As Integer = 150

        ''' <summary>The report as lines of text: values of a row are separated by ";".</summary>
        Friend Function Lines(doc As ReportDocument) As List(Of String)
            Dim result As New List(Of String)
            AddLines(doc, result, "")
            Return result
        End Function

        Private Sub AddLines(doc As ReportDocument, result As List(Of String), heading As String)
            result.Add(heading & doc.Title)
            Dim parameters = doc.DataDefinition.ParameterFields
            If parameters.Count > 0 Then
                result.Add("Parámetros:")
                For Each p As IParameterField In parameters
                    result.Add("  " & p.Name & " = " & Text(p.CurrentValue))
                Next
            End If

            Dim conditions As List(Of Condition) = RecordSelection.Parse(doc.RecordSelectionFormula)
            RecordSelection.ReadFromDatabase(doc, conditions)
            For Each t As Table In doc.Database.Tables
                If t.Data Is Nothing Then Continue For
                Dim rows As List(Of DataRow) = RecordSelection.Filter(t, conditions)
                result.Add("")
                result.Add(t.Name & " (" & rows.Count & " filas)")
                Dim cols = t.Data.Columns.Cast(Of DataColumn)().ToList()
                result.Add(String.Join(";", cols.Select(Function(c) Field(c.ColumnName))))
                For Each r As DataRow In rows
                    result.Add(String.Join(";", cols.Select(Function(c) Field(Text(r(c))))))
                Next
            Next

            For Each s As ReportDocument In doc.Subreports
                result.Add("")
                AddLines(s, result, "Subinforme: ")
            Next
        End Sub

        Friend Function Text(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("dd/MM/yyyy"), d.ToString("dd/MM/yyyy HH:mm:ss"))
            End If
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Private Function Field(s As String) As String
            If s.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return s
            Return """" & s.Replace("""", """""").Replace(ControlChars.CrLf, " ").Replace(ControlChars.Lf, " ").Replace(ControlChars.Cr, " ") & """"
        End Function

        ''' <summary>Long lines cut to the page width.</summary>
        Private Function PageLines(lines As List(Of String)) As List(Of String)
            Dim result As New List(Of String)
            For Each l As String In lines
                Do
                    result.Add(If(l.Length > PageWidthChars, l.Substring(0, PageWidthChars), l))
                    l = If(l.Length > PageWidthChars, "    " & l.Substring(PageWidthChars), "")
                Loop While l.Length > 0
            Next
            Return result
        End Function

        ''' <summary>Writes the lines to a PDF file, landscape A4, in Courier with the Windows Latin-1 encoding (accented letters, ñ).</summary>
        Friend Sub WritePdf(lines As List(Of String), fileName As String)
            Const fontSize As Integer = 8, lineHeight As Integer = 10, margin As Integer = 30, width As Integer = 842, height As Integer = 595
            Dim pages As New List(Of System.Text.StringBuilder)
            Dim y As Integer = 0
            For Each l As String In PageLines(lines)
                If pages.Count = 0 OrElse y < margin Then
                    pages.Add(New System.Text.StringBuilder())
                    y = height - margin - fontSize
                End If
                If l.Trim().Length > 0 Then pages(pages.Count - 1).Append("BT /F1 " & fontSize & " Tf " & margin & " " & y & " Td (" & PdfText(l) & ") Tj ET" & vbLf)
                y -= lineHeight
            Next
            If pages.Count = 0 Then pages.Add(New System.Text.StringBuilder())
            ' objects: 1 catalog, 2 page tree, 3 font, then a page and its content for each page
            Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(i) (4 + 2 * i) & " 0 R")) & "] /Count " & pages.Count & " >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"}
            For i As Integer = 0 To pages.Count - 1
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & width & " " & height & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i) & " 0 R >>")
                objects.Add("<< /Length " & pages(i).Length & " >>" & vbLf & "stream" & vbLf & pages(i).ToString() & "endstream")
            Next
            Dim pdf As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objects.Count - 1
                offsets.Add(pdf.Length)
                pdf.Append((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o As Integer In offsets
                pdf.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            ' a character a byte: the text is Latin-1 already
            System.IO.File.WriteAllBytes(fileName, pdf.ToString().Select(Function(c) CByte(AscW(c))).ToArray())
        End Sub

        ''' <summary>A PDF string's text: Latin-1 letters as they are, ( ) \ escaped, anything else "?".</summary>
        Private Function PdfText(s As String) As String
            Dim sb As New System.Text.StringBuilder()
            For Each ch As Char In s
                Dim c As Integer = AscW(ch)
                If c < 32 OrElse (c > 126 AndAlso c < 160) OrElse c > 255 Then
                    sb.Append("?"c)
                ElseIf ch = "("c OrElse ch = ")"c OrElse ch = "\"c Then
                    sb.Append("\"c).Append(ch)
                Else
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Prints the lines, in Courier New, on the printer named (the default one when empty).</summary>
        Friend Sub Print(lines As List(Of String), printerName As String, copies As Integer, collated As Boolean, fromPage As Integer, toPage As Integer)
            Dim all As List(Of String) = PageLines(lines)
            Using docPrint As New PrintDocument(), font As New Font("Courier New", 8)
                If Not String.IsNullOrEmpty(printerName) Then docPrint.PrinterSettings.PrinterName = printerName
                docPrint.PrinterSettings.Copies = CShort(Math.Max(1, copies))
                docPrint.PrinterSettings.Collate = collated
                Dim index As Integer = 0, pageNumber As Integer = 0
                AddHandler docPrint.BeginPrint, Sub(s, e)
                                                    index = 0
                                                    pageNumber = 0
                                                End Sub
                AddHandler docPrint.PrintPage,
                    Sub(s, e)
                        Dim perPage As Integer = Math.Max(1, CInt(Math.Floor(e.MarginBounds.Height / font.GetHeight(e.Graphics))))
                        ' Pages before the first one asked for are skipped; printing stops after the last one.
                        Do
                            pageNumber += 1
                            If pageNumber >= fromPage OrElse index + perPage >= all.Count Then Exit Do
                            index += perPage
                        Loop
                        Dim y As Single = e.MarginBounds.Top
                        Dim n As Integer = 0
                        While n < perPage AndAlso index < all.Count
                            e.Graphics.DrawString(all(index), font, Brushes.Black, e.MarginBounds.Left, y)
                            y += font.GetHeight(e.Graphics)
                            index += 1
                            n += 1
                        End While
                        e.HasMorePages = index < all.Count AndAlso (toPage <= 0 OrElse pageNumber < toPage)
                    End Sub
                docPrint.Print()
            End Using
        End Sub
    End Module

    ''' <summary>One comparison of a record selection formula: {TABLE.FIELD} op value.</summary>
    Friend Class Condition
        Public TableName As String
        Public FieldName As String
        Public Op As String
        Public Value As Object
    End Class

    ''' <summary>
    ''' The record selection formulas the program writes: comparisons of a field with a number, a text or
    ''' true/false, joined by AND.
    ''' </summary>
    Friend Module RecordSelection

        Private ReadOnly Comparison As New Regex(
            "^\s*\{(?<t>\w+)\.(?<f>\w+)\}\s*(?<op><=|>=|<>|=|<|>)\s*(?<v>-?\d+(\.\d+)?|'[^']*'|""[^""]*""|true|false)\s*",
            RegexOptions.IgnoreCase)
        Private ReadOnly AndWord As New Regex("^\s*and\b", RegexOptions.IgnoreCase)

        ''' <summary>
        ''' Only comparisons of a {TABLE.FIELD} with a number, a quoted text, true or false, joined
        ''' by AND, are understood; anything else throws NotSupportedException. The real Crystal
        ''' formula language also accepts OR, NOT, functions and other expressions, so a formula
        ''' that works with Crystal Reports can fail here.
        ''' </summary>
        Friend Function Parse(formula As String) As List(Of Condition)
            Dim result As New List(Of Condition)
            Dim rest As String = If(formula, "").Trim()
            Dim m As Match = AndWord.Match(rest)
            If m.Success Then rest = rest.Substring(m.Length)
            While rest.Trim().Length > 0
                m = Comparison.Match(rest)
                If Not m.Success Then Throw New NotSupportedException("RecordSelectionFormula not understood: " & formula)
                Dim v As String = m.Groups("v").Value
                Dim value As Object
                If v.StartsWith("'") OrElse v.StartsWith("""") Then
                    value = v.Substring(1, v.Length - 2)
                ElseIf String.Equals(v, "true", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(v, "false", StringComparison.OrdinalIgnoreCase) Then
                    value = Boolean.Parse(v)
                Else
                    value = Decimal.Parse(v, CultureInfo.InvariantCulture)
                End If
                result.Add(New Condition With {.TableName = m.Groups("t").Value, .FieldName = m.Groups("f").Value, .Op = m.Groups("op").Value, .Value = value})
                rest = rest.Substring(m.Length)
                If rest.Trim().Length = 0 Then Exit While
                m = AndWord.Match(rest)
                If Not m.Success Then Throw New NotSupportedException("RecordSelectionFormula not understood: " & formula)
                rest = rest.Substring(m.Length)
            End While
            Return result
        End Function

        ''' <summary>The rows of the table that meet every condition on that table.</summary>
        Friend Function Filter(t As Table, conditions As List(Of Condition)) As List(Of DataRow)
            Dim own = conditions.Where(Function(c) String.Equals(c.TableName, t.Name, StringComparison.OrdinalIgnoreCase)).ToList()
            For Each c As Condition In own
                If Not t.Data.Columns.Contains(c.FieldName) Then
                    Throw New InvalidOperationException("RecordSelectionFormula: table " & t.Name & " has no field " & c.FieldName & ".")
                End If
            Next
            Return t.Data.Rows.Cast(Of DataRow)().
                Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso own.All(Function(c) Meets(r(c.FieldName), c))).ToList()
        End Function

        Private Function Meets(value As Object, c As Condition) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            Dim cmp As Integer
            If TypeOf c.Value Is Decimal Then
                cmp = Convert.ToDecimal(value, CultureInfo.InvariantCulture).CompareTo(CDec(c.Value))
            ElseIf TypeOf c.Value Is Boolean Then
                cmp = Convert.ToBoolean(value).CompareTo(CBool(c.Value))
            Else
                cmp = String.Compare(Convert.ToString(value, CultureInfo.InvariantCulture), CStr(c.Value), StringComparison.Ordinal)
            End If
            Select Case c.Op
                Case "=" : Return cmp = 0
                Case "<>" : Return cmp <> 0
                Case "<" : Return cmp < 0
                Case ">" : Return cmp > 0
                Case "<=" : Return cmp <= 0
                Case Else : Return cmp >= 0
            End Select
        End Function

        ''' <summary>
        ''' A table that the formula names and that was given no rows is read from the report's database connection
        ''' (the first one set), with the formula's conditions as the WHERE clause.
        ''' </summary>
        Friend Sub ReadFromDatabase(doc As ReportDocument, conditions As List(Of Condition))
            ' Only tables that the formula names, and that were given no rows, are read from the
            ' database, with SELECT * and the formula's conditions as the WHERE clause. The real
            ' engine reads every table the report design uses, through that design's own queries,
            ' so here a table the formula does not name and that has no rows is left out of the
            ' output.
            Dim cs As String = doc.DataSourceConnections.Select(Function(c) c.ConnectionString()).FirstOrDefault(Function(x) x IsNot Nothing)
            If cs Is Nothing Then Return
            For Each name As String In conditions.Select(Function(c) c.TableName).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
                Dim t As Table = doc.Database.Tables.Item(name)
                If t.Data IsNot Nothing Then Continue For
                Using cn As New System.Data.SqlClient.SqlConnection(cs), cmd As New System.Data.SqlClient.SqlCommand()
                    Dim where As New List(Of String)
                    For Each c As Condition In conditions.Where(Function(x) String.Equals(x.TableName, name, StringComparison.OrdinalIgnoreCase))
                        Dim p As String = "@p" & cmd.Parameters.Count
                        where.Add("[" & c.FieldName & "] " & c.Op & " " & p)
                        cmd.Parameters.AddWithValue(p, c.Value)
                    Next
                    cmd.CommandText = "SELECT * FROM [" & name & "] WHERE " & String.Join(" AND ", where)
                    cmd.Connection = cn
                    Dim dt As New DataTable(name)
                    Using da As New System.Data.SqlClient.SqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                    t.SetDatabaseRows(dt)
                End Using
            Next
        End Sub
    End Module

End Namespace
