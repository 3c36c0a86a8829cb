' Stand-in for System.Data.OleDb.OleDbDataAdapter as the program calls it: runs "SELECT * FROM table [WHERE field op value AND ...]" on a worksheet (ExcelDataReader) or a DBF table (own reader).
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace Global.System.Data.OleDb

    Friend Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly sql As String
        Private ReadOnly conexion As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            sql = selectCommandText
            conexion = selectConnection
        End Sub

        ''' <summary>Adds the rows the SELECT returns to dataTable (its columns made from the source when it has none); returns how many.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' This stub throws when the connection is closed. The real DbDataAdapter.Fill opens a
            ' closed connection itself and closes it again afterwards.
            If Not conexion.Abierta Then Throw New InvalidOperationException("Fill: la conexión no está abierta.")
            Dim m As Match = Regex.Match(sql, "^\s*SELECT\s+\*\s+FROM\s+(\[(?<t>[^\]]+)\]|(?<t>[^\s\]]+))(\s+WHERE\s+(?<w>.+?))?\s*;?\s*$",
                                         RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            ' This stub accepts only SELECT * FROM one table, optionally with a WHERE of
            ' comparisons joined by AND. The real adapter passes any command text to the OLE DB
            ' provider and fails only where the provider does.
            If Not m.Success Then Throw New InvalidOperationException("Consulta no soportada: " & sql)
            Dim tabla As String = m.Groups("t").Value
            Dim condiciones As List(Of Condicion) = LeerCondiciones(m.Groups("w").Value)

            Dim nombres As List(Of String) = Nothing, tipos As List(Of Type) = Nothing
            Dim filas As List(Of Object()) = If(conexion.EsExcel,
                                                LeerHoja(conexion.Origen, tabla.TrimEnd("$"c), conexion.ConEncabezado, nombres, tipos),
                                                LeerDbf(conexion.Origen, tabla, nombres, tipos))

            ' Columns are created only when the table has none. Under the real adapter's default
            ' MissingSchemaAction.Add, source columns missing from a table that already has some
            ' are added too; here the row loop silently drops them.
            If dataTable.Columns.Count = 0 Then
                For c As Integer = 0 To nombres.Count - 1
                    dataTable.Columns.Add(nombres(c), tipos(c))
                Next
            End If
            Dim indices As New List(Of Integer)
            For Each cond As Condicion In condiciones
                cond.Columna = nombres.FindIndex(Function(n) String.Equals(n, cond.Campo, StringComparison.OrdinalIgnoreCase))
                If cond.Columna < 0 Then Throw New InvalidOperationException("No existe el campo '" & cond.Campo & "' en " & tabla & ".")
            Next

            Dim cantidad As Integer = 0
            For Each fila As Object() In filas
                If Not condiciones.TrueForAll(Function(cond) cond.Cumple(fila(cond.Columna))) Then Continue For
                Dim dr As DataRow = dataTable.NewRow
                For c As Integer = 0 To nombres.Count - 1
                    If dataTable.Columns.Contains(nombres(c)) Then dr(nombres(c)) = If(fila(c), DBNull.Value)
                Next
                dataTable.Rows.Add(dr)
                cantidad += 1
            Next
            Return cantidad
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ' ---- WHERE: comparisons joined by AND; literals {^yyyy/MM/dd}, numbers and 'text' ----

        Private Class Condicion
            Public Campo As String
            Public Operador As String
            Public Valor As Object
            Public Columna As Integer

            Public Function Cumple(ByVal dato As Object) As Boolean
                If dato Is Nothing Then Return False
                Dim r As Integer
                If TypeOf Valor Is Date Then
                    r = CDate(dato).Date.CompareTo(CDate(Valor))
                ElseIf TypeOf Valor Is Decimal Then
                    r = Convert.ToDecimal(dato).CompareTo(CDec(Valor))
                Else
                    r = String.CompareOrdinal(dato.ToString.TrimEnd, CStr(Valor).TrimEnd)
                End If
                Select Case Operador
                    Case "=" : Return r = 0
                    Case "<>" : Return r <> 0
                    Case "<" : Return r < 0
                    Case "<=" : Return r <= 0
                    Case ">" : Return r > 0
                    Case Else : Return r >= 0
                End Select
            End Function
        End Class

        Private Shared Function LeerCondiciones(ByVal where As String) As List(Of Condicion)
            Dim lista As New List(Of Condicion)
            If where = "" Then Return lista
            Dim patron As New Regex("^\s*(?<f>\w+)\s*(?<op>>=|<=|<>|=|<|>)\s*(?<v>\{\^[^}]*\}|'[^']*'|-?\d+(\.\d+)?)\s*(AND\s+|$)",
                                    RegexOptions.IgnoreCase)
            Dim resto As String = where
            While resto.Trim <> ""
                Dim m As Match = patron.Match(resto)
                If Not m.Success Then Throw New InvalidOperationException("Condición no soportada: " & where)
                Dim v As String = m.Groups("v").Value
                Dim valor As Object
                If v.StartsWith("{^") Then
                    valor = Date.ParseExact(v.Substring(2, v.Length - 3).Trim, {"yyyy/MM/dd", "yyyy-MM-dd", "yyyy/M/d"}, CultureInfo.InvariantCulture, DateTimeStyles.None)
                ElseIf v.StartsWith("'") Then
                    valor = v.Substring(1, v.Length - 2)
                Else
                    valor = Decimal.Parse(v, CultureInfo.InvariantCulture)
                End If
                lista.Add(New Condicion With {.Campo = m.Groups("f").Value, .Operador = m.Groups("op").Value, .Valor = valor})
                resto = resto.Substring(m.Length)
            End While
            Return lista
        End Function

        ' ---- Excel: the sheet named, first row as column names with HDR=YES ----

        Private Shared Function LeerHoja(ByVal archivo As String, ByVal hoja As String, ByVal encabezado As Boolean,
                                         ByRef nombres As List(Of String), ByRef tipos As List(Of Type)) As List(Of Object())
            Dim celdas As List(Of Object()) = Nothing
            Using fs As New FileStream(archivo, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using lector As IExcelDataReader = ExcelReaderFactory.CreateReader(fs)
                    Do
                        If String.Equals(lector.Name, hoja, StringComparison.OrdinalIgnoreCase) Then
                            celdas = New List(Of Object())
                            While lector.Read
                                Dim v(lector.FieldCount - 1) As Object
                                For c As Integer = 0 To lector.FieldCount - 1
                                    v(c) = lector.GetValue(c)
                                Next
                                celdas.Add(v)
                            End While
                            Exit Do
                        End If
                    Loop While lector.NextResult
                End Using
            End Using
            If celdas Is Nothing Then
                Throw New InvalidOperationException("No se encontró la hoja '" & hoja & "$' en " & archivo & ".")
            End If

            ' Rows with no value at all are left out.
            celdas.RemoveAll(Function(f) Array.TrueForAll(f, Function(x) x Is Nothing OrElse (TypeOf x Is String AndAlso CStr(x) = "")))
            Dim ancho As Integer = 0
            For Each f As Object() In celdas
                For c As Integer = f.Length - 1 To 0 Step -1
                    If f(c) IsNot Nothing Then ancho = Math.Max(ancho, c + 1) : Exit For
                Next
            Next

            nombres = New List(Of String)
            For c As Integer = 0 To ancho - 1
                Dim nombre As String = ""
                If encabezado AndAlso celdas.Count > 0 AndAlso c < celdas(0).Length AndAlso celdas(0)(c) IsNot Nothing Then nombre = celdas(0)(c).ToString.Trim
                If nombre = "" OrElse nombres.Contains(nombre, StringComparer.OrdinalIgnoreCase) Then nombre = "F" & (c + 1).ToString
                nombres.Add(nombre)
            Next
            If encabezado AndAlso celdas.Count > 0 Then celdas.RemoveAt(0)

            Dim filas As New List(Of Object())
            For Each f As Object() In celdas
                Dim v(ancho - 1) As Object
                Array.Copy(f, v, Math.Min(f.Length, ancho))
                filas.Add(v)
            Next

            ' A column whose cells are all of one kind (number, date, logical) takes that type; a
            ' mixed or text column is text.
            tipos = New List(Of Type)
            For c As Integer = 0 To ancho - 1
                Dim tipo As Type = Nothing
                For Each f As Object() In filas
                    If f(c) Is Nothing Then Continue For
                    If tipo Is Nothing Then
                        tipo = f(c).GetType
                    ElseIf tipo IsNot f(c).GetType Then
                        tipo = GetType(String)
                    End If
                Next
                If tipo Is Nothing Then tipo = GetType(String)
                tipos.Add(tipo)
                If tipo Is GetType(String) Then
                    For Each f As Object() In filas
                        ' A mixed column becomes text here, with each cell converted in the
                        ' current culture. The ACE provider instead picks one type from the first
                        ' rows it samples and returns null for cells that do not fit it.
                        If f(c) IsNot Nothing Then f(c) = Convert.ToString(f(c), CultureInfo.CurrentCulture)
                    Next
                End If
            Next
            Return filas
        End Function

        ' ---- DBF (dBASE III/IV, FoxPro): TABLE.DBF in the folder ----

        Private Shared Function LeerDbf(ByVal carpeta As String, ByVal tabla As String,
                                        ByRef nombres As List(Of String), ByRef tipos As List(Of Type)) As List(Of Object())
            Dim archivo As String = Directory.GetFiles(carpeta).FirstOrDefault(
                Function(a) String.Equals(Path.GetFileName(a), tabla & ".dbf", StringComparison.OrdinalIgnoreCase))
            If archivo Is Nothing Then Throw New FileNotFoundException("No se encuentra la tabla '" & tabla & "' en " & carpeta & ".")

            Dim b As Byte() = File.ReadAllBytes(archivo)
            Dim registros As Integer = BitConverter.ToInt32(b, 4)
            Dim largoEncabezado As Integer = BitConverter.ToUInt16(b, 8)
            Dim largoRegistro As Integer = BitConverter.ToUInt16(b, 10)
            Dim texto As Encoding = Encoding.GetEncoding(1252)

            Dim campoTipo As New List(Of Char), campoLargo As New List(Of Integer), campoDecimales As New List(Of Integer)
            nombres = New List(Of String)
            tipos = New List(Of Type)
            Dim p As Integer = 32
            While p + 32 <= largoEncabezado AndAlso b(p) <> &HD
                nombres.Add(texto.GetString(b, p, 11).Split(ChrW(0))(0).Trim)
                Dim t As Char = Char.ToUpperInvariant(ChrW(b(p + 11)))
                campoTipo.Add(t)
                campoLargo.Add(b(p + 16))
                campoDecimales.Add(b(p + 17))
                Select Case t
                    Case "N"c, "F"c, "Y"c : tipos.Add(GetType(Decimal))
                    Case "D"c, "T"c : tipos.Add(GetType(Date))
                    Case "L"c : tipos.Add(GetType(Boolean))
                    Case "I"c : tipos.Add(GetType(Integer))
                    Case Else : tipos.Add(GetType(String))
                End Select
                p += 32
            End While

            Dim filas As New List(Of Object())
            For r As Integer = 0 To registros - 1
                Dim inicio As Integer = largoEncabezado + r * largoRegistro
                If inicio + largoRegistro > b.Length Then Exit For
                If b(inicio) = AscW("*"c) Then Continue For ' borrado
                Dim v(nombres.Count - 1) As Object
                Dim q As Integer = inicio + 1
                For c As Integer = 0 To nombres.Count - 1
                    Dim largo As Integer = campoLargo(c)
                    Dim s As String = texto.GetString(b, q, largo)
                    Select Case campoTipo(c)
                        Case "N"c, "F"c
                            ' An empty number reads as 0, as FoxPro reads it.
                            v(c) = If(s.Trim = "", 0D, Decimal.Parse(s.Trim, NumberStyles.Float, CultureInfo.InvariantCulture))
                        Case "D"c
                            Dim d As Date
                            If Date.TryParseExact(s.Trim, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then v(c) = d
                        Case "L"c
                            v(c) = s.Trim <> "" AndAlso "TtYy".IndexOf(s.Trim()(0)) >= 0
                        Case "I"c
                            v(c) = BitConverter.ToInt32(b, q)
                        Case "Y"c
                            v(c) = BitConverter.ToInt64(b, q) / 10000D
                        Case "T"c
                            Dim dia As Integer = BitConverter.ToInt32(b, q)
                            If dia <> 0 Then v(c) = New Date(1, 1, 1).AddDays(dia - 1721426).AddMilliseconds(BitConverter.ToInt32(b, q + 4))
                        Case Else
                            v(c) = s
                    End Select
                    q += largo
                Next
                filas.Add(v)
            Next
            Return filas
        End Function

    End Class

End Namespace
