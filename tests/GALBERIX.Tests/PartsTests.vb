' Exercises parts of the program through their own code: station and per-company configuration
' files, mail sending and the mail dialog, Excel export of DataTables, field formulas for
' pre-printed forms, static tax functions over invoice items, and draft invoice generation against
' SQL Server. Tests that touch the same shared static state are grouped in xUnit collections so
' they never run in parallel with each other. Each database test class creates a new database with
' a random suffix, points mDB at it with REGISTRO_CUIT 7, and then builds and seeds the tables its
' code reads. The formula and tax functions take no arguments for their data, so each test assigns
' the module-level parameters before calling them.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports Xunit

' Tests of the parts 002 FendeZa, 003 ValleVo, 004 Fenix_Codigo_Impuestos_Estatico_GT, 005 AlsaTro and
' 008 ZenlaNix, each through the part's own code.

' The station configuration is shared state that the fiscal printer tests also set, so both run in one collection.
<Collection("ImpresoraFiscal")>
Public Class ZenlaNixTests
    Implements IDisposable

    ''' <summary>
    ''' Per-instance temporary folder. xUnit builds a new class instance for each test, so each test
    ''' gets its own folder to use as PATH_ACTUAL.
    ''' </summary>
    Private ReadOnly carpeta As String

    Public Sub New()
        ' A GUID in "N" format has no hyphens, which gives a unique folder name with the zenlanix_
        ' prefix that Dispose also sweeps.
        carpeta = Path.Combine(Path.GetTempPath(), "zenlanix_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ARCHIVO_PATHS is one fixed file shared by every test, so it is removed after each test
        ' to keep Init from reading a previous test's path list.
        Dim archivoPaths As String = ZenlaNix.oConfiguracionPATHs.ARCHIVO_PATHS
        If File.Exists(archivoPaths) Then File.Delete(archivoPaths)
        ' GetFiles returns files only, so the per-test folder is left to the recursive delete
        ' below.
        For Each archivo As String In Directory.GetFiles(Path.GetTempPath(), "zenlanix_*")
            File.Delete(archivo)
        Next
        ' The recursive delete also removes whatever Grabar wrote into the folder.
        Directory.Delete(carpeta, True)
    End Sub

    <Fact>
    Public Sub Init_lee_las_rutas_de_PATHS_XML_y_la_primera_es_la_actual()
        ' This second path is only written into the XML and is never created, yet the assertion
        ' below still expects it in PATHS.
        Dim otra As String = carpeta & "_2"
        ' The list holds the folder, a blank entry, the second path and the folder again, so the
        ' test checks that blanks are skipped and the repeat is dropped.
        File.WriteAllText(ZenlaNix.oConfiguracionPATHs.ARCHIVO_PATHS,
                          "<PATHS><PATH>" & carpeta & "</PATH><PATH> </PATH><PATH>" & otra & "</PATH><PATH>" & carpeta & "</PATH></PATHS>")

        ZenlaNix.oConfiguracionPATHs.Init()

        ' The expected order is order of first appearance: four entries give {carpeta, otra}.
        Assert.Equal(New String() {carpeta, otra}, ZenlaNix.oConfiguracionPATHs.PATHS.ToArray())
        ' PATH_ACTUAL is the first entry that survives the filtering.
        Assert.Equal(carpeta, ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL)
    End Sub

    <Fact>
    Public Sub Init_sin_PATHS_XML_usa_la_carpeta_del_programa()
        ' Removing the file forces Init into its fallback branch.
        If File.Exists(ZenlaNix.oConfiguracionPATHs.ARCHIVO_PATHS) Then File.Delete(ZenlaNix.oConfiguracionPATHs.ARCHIVO_PATHS)

        ZenlaNix.oConfiguracionPATHs.Init()

        Assert.Equal(1, ZenlaNix.oConfiguracionPATHs.PATHS.Count)
        ' The fallback is the application base directory with its trailing separator trimmed off.
        Assert.Equal(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar), ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL)
    End Sub

    <Fact>
    Public Sub ConfiguracionLocal_nueva_se_crea_migrada_y_se_relee_grabada()
        ' Pointing PATH_ACTUAL at the empty per-test folder means Init finds no local
        ' configuration and has to create one.
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta

        ZenlaNix.oConfiguracionLocal.Init()
        ' A new configuration is expected to come out of Init at version 36, with the server name
        ' empty until it is set.
        Assert.Equal(36, ZenlaNix.oConfiguracionLocal.VERSION)
        Assert.Equal("", ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER)

        ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER = "127.0.0.1"
        ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS = "GT"
        ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER = "clave"
        ' Grabar writes into the folder and the second Init reads it back, so the asserts below
        ' check a round trip through the file rather than values held in memory.
        ZenlaNix.oConfiguracionLocal.Grabar()
        ZenlaNix.oConfiguracionLocal.Init()

        Assert.Equal("127.0.0.1", ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER)
        Assert.Equal("GT", ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS)
        Assert.Equal("clave", ZenlaNix.oConfiguracionLocal.PASSWORD_SQLSERVER)
    End Sub

    <Fact>
    Public Sub ConfiguracionLocalEmpresa_sin_definir_y_luego_grabada_por_empresa()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta

        ' Init takes a company number; companies 7 and 8 below keep separate settings in the same
        ' folder.
        ZenlaNix.oConfiguracionLocalEmpresa.Init(7)
        ' Sub Main reads these values as "not configured".
        Assert.Equal(Short.MinValue, ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA)
        Assert.Equal(Short.MinValue, ZenlaNix.oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL)
        Assert.Equal(Integer.MinValue, ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X)
        ' An unconfigured company has an empty list of sale document types, not a null one.
        Assert.Equal(0, ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA.Count)

        ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA = 3
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X = 12
        ZenlaNix.oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA = True
        ZenlaNix.oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = "127.0.0.1"
        ' Each ClassComprobante pairs a document type with its sale point, and
        ' PUNTO_VENTA_TIPO_COMPROBANTE looks a type up in this list.
        Dim lista As New List(Of ZenlaNix.ClassComprobante)
        lista.Add(New ZenlaNix.ClassComprobante With {.tipo = 1, .punto_venta = 5})
        lista.Add(New ZenlaNix.ClassComprobante With {.tipo = 6, .punto_venta = 9})
        ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA = lista
        ' Grabar saves under the company loaded by the last Init, which here is 7.
        ZenlaNix.oConfiguracionLocalEmpresa.Grabar()

        ' Another company of the same station starts unconfigured.
        ZenlaNix.oConfiguracionLocalEmpresa.Init(8)
        Assert.Equal(Short.MinValue, ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA)
        ' Type 6 was saved for company 7 only, so company 8 gets the Integer.MinValue sentinel.
        Assert.Equal(Integer.MinValue, ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_TIPO_COMPROBANTE(6))

        ' Calling Init with 7 again reloads that company's saved values and replaces those of
        ' company 8.
        ZenlaNix.oConfiguracionLocalEmpresa.Init(7)
        Assert.Equal(CShort(3), ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_CAJA)
        Assert.Equal(12, ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X)
        Assert.True(ZenlaNix.oConfiguracionLocalEmpresa.IMPRESORA_FISCALIZADA)
        Assert.Equal("127.0.0.1", ZenlaNix.oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL)
        Assert.Equal(2, ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA.Count)
        ' Type 6 maps to sale point 9, from the second ClassComprobante added above.
        Assert.Equal(9, ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_TIPO_COMPROBANTE(6))
        ' A type missing from the list, such as 11, gives Integer.MinValue instead of throwing.
        Assert.Equal(Integer.MinValue, ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_TIPO_COMPROBANTE(11))
    End Sub
