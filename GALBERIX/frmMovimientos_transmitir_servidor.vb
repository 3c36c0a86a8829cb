' Sends pending sales, delivery notes, cash closings and treasury entries from this branch to the
' central database. The button checks that the central server is configured, then calls
' TRANSMITIR. TRANSMITIR keeps one transaction on each connection and works through MOVIMIENTOS
' one header table at a time. For each table it reads the pending headers and their lines, stages
' them, replaces the central copies and then stamps the local headers. COMANDO, ESCALAR, EJECUTAR
' and LEER share the @REGISTRO_CUIT and @NUMERO_LOCAL binding; INSERTAR builds inserts from
' whatever columns were read, with TIPO typing their NULLs.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

''' <summary>
''' PUNTO DE VENTA > HERRAMIENTAS > Transmitir al servidor central: copies the branch's movements that
''' have not been transmitted yet (NUMERO_TRANSMISION empty or 0) with their lines to the central
''' database (oDBCentral), and marks them locally with the new transmission number. Treasury entries go
''' through the ENVIANDO_* tables, which hold what is being sent until the central server has it.
''' Central and local changes are committed together at the end; an error leaves both as they were.
''' </summary>
Public Class frmMovimientos_transmitir_servidor

    ''' <summary>Header table, its line tables (same key REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO) and which of them are staged in ENVIANDO_*.</summary>
    Private ReadOnly MOVIMIENTOS As Object()() = {
        New Object() {"ASIENTOS_TESORERIA", New String() {"ASIENTOS_TESORERIA_IMPUTACIONES", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", "ASIENTOS_TESORERIA_TARJETAS_DEBITO", "ASIENTOS_TESORERIA_RETENCION_IVA", "ASIENTOS_TESORERIA_RETENCION_IIBB", "ASIENTOS_TESORERIA_TARJETAS_CREDITO", "ASIENTOS_TESORERIA_VALES_COMPRA"},
                     New String() {"ASIENTOS_TESORERIA", "ASIENTOS_TESORERIA_IMPUTACIONES", "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", "ASIENTOS_TESORERIA_CHEQUES_TERCEROS", "ASIENTOS_TESORERIA_TARJETAS_DEBITO", "ASIENTOS_TESORERIA_RETENCION_IVA", "ASIENTOS_TESORERIA_RETENCION_IIBB"}},
        New Object() {"VENTAS_FACTURAS", New String() {"VENTAS_FACTURAS_ITEMS", "VENTAS_FACTURAS_IMPUESTOS", "VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS", "VENTAS_FACTURAS_REMITOS"}, New String() {}},
        New Object() {"VENTAS_REMITOS", New String() {"VENTAS_REMITOS_ITEMS"}, New String() {}},
        New Object() {"CIERRES_CAJA", New String() {}, New String() {}}}

    ''' <summary>
    ''' Expects the header aliased H. It is appended to both the header query and the line join, so
    ''' lines are chosen by their header's pending state, not their own.
    ''' </summary>
    Private Const PENDIENTE As String = " WHERE H.REGISTRO_CUIT = @REGISTRO_CUIT AND H.NUMERO_LOCAL = @NUMERO_LOCAL AND (H.NUMERO_TRANSMISION IS NULL OR H.NUMERO_TRANSMISION = 0)"

    Private Sub frmMovimientos_transmitir_servidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblServidor.Text = "Servidor central: " & oDBCentral.SERVIDOR_SQLSERVER_CENTRAL
    End Sub

    Private Sub cmdTransmitir_Click(sender As Object, e As EventArgs) Handles cmdTransmitir.Click
        ' An empty central connection string means nothing is configured, so the form stops before
        ' changing any state.
        If oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL() = "" Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No está configurado el servidor central.", "PUNTO DE VENTA > TRANSMITIR", "", Nothing)
            Exit Sub
        End If
        lstResultado.Items.Clear()
        ' Disabled so a second transmission cannot start mid-run; it is enabled again after both
        ' the success and the failure path.
        cmdTransmitir.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The returned total counts header rows only, not their lines.
            Dim total As Integer = TRANSMITIR(oGT_META_DATOS.SELECT_NUMERO_LOCAL())
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Se transmitieron " & total & " movimientos.", "PUNTO DE VENTA > TRANSMITIR")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("La transmisión falló; no se transmitió ningún movimiento.", "PUNTO DE VENTA > TRANSMITIR", ex, Nothing)
        End Try
        cmdTransmitir.Enabled = True
    End Sub

    ''' <summary>Sends every pending movement of the local; returns how many headers were sent.</summary>
    Public Function TRANSMITIR(ByVal numero_local As Byte) As Integer
        Dim total As Integer = 0
        ' Both connections are disposed on leaving the Using, including when the Catch rethrows.
        Using cnL As New SqlConnection(CADENA_CONEXION_SQLSERVER(0)), cnC As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL(0))
            cnL.Open()
            cnC.Open()
            ' Two separate transactions, one per server; they are committed one after the other at
            ' the end.
            Dim trsL As SqlTransaction = cnL.BeginTransaction()
            Dim trsC As SqlTransaction = cnC.BeginTransaction()
            Try
                ' One number serves every header table: the largest already used in any of them,
                ' plus 1. For example, maxima 7, 12, 3 and 0 give 13.
                Dim numero_transmision As Integer = 0
                For Each m As Object() In MOVIMIENTOS
                    numero_transmision = Math.Max(numero_transmision, CInt(ESCALAR(trsL, "SELECT COALESCE(MAX(NUMERO_TRANSMISION), 0) FROM " & CStr(m(0)), numero_local)))
                Next
                numero_transmision += 1

                For Each m As Object() In MOVIMIENTOS
                    Dim cabecera As String = CStr(m(0))
                    Dim lineas As String() = CType(m(1), String())
                    Dim enviando As String() = CType(m(2), String())
                    ' The header goes first and its lines follow; this order drives the
                    ' reverse-order deletes and the forward-order inserts below.
                    Dim tablas As New List(Of String)(lineas)
                    tablas.Insert(0, cabecera)
                    Dim datos As New Dictionary(Of String, DataTable)
                    For Each tabla As String In tablas
                        Dim sSQL As String = If(tabla = cabecera, "SELECT H.* FROM " & cabecera & " H",
                            "SELECT L.* FROM " & tabla & " L INNER JOIN " & cabecera & " H ON H.REGISTRO_CUIT = L.REGISTRO_CUIT AND H.NUMERO_LOCAL = L.NUMERO_LOCAL AND H.REGISTRO = L.REGISTRO") & PENDIENTE
                        datos(tabla) = LEER(trsL, sSQL, numero_local)
                    Next
                    Dim dtH As DataTable = datos(cabecera)
                    ' With no pending headers, the table is skipped entirely: no staging, no
                    ' central writes, no update and no list entry.
                    If dtH.Rows.Count = 0 Then Continue For
                    For Each rw As DataRow In dtH.Rows
                        ' Only the in-memory copy changes here, so the central rows carry the new
                        ' number; the local rows are stamped by the UPDATE further down.
                        rw("NUMERO_TRANSMISION") = numero_transmision
                    Next

                    ' What is being sent is staged locally in ENVIANDO_*.
                    For Each tabla As String In enviando
                        EJECUTAR(trsL, "DELETE FROM ENVIANDO_" & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", numero_local)
                        INSERTAR(trsL, "ENVIANDO_" & tabla, datos(tabla))
                    Next

                    ' The central copy of each movement is replaced whole: lines first, then the header.
                    For Each rw As DataRow In dtH.Rows
                        ' Going backwards deletes each header's lines before the header itself.
                        ' Deleting first makes a resent REGISTRO replace the central copy rather
                        ' than add a second one.
                        For i As Integer = tablas.Count - 1 To 0 Step -1
                            Using cmd As New SqlCommand("DELETE FROM " & tablas(i) & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnC, trsC)
                                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", rw("REGISTRO_CUIT"))
                                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", rw("NUMERO_LOCAL"))
                                cmd.Parameters.AddWithValue("@REGISTRO", rw("REGISTRO"))
                                cmd.ExecuteNonQuery()
                            End Using
                        Next
                    Next
                    ' The insert runs forward, so the header is written before its lines.
                    For Each tabla As String In tablas
                        INSERTAR(trsC, tabla, datos(tabla))
                    Next

                    ' The WHERE uses the same pending test as the read, so it stamps the headers
                    ' that were just sent.
                    Using cmd As New SqlCommand("UPDATE " & cabecera & " SET NUMERO_TRANSMISION = @NUMERO_TRANSMISION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND (NUMERO_TRANSMISION IS NULL OR NUMERO_TRANSMISION = 0)", cnL, trsL)
                        cmd.Parameters.AddWithValue("@NUMERO_TRANSMISION", numero_transmision)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                        cmd.ExecuteNonQuery()
                    End Using
                    ' Once the central rows are written in this run, the staging rows for this
                    ' local are removed again inside the same local transaction.
                    For Each tabla As String In enviando
                        EJECUTAR(trsL, "DELETE FROM ENVIANDO_" & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL", numero_local)
                    Next

                    lstResultado.Items.Add(cabecera & ": " & dtH.Rows.Count)
                    total += dtH.Rows.Count
                Next
                ' Central commits before local. Any error before this point rolls back both
                ' transactions and rethrows to cmdTransmitir_Click.
                trsC.Commit()
                trsL.Commit()
            Catch
                trsC.Rollback()
                trsL.Rollback()
                Throw
            End Try
        End Using
        Return total
    End Function

    Private Shared Function COMANDO(ByVal trs As SqlTransaction, ByVal sSQL As String, ByVal numero_local As Byte) As SqlCommand
        ' Every command is tied to the transaction's connection and gets both shared parameters.
        ' Queries that don't use them, such as the MAX query, still receive them.
        Dim cmd As New SqlCommand(sSQL, trs.Connection, trs)
        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        Return cmd
    End Function

    Private Shared Function ESCALAR(ByVal trs As SqlTransaction, ByVal sSQL As String, ByVal numero_local As Byte) As Object
        Using cmd As SqlCommand = COMANDO(trs, sSQL, numero_local)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Sub EJECUTAR(ByVal trs As SqlTransaction, ByVal sSQL As String, ByVal numero_local As Byte)
        Using cmd As SqlCommand = COMANDO(trs, sSQL, numero_local)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function LEER(ByVal trs As SqlTransaction, ByVal sSQL As String, ByVal numero_local As Byte) As DataTable
        Dim dt As New DataTable
        ' The adapter fills a new table, so columns and types come from the query result.
        Using cmd As SqlCommand = COMANDO(trs, sSQL, numero_local), da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>Inserts the rows into tabla, column by column as the rows were read.</summary>
    Private Shared Sub INSERTAR(ByVal trs As SqlTransaction, ByVal tabla As String, ByVal dt As DataTable)
        ' An empty table returns before any SQL is built.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim columnas As New List(Of String)
        For Each c As DataColumn In dt.Columns
            columnas.Add(c.ColumnName)
        Next
        ' Columns A and B in table T give "INSERT INTO T (A, B) VALUES (@A, @B)", with each
        ' parameter named after its column.
        Dim sSQL As String = "INSERT INTO " & tabla & " (" & String.Join(", ", columnas) & ") VALUES (@" & String.Join(", @", columnas) & ")"
        For Each rw As DataRow In dt.Rows
            ' A fresh command per row reuses the same SQL with that row's values.
            Using cmd As New SqlCommand(sSQL, trs.Connection, trs)
                For Each c As DataColumn In dt.Columns
                    Dim p As New SqlParameter("@" & c.ColumnName, rw(c))
                    ' A NULL keeps its column's type, so the server takes it for any column.
                    If rw.IsNull(c) Then p.DbType = TIPO(c.DataType)
                    cmd.Parameters.Add(p)
                Next
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    Private Shared Function TIPO(ByVal t As Type) As DbType
        ' Maps a column's .NET type to the DbType given to NULL parameters. Types not listed fall
        ' through to the byte-array check.
        Select Case Type.GetTypeCode(t)
            Case TypeCode.Boolean : Return DbType.Boolean
            Case TypeCode.Byte : Return DbType.Byte
            Case TypeCode.Int16 : Return DbType.Int16
            Case TypeCode.Int32 : Return DbType.Int32
            Case TypeCode.Int64 : Return DbType.Int64
            Case TypeCode.Decimal : Return DbType.Decimal
            Case TypeCode.Single : Return DbType.Single
            Case TypeCode.Double : Return DbType.Double
            Case TypeCode.DateTime : Return DbType.DateTime
            Case TypeCode.String : Return DbType.String
        End Select
        ' A byte-array column maps to Binary; anything else, for example a Guid column, maps to
        ' Object.
        Return If(t Is GetType(Byte()), DbType.Binary, DbType.Object)
    End Function

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        ' Only closes the form; any transmission has already committed or rolled back before the
        ' button is enabled again.
        Me.Close()
    End Sub

End Class