End Class

''' <summary>
''' Drives the mail part in two ways: Send against a local SMTP server, and Show with a timer that
''' edits and closes the modal dialog.
''' </summary>
Public Class AlsaTroTests

    ''' <summary>A loopback SMTP server that accepts one message and keeps its DATA, on the port given or any free one.</summary>
    Friend Class ServidorSmtp
        Private ReadOnly listener As TcpListener
        Private ReadOnly hilo As Threading.Thread
        ''' <summary>
        ''' Datos, Remitente and Destinatarios are written by the background thread; the test reads
        ''' them only after Esperar has joined that thread.
        ''' </summary>
        Public Datos As String = ""
        Public Remitente As String = ""
        Public Destinatarios As New List(Of String)

        ''' <summary>
        ''' The server listens on loopback only and starts serving at once, so Puerto is valid as
        ''' soon as the constructor returns.
        ''' </summary>
        Public Sub New(Optional puerto As Integer = 0)
            listener = New TcpListener(IPAddress.Loopback, puerto)
            listener.Start()
            ' A background thread, so a test that never connects does not keep the process alive;
            ' AcceptTcpClient blocks until the client under test connects.
            hilo = New Threading.Thread(AddressOf Atender)
            hilo.IsBackground = True
            hilo.Start()
        End Sub

        Public ReadOnly Property Puerto As Integer
            Get
                ' With port 0 the OS picks the port at Start, so the real number has to be read
                ' from LocalEndpoint.
                Return CType(listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Private Sub Atender()
            ' Accepts exactly one connection, and the listener is stopped after that session, so a
            ' second message would be refused.
            Using cliente As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = cliente.GetStream()
                Dim lector As New StreamReader(stream, Encoding.ASCII)
                ' SMTP lines end in CR LF, and AutoFlush sends each reply at once so the client is
                ' never left waiting on a buffered response.
                Dim escritor As New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                ' The client waits for this 220 greeting before it sends EHLO.
                escritor.WriteLine("220 localhost ESMTP")
                Do
                    Dim linea As String = lector.ReadLine()
                    If linea Is Nothing Then Exit Do
                    ' Commands are matched on an upper-cased copy, while addresses are cut from
                    ' the original line so their case is kept.
                    Dim comando As String = linea.ToUpperInvariant()
                    If comando.StartsWith("EHLO") OrElse comando.StartsWith("HELO") Then
                        escritor.WriteLine("250 localhost")
                    ElseIf comando.StartsWith("MAIL FROM:") Then
                        ' 10 is the length of "MAIL FROM:". The rest keeps any angle brackets
                        ' around the address, which is why the test checks with Contains.
                        Remitente = linea.Substring(10).Trim()
                        escritor.WriteLine("250 OK")
                    ElseIf comando.StartsWith("RCPT TO:") Then
                        ' 8 is the length of "RCPT TO:". There is one entry per recipient, so To
                        ' and Cc give two entries.
                        Destinatarios.Add(linea.Substring(8).Trim())
                        escritor.WriteLine("250 OK")
                    ElseIf comando = "DATA" Then
                        ' After 354 the client sends the headers and body, ending with a line that
                        ' holds a single dot.
                        escritor.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                        Dim sb As New StringBuilder
                        Do
                            Dim l As String = lector.ReadLine()
                            ' A closed connection also ends the data, and whatever arrived before
                            ' it is kept.
                            If l Is Nothing OrElse l = "." Then Exit Do
                            sb.AppendLine(l)
                        Loop
                        Datos = sb.ToString()
                        escritor.WriteLine("250 OK queued")
                    ElseIf comando = "QUIT" Then
                        escritor.WriteLine("221 Bye")
                        Exit Do
                    Else
                        ' Any other command, such as RSET, is accepted with 250 so the client
                        ' carries on.
                        escritor.WriteLine("250 OK")
                    End If
                Loop
            End Using
            ' Stopping the listener after the session frees the port.
            listener.Stop()
        End Sub

        Public Sub Esperar()
            ' Waits up to 30 seconds. On timeout the test continues, and its asserts run against
            ' whatever was captured.
            hilo.Join(30000)
        End Sub
    End Class

    <Fact>
    Public Sub Send_entrega_el_mensaje_con_copia_y_adjunto_al_servidor_SMTP()
        ' The default port 0 keeps parallel tests from colliding on a port.
        Dim servidor As New ServidorSmtp
        Dim adjunto As String = Path.Combine(Path.GetTempPath(), "alsatro_" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllText(adjunto, "contenido del adjunto")
        Try
            ' The To and Cc addresses each produce a RCPT command, which the server records.
            AlsaTro.oMail.Send("usuario", "clave", "127.0.0.1", servidor.Puerto, False, "empresa@example.com", "EMPRESA",
                               "cliente@example.com", "copia@example.com", "Factura 0001-00000001", "Adjunto la factura.", New String() {adjunto})
            ' The join lets the server thread finish DATA and QUIT before its fields are read.
            servidor.Esperar()
        Finally
            ' Finally removes the attachment even when Send throws.
            File.Delete(adjunto)
        End Try

        Assert.Contains("empresa@example.com", servidor.Remitente)
        Assert.Equal(2, servidor.Destinatarios.Count)
        Assert.Contains(servidor.Destinatarios, Function(d) d.Contains("cliente@example.com"))
        Assert.Contains(servidor.Destinatarios, Function(d) d.Contains("copia@example.com"))
        ' The sender's own address is expected in this read-receipt header.
        Assert.Contains("Disposition-Notification-To: empresa@example.com", servidor.Datos)
        ' The attachment's file name shows up in its MIME part headers inside the captured DATA.
        Assert.Contains(Path.GetFileName(adjunto), servidor.Datos)
    End Sub

    <Fact>
    Public Sub Show_devuelve_lo_editado_en_el_dialogo_al_enviar()
        Dim para As String = "cliente@example.com"
        Dim cc As String = ""
        Dim asunto As String = "Recibo"
        Dim cuerpo As String = "Texto"
        Dim adjuntos As String() = New String() {"/tmp/recibo.pdf"}

        ' A Windows Forms timer ticks on the UI thread, and the modal dialog keeps pumping
        ' messages, so this handler runs while Show is still blocked.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' The dialog is found through Application.OpenForms because
                                   ' Show creates it internally.
                                   For Each f As Form In Application.OpenForms
                                       Dim dialogo As AlsaTro.frmMail = TryCast(f, AlsaTro.frmMail)
                                       If dialogo IsNot Nothing AndAlso dialogo.Visible Then
                                           ' The timer is stopped first so later ticks cannot act
                                           ' again while the click is being processed.
                                           timer.Stop()
                                           ' The dialog is expected to open with the subject
                                           ' passed in.
                                           Assert.Equal("Recibo", dialogo.txtSubject.Text)
                                           dialogo.txtSubject.Text = "Recibo X 0001-00000010"
                                           dialogo.txtMail_CC.Text = "copia@example.com"
                                           dialogo.cmdEnviar.PerformClick()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()

        ' Show returns only after the dialog closes; the asserts below show that asunto and cc
        ' come back updated in the caller's variables.
        Dim enviado As Boolean = AlsaTro.oMail.Show(para, cc, asunto, cuerpo, adjuntos)
        timer.Dispose()

        Assert.True(enviado)
        Assert.Equal("Recibo X 0001-00000010", asunto)
        Assert.Equal("copia@example.com", cc)
        ' The attachments are expected back unchanged, with the same single path.
        Assert.Equal(New String() {"/tmp/recibo.pdf"}, adjuntos)
    End Sub

    <Fact>
    Public Sub Show_cancelado_deja_los_valores_del_llamador()
        Dim para As String = "cliente@example.com"
        Dim cc As String = ""
        Dim asunto As String = "Recibo"
        Dim cuerpo As String = "Texto"
        Dim adjuntos As String() = New String() {}

        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       Dim dialogo As AlsaTro.frmMail = TryCast(f, AlsaTro.frmMail)
                                       If dialogo IsNot Nothing AndAlso dialogo.Visible Then
                                           timer.Stop()
                                           dialogo.txtSubject.Text = "otro asunto"
                                           ' Cancel is pressed after the subject has been edited.
                                           dialogo.cmdCancelar.PerformClick()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()

        Dim enviado As Boolean = AlsaTro.oMail.Show(para, cc, asunto, cuerpo, adjuntos)
        timer.Dispose()

        Assert.False(enviado)
        ' On cancel the caller's subject keeps its old value, even though the dialog's text was
        ' changed.
        Assert.Equal("Recibo", asunto)
    End Sub
End Class

''' <summary>
''' The export heads each sheet with the company of mDB.REGISTRO_CUIT, read through the data layer from a database
''' of its own on the SQL Server stand-in (127.0.0.1:1433).
''' </summary>
<Collection("mDB")>
Public Class FendeZaTests
    Implements IDisposable

    ''' <summary>
    ''' A unique .xlsx path per instance; Dispose deletes it.
    ''' </summary>
    Private ReadOnly archivo As String = Path.Combine(Path.GetTempPath(), "fendeza_" & Guid.NewGuid().ToString("N") & ".xlsx")
    ''' <summary>
    ''' The first eight hex digits of a GUID, upper-cased, so each test instance writes to its own
    ''' database.
    ''' </summary>
    Private ReadOnly base As String = "GT_FENDEZA_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()

    Public Sub New()
        ' Creates the empty database, then points mDB's connection settings at it before any table
        ' is built.
        Fenix_Datos_GT.oSQLServerManagement.CREATE_DATABASE("127.0.0.1,1433", "", base, "", "sa", "standin")
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos("127.0.0.1,1433", "", "sa", "standin", base)
        ' REGISTRO_CUIT 7 selects the company row inserted below, whose name, address and tax
        ' number head each sheet.
        Fenix_Datos_GT.mDB.REGISTRO_CUIT = 7
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The tables and the company row share one transaction. If anything throws before
            ' Commit, the Using closes the connection and nothing is committed.
            Dim trs As SqlClient.SqlTransaction = cn.BeginTransaction()
            Fenix_Datos_GT.oTABLA_CUITS.CREATE(trs)
            Fenix_Datos_GT.oTIPOS_PROVINCIA.CREATE(trs)
            ' The command is given trs because its connection has a pending local transaction,
            ' which SqlClient requires commands to join.
            Using cmd As New SqlClient.SqlCommand("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE, CALLE, LOCALIDAD, CODIGO_PROVINCIA) VALUES (7, '20-12345678-6', 'EMPRESA SA', 'SAN MARTIN', 'POSADAS', 914)", cn, trs)
                cmd.ExecuteNonQuery()
            End Using
            trs.Commit()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(archivo) Then File.Delete(archivo)
    End Sub

    ''' <summary>
    ''' Three rows: client 1 twice (100.5 and 30) and client 2 once (20, with a null name). The
    ''' master-detail test groups them by CLIENTE.
    ''' </summary>
    Private Shared Function Tabla() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("CLIENTE", GetType(Integer))
        dt.Columns.Add("NOMBRE", GetType(String))
        dt.Columns.Add("IMPORTE", GetType(Decimal))
        dt.Rows.Add(1, "PEREZ", 100.5D)
        ' DBNull in NOMBRE checks that a null value leaves its cell empty.
        dt.Rows.Add(2, DBNull.Value, 20D)
        dt.Rows.Add(1, "PEREZ", 30D)
        Return dt
    End Function

    <Fact>
    Public Sub Exportar_escribe_titulos_columnas_datos_y_totales()
        ' Expected layout: rows 1 to 3 hold the company, row 5 the title, row 7 the last text
        ' argument, row 9 the column names, rows 10 to 12 the data and row 13 the totals.
        FendeZa.oExportaDataTableExcel.Exportar(Tabla(), archivo, False, "LISTADO DE VENTAS", "ENERO", True, "SUCURSAL 1")

        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            Assert.Equal("EMPRESA SA", hoja.Cell(1, 1).GetString())
            ' Street, locality and province are joined with " - ".
            Assert.Equal("SAN MARTIN - POSADAS - MISIONES", hoja.Cell(2, 1).GetString())
            Assert.Equal("CUIT: 20-12345678-6", hoja.Cell(3, 1).GetString())
            Assert.Equal("LISTADO DE VENTAS", hoja.Cell(5, 1).GetString())
            Assert.Equal(ClosedXML.Excel.XLFontUnderlineValues.Single, hoja.Cell(5, 1).Style.Font.Underline)
            Assert.Equal("SUCURSAL 1", hoja.Cell(7, 1).GetString())
            Assert.Equal("IMPORTE", hoja.Cell(9, 3).GetString())
            Assert.Equal("PEREZ", hoja.Cell(10, 2).GetString())
            ' This cell is the null NOMBRE of the second data row.
            Assert.True(hoja.Cell(11, 2).IsEmpty())
            Assert.Equal(20.0, hoja.Cell(11, 3).GetDouble())
            ' The totals row sums the data rows of the Decimal column only.
            Assert.Equal("SUM(C10:C12)", hoja.Cell(13, 3).FormulaA1)
            ' 100.5 + 20 + 30 = 150.5, and the SUM spans exactly the three data rows.
            Assert.Equal(150.5, hoja.Cell(13, 3).Value.GetNumber())
            ' CLIENTE is an Integer column, so its totals cell gets no formula.
            Assert.False(hoja.Cell(13, 1).HasFormula)
            Assert.Equal("#,###,###,##0.00", hoja.Cell(10, 3).Style.NumberFormat.Format)
            ' The last data row, 12, carries a thin bottom border.
            Assert.Equal(ClosedXML.Excel.XLBorderStyleValues.Thin, hoja.Cell(12, 1).Style.Border.BottomBorder)
        End Using
    End Sub

    <Fact>
    Public Sub ExportarMaestroDetalle_pone_cada_maestro_en_su_hoja_con_sus_detalles()
        Dim maestro As New DataTable
        maestro.Columns.Add("CLIENTE", GetType(Integer))
        maestro.Columns.Add("TOTAL", GetType(Decimal))
        maestro.Rows.Add(1, 130.5D)
        maestro.Rows.Add(2, 20D)
        maestro.Rows.Add(3, 0D)

        ' CLIENTE is the column that links each master row to its detail rows.
        FendeZa.oExportaDataTableExcel.ExportarMaestroDetalle(maestro, Tabla(), "CLIENTE", archivo, "VENTAS POR CLIENTE", True, True, False)

        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            ' One sheet for the master table plus one per master row: 1 + 3 = 4.
            Assert.Equal(4, libro.Worksheets.Count)
            Assert.Equal("MAESTRO", libro.Worksheet(1).Cell(6, 1).GetString())
            ' The master TOTAL column sums its rows 10 to 12: 130.5 + 20 + 0.
            Assert.Equal("SUM(B10:B12)", libro.Worksheet(1).Cell(13, 2).FormulaA1)
            Dim hoja1 = libro.Worksheet(2)
            Assert.Equal("EMPRESA SA", hoja1.Cell(1, 1).GetString())
            Assert.Equal("CLIENTE: 1", hoja1.Cell(6, 1).GetString())
            ' Client 1 has two detail rows, 10 and 11, so its totals row is 12: 100.5 + 30 =
            ' 130.5.
            Assert.Equal(130.5, hoja1.Cell(12, 3).Value.GetNumber())
            Dim hoja2 = libro.Worksheet(3)
            Assert.Equal("CLIENTE: 2", hoja2.Cell(6, 1).GetString())
            Assert.Equal(2.0, hoja2.Cell(10, 1).GetDouble())
            ' Client 2 has a single detail row at 10. Row 11 is its totals row, which stays empty
            ' under the Integer column.
            Assert.True(hoja2.Cell(11, 1).IsEmpty())
            ' A master row without details still gets its sheet with the column names.
            Assert.Equal("CLIENTE: 3", libro.Worksheet(4).Cell(6, 1).GetString())
            Assert.Equal("NOMBRE", libro.Worksheet(4).Cell(9, 2).GetString())
            Assert.True(libro.Worksheet(4).Cell(10, 1).IsEmpty())
            ' With no detail rows there is no totals formula either.
            Assert.False(libro.Worksheet(4).Cell(10, 3).HasFormula)
        End Using
    End Sub
End Class

''' <summary>
''' Formulas are written as ClassFormula subclasses whose VALOR calls the ValleVo module functions,
''' which read module-level parameters.
''' </summary>
Public Class ValleVoTests

    ''' <summary>A field formula as the program compiles them for a pre-printed form.</summary>
    Private Class FormulaNumeroYHoja
        Inherits ValleVo.ClassFormula

        ''' <summary>
        ''' Joins NUCO and HOJA with " HOJA ", both taken from the header table in
        ''' PARAMETRO_DATATABLE_CABECERA.
        ''' </summary>
        Public Overrides Function VALOR() As Object
            Return ValleVo.Module1.NUCO() & " HOJA " & ValleVo.Module1.HOJA()
        End Function
    End Class

    Private Class FormulaDescuentoFinal
        Inherits ValleVo.ClassFormula

        Public Overrides Function VALOR() As Object
            Return ValleVo.Module1.DTOF()
        End Function
    End Class

    <Fact>
    Public Sub Formula_toma_numero_y_hoja_de_la_cabecera()
        Dim cabecera As New DataTable
        cabecera.Columns.Add("LETRA", GetType(String))
        cabecera.Columns.Add("NUMERO1", GetType(Short))
        cabecera.Columns.Add("NUMERO2", GetType(Integer))
        cabecera.Columns.Add("HOJA", GetType(Integer))
        cabecera.Columns.Add("HOJAS", GetType(Integer))
        ' Letter A, number parts 3 and 125, sheet 1 of 3.
        cabecera.Rows.Add("A", 3, 125, 1, 3)
        ' VALOR takes no arguments, so the header has to be assigned to the module before it is
        ' called.
        ValleVo.Module1.PARAMETRO_DATATABLE_CABECERA = cabecera

        Dim formula As ValleVo.ClassFormula = New FormulaNumeroYHoja

        ' Expected: the letter, then NUMERO1 zero-padded to four digits and NUMERO2 to eight, and
        ' the sheet shown as "1 DE 3".
        Assert.Equal("A 0003-00000125 HOJA 1 DE 3", formula.VALOR())
    End Sub

    <Fact>
    Public Sub Descuento_final_suma_iva_e_internos_y_redondea_por_renglon()
        Dim items As New DataTable
        items.Columns.Add("IMPORTE_DESCUENTO", GetType(Decimal))
        items.Columns.Add("PORCENTAJE_IVA", GetType(Decimal))
        items.Columns.Add("PORCENTAJE_IMPUESTO_INTERNO", GetType(Decimal))
        ' 100 at 21% gives 121.
        items.Rows.Add(100D, 21D, 0D)
        items.Rows.Add(33.33D, 21D, 0D)
        ' 10 × (1 + 0.105 + 0.04) = 11.45, so both the VAT and the internal tax percentage are
        ' added.
        items.Rows.Add(10D, 10.5D, 4D)
        ValleVo.Module1.PARAMETRO_DATATABLE_ITEMS_TOTALES = items
        ' Only a FACTURA looks its sign up; any other document prints with sign 1.
        ValleVo.Module1.PARAMETRO_TIPO = "REMITO"

        ' 121 + 40.33 (40.3293 rounded) + 11.45
        Assert.Equal(172.78D, CDec(New FormulaDescuentoFinal().VALOR()))
    End Sub
End Class

''' <summary>
''' Tax function tests over a shared three-item table; each test sets the module parameters before
''' calling.
''' </summary>
Public Class ImpuestosEstaticoTests

    ''' <summary>
    ''' Three items at two VAT rates, 21 and 10.5, with activity codes held as strings.
    ''' </summary>
    Private Shared Function Items() As DataTable
        Dim dt As New DataTable
        For Each columna As String In New String() {"IMPORTE_GRAVADO", "IMPORTE_EXENTO", "IMPORTE_NO_GRAVADO", "IMPORTE_IVA", "PORCENTAJE_IVA",
                                                    "IMPORTE_IMPUESTOS_INTERNOS", "IMPORTE_IMPUESTO_ICLYGN", "IMPORTE_IMPUESTO_TH"}
            dt.Columns.Add(columna, GetType(Decimal))
        Next
        dt.Columns.Add("CODIGO_ACTIVIDAD", GetType(String))
        dt.Rows.Add(100D, 20D, 0D, 21D, 21D, 0D, 0D, 0D, "123")
        ' "0123" differs from "123" as text, although both read as 123 when parsed as numbers.
        dt.Rows.Add(50D, 0D, 5D, 5.25D, 10.5D, 2D, 0D, 0D, "0123")
        dt.Rows.Add(30D, 0D, 0D, 6.3D, 21.0D, 0D, 1D, 0D, "456")
        Return dt
    End Function

    <Fact>
    Public Sub Bases_por_alicuota_con_el_signo_del_comprobante()
        Fenix_Codigo_Impuestos_Estatico_GT.Module1.PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS = Items()
        ' Every expected value below is the plain sum multiplied by -1.
        Fenix_Codigo_Impuestos_Estatico_GT.Module1.PARAMETRO_SIGNO = -1

        ' Gravado over all rows: 100 + 50 + 30 = 180.
        Assert.Equal(-180D, Fenix_Codigo_Impuestos_Estatico_GT.Module1.GRIVA())
        ' Only the 21% rows: 100 + 30 = 130.
        Assert.Equal(-130D, Fenix_Codigo_Impuestos_Estatico_GT.Module1.GRIVA(21D))
        ' VAT of the 21% rows: 21 + 6.3 = 27.3.
        Assert.Equal(-27.3D, Fenix_Codigo_Impuestos_Estatico_GT.Module1.IVA(21.0F))
        ' BIBB is BIBA plus the VAT.
        Assert.Equal(-208D, Fenix_Codigo_Impuestos_Estatico_GT.Module1.BIBA())
        ' 208 plus VAT of 21 + 5.25 + 6.3 = 32.55 gives 240.55.
        Assert.Equal(-240.55D, Fenix_Codigo_Impuestos_Estatico_GT.Module1.BIBB())
    End Sub

    <Fact>
    Public Sub Neto_por_actividad_compara_el_codigo_como_texto()
        Fenix_Codigo_Impuestos_Estatico_GT.Module1.PARAMETRO_DATATABLE_VENTAS_FACTURAS_ITEMS = Items()
        ' Sign 1 keeps the sums positive. Only the "123" row counts: 100 gravado + 20 exento =
        ' 120.
        Fenix_Codigo_Impuestos_Estatico_GT.Module1.PARAMETRO_SIGNO = 1

        ' "0123" is not activity 123.
        Assert.Equal(120D, Fenix_Codigo_Impuestos_Estatico_GT.Module1.NEAC(123))
    End Sub

    <Fact>
    Public Sub Letra_A_solo_para_responsable_inscripto()
        Fenix_Codigo_Impuestos_Estatico_GT.Module1.PARAMETRO_CONDICION_IVA_CLIENTE = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.TIPO_1_Responsable_Inscripto
        Assert.Equal("A", Fenix_Codigo_Impuestos_Estatico_GT.Module1.LETRA())

        ' 5 is cast straight to the enum and is expected to give B.
        Fenix_Codigo_Impuestos_Estatico_GT.Module1.PARAMETRO_CONDICION_IVA_CLIENTE = CType(5, Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM)
        Assert.Equal("B", Fenix_Codigo_Impuestos_Estatico_GT.Module1.LETRA())
    End Sub
End Class

''' <summary>
''' Draft invoices from a billing list, written through the data layer to a database of its own on the SQL Server
''' stand-in (127.0.0.1:1433).
''' </summary>
<Collection("mDB")>
Public Class BorradorFacturasTests

    ''' <summary>
    ''' One database per instance, so test runs never share draft rows.
    ''' </summary>
    Private ReadOnly base As String = "GT_BORRADOR_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()

    Public Sub New()
        Fenix_Datos_GT.oSQLServerManagement.CREATE_DATABASE("127.0.0.1,1433", "", base, "", "sa", "standin")
        Fenix_Datos_GT.mDB.ParametrosConexionBaseDatos("127.0.0.1,1433", "", "sa", "standin", base)
        Fenix_Datos_GT.mDB.REGISTRO_CUIT = 7
        ' All tables and seed rows go in one transaction, so a failure partway leaves no
        ' half-built schema committed.
        EnTransaccion(Sub(trs)
                          Fenix_Datos_GT.oTABLA_CLIENTES.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_CLIENTES.CREATE_TABLA_CLIENTES_EXCLUSION_IMPUESTOS(trs)
                          Fenix_Datos_GT.oTIPOS_PORCENTAJE_IVA.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_FAMILIAS_ITEMS.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_ITEMS_VENTA.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS_OTROS.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CREATE(trs)
                          Fenix_Datos_GT.oTABLA_PUNTOS_VENTA_IMPUESTOS.CREATE(trs)
                          Fenix_Datos_GT.oBORRADOR_VENTAS_FACTURAS.CREATE(trs)
                          Fenix_Datos_GT.oBORRADOR_VENTAS_FACTURAS_ITEMS.CREATE(trs)
                          Fenix_Datos_GT.oBORRADOR_VENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
                          Fenix_Datos_GT.oBORRADOR_VENTAS_FACTURAS_PEDIDOS.CREATE(trs)
                          ' Client 1 of company 7; the draft is expected to copy its name.
                          Ejecutar(trs, "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, TIPO_CONDICION_IIBB, CALLE, NUMERO_CASA, LOCALIDAD, CP, CODIGO_PROVINCIA) " &
                                        "VALUES (7, 1, 'CLIENTE SA', 80, '30-11111111-1', 1, 1, 'BELGRANO', '100', 'POSADAS', '3300', 19)")
                          ' Item A1 has the 21% VAT type, which gives the 56.7 VAT asserted below.
                          Ejecutar(trs, "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PRECIO_COMPRA, FECHA_COSTO) " &
                                        "VALUES (7, 'A1', 'ABONO MENSUAL', 'UN', 1, " & CInt(Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.PORC_IVA_21) & ", 0, 0, 0, 0, 50, '20260101')")
                      End Sub)
    End Sub

    ''' <summary>
    ''' Opens a connection, runs the action inside one transaction and commits. If the action
    ''' throws, Commit is skipped and the Using closes the connection with nothing committed.
    ''' </summary>
    Private Shared Sub EnTransaccion(ByVal accion As Action(Of SqlClient.SqlTransaction))
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlClient.SqlTransaction = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    Private Shared Sub Ejecutar(ByVal trs As SqlClient.SqlTransaction, ByVal sql As String)
        ' The command takes both the transaction's connection and the transaction itself, because
        ' SqlClient refuses commands that don't join a pending local transaction.
        Using cmd As New SqlClient.SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads on a separate connection after the generator has committed, returning the first column
    ''' of the first row.
    ''' </summary>
    Private Shared Function Escalar(ByVal sql As String) As Object
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Borrador_A_queda_grabado_con_renglones_e_iva_sumado()
        Dim ds As New Fenix_Generacion_Factuas_Borrador_GT.DataSetGenerarFacturasBorrador
        ' Code, description, quantity 3, price 100 and a 10 percent discount, as the assertions
        ' read them.
        ds.ITEMS.Rows.Add("A1", "ABONO MENSUAL", 3D, 100D, 10D)

        ' Returns True on success; the draft is then checked directly in its tables.
        Dim hecho As Boolean = Fenix_Generacion_Factuas_Borrador_GT.oGenerarFacturasBorrador.GenerarBorradorVentasFacturasA(
            5, Date.Today, 1, CType(1, Fenix_Datos_GT.mTiposGeneral.TiposConceptoFacturaVentaENUM), Date.Today, Date.Today, Date.Today.AddDays(10), "ABONO",
            0, CType(0, Fenix_Datos_GT.mTiposGeneral.TiposControlEntregaFacturaVentaENUM), CType(0, Fenix_Datos_GT.mTiposGeneral.TiposActualizacionStockENUM),
            CType(1, Fenix_Datos_GT.mTiposGeneral.TiposActividadENUM), 0, 1, ds)

        Assert.True(hecho)
        ' Exactly one draft header is expected for client 1.
        Assert.Equal(1, CInt(Escalar("SELECT COUNT(*) FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = 7 AND NUMERO_CLIENTE = 1")))
        ' 3 x 100 less 10% = 270 net, plus 21% VAT = 326.70.
        Assert.Equal(270D, CDec(Escalar("SELECT IMPORTE_GRAVADO FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = 7")))
        ' 270 × 21% = 56.7.
        Assert.Equal(56.7D, CDec(Escalar("SELECT IMPORTE_IVA FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = 7")))
        Assert.Equal(326.7D, CDec(Escalar("SELECT IMPORTE_TOTAL FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = 7")))
        Assert.Equal("CLIENTE SA", CStr(Escalar("SELECT NOMBRE FROM BORRADOR_VENTAS_FACTURAS WHERE REGISTRO_CUIT = 7")))
        ' The item row stores the discount amount: 10% of 3 × 100 = 30.
        Assert.Equal(30D, CDec(Escalar("SELECT IMPORTE_BONIFICACION FROM BORRADOR_VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = 7 AND CODIGO = 'A1'")))
    End Sub
End Class
