' Exercises the program's use of outside libraries from start to finish. QR images made by
' oQr_encoder are read back with ZXing. A price list is written as an .xlsx with ClosedXML and
' loaded through the import screen. A pre-printed A invoice is printed to a file printer, and its
' PostScript is read back with ghostscript. The second class creates a fresh database in its
' constructor, which xUnit runs once per test, and points the shared mDB settings at it; its
' screens open modal dialogs that Respondedor answers from a timer, so each step runs without a
' person.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

' Outside libraries as the program calls them: the invoice QR code (oQr_encoder over the QR code stand-in), a price
' list imported from an .xlsx file (OleDb stand-in) and a pre-printed invoice printed to a file printer (its formulas
' compiled by VBCodeProvider through the vbnc stand-in, drawn by the PowerPacks stand-in).
Public Class OutsideLibrariesTests

    ' The text an invoice QR carries (the tax authority's JSON), as the roll printers pass it to
    ' oQr_encoder: Base64 of its UTF-8 bytes.
    Private Const DATOS_FACTURA As String =
        "{""ver"":1,""fecha"":""2026-03-05"",""cuit"":30712345679,""ptoVta"":3,""tipoCmp"":6,""nroCmp"":1245," &
        """importe"":12100.5,""moneda"":""PES"",""ctz"":1,""tipoDocRec"":96,""nroDocRec"":28111222,""tipoCodAut"":""E"",""codAut"":76123456789012}"

    ''' <summary>
    ''' Limits ZXing to QR codes so no other format is tried; a null result means nothing was found
    ''' and fails the test here, instead of failing on the Text access.
    ''' </summary>
    Private Shared Function Leer(ByVal imagen As Bitmap) As String
        Dim lector As New ZXing.BarcodeReader
        lector.Options.PossibleFormats = New List(Of ZXing.BarcodeFormat) From {ZXing.BarcodeFormat.QR_CODE}
        Dim resultado As ZXing.Result = lector.Decode(imagen)
        Assert.NotNull(resultado)
        Return resultado.Text
    End Function

    <Fact>
    Public Sub BitmapQR_de_una_factura_se_lee_con_sus_datos()
        ' The payload is Base64 of the JSON's UTF-8 bytes; the first assert checks that the QR
        ' carries that exact string, and the second checks that decoding it gives back the JSON
        ' character for character.
        Dim texto As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(DATOS_FACTURA))

        Using qr As Bitmap = GALBERIX.oQr_encoder.BitmapQR(texto, 9)
            Dim leido As String = Leer(qr)
            Assert.Equal(texto, leido)
            Assert.Equal(DATOS_FACTURA, System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(leido)))
        End Using
    End Sub

    <Fact>
    Public Sub QR_escribe_una_imagen_que_se_lee_con_el_texto()
        ' QR writes the image to a file and returns its path; the text is the tax authority's
        ' query address followed by the same Base64 payload.
        Dim archivo As String = GALBERIX.oQr_encoder.QR("https://www.afip.gob.ar/fe/qr/?p=" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(DATOS_FACTURA)), 4)
        Try
            Assert.EndsWith(".jpeg", archivo)
            ' The Bitmap is disposed before the Finally runs, since a Bitmap loaded from a file
            ' may keep that file locked until disposal.
            Using imagen As New Bitmap(archivo)
                Assert.StartsWith("https://www.afip.gob.ar/fe/qr/?p=", Leer(imagen))
            End Using
        Finally
            ' Deletes the image even when an assert fails, so runs leave no files behind.
            IO.File.Delete(archivo)
        End Try
    End Sub

End Class

<Collection("mDB")>
Public Class OutsideLibrariesDatabaseTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own database name; the same
    ''' name also names the temporary folder the import tests write to.
    ''' </summary>
    Private ReadOnly base As String = "GT_EXTERNAS_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Creates the database empty and points mDB at it; REGISTRO_CUIT 7 matches the company
    ''' register every row inserted by these tests uses.
    ''' </summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 7
        mDB.USUARIO = "SUPERVISOR"
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs a step shows: message boxes with OK (their text kept), the folder
    ''' browser with Carpeta.
    ''' </summary>
    Private Class Respondedor
        Implements IDisposable
        ''' <summary>
        ''' Text of each message box answered, in order, for tests to search or count.
        ''' </summary>
        Public ReadOnly Mensajes As New List(Of String)
        ''' <summary>
        ''' Path handed to any folder browser that opens; empty unless a test sets it.
        ''' </summary>
        Public Carpeta As String = ""
        ''' <summary>
        ''' WithEvents lets Reloj_Tick handle the ticks, which come every 100 ms while a message
        ''' loop runs, including the modal loop of a dialog opened by the step under test.
        ''' </summary>
        Private WithEvents Reloj As New Timer With {.Interval = 100}

        ''' <summary>
        ''' The timer starts at construction, so a Respondedor must exist before the step that opens
        ''' dialogs, as the Using blocks below arrange.
        ''' </summary>
        Public Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Only visible modal forms are answered; the screen under test, opened with Show,
                ' is left alone.
                If Not f.Visible OrElse Not f.Modal Then Continue For
                ' A folder browser is recognised by the type name of one of the form's direct
                ' child controls.
                Dim arbol As Control = f.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                If arbol IsNot Nothing Then
                    ' Mono's folder browser: the path is set on the dialog the tree belongs to, then OK.
                    Dim dialogo = CType(arbol.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(arbol), FolderBrowserDialog)
                    dialogo.SelectedPath = Carpeta
                Else
                    ' Mono's message box keeps its text in a field of its own.
                    Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    ' If the form has no msgbox_text field, its title is recorded instead.
                    Mensajes.Add(If(texto Is Nothing, f.Text, CStr(texto.GetValue(f))))
                End If
                ' Setting DialogResult on a modal form closes it and makes its ShowDialog return
                ' OK, for message boxes and the folder browser alike.
                f.DialogResult = DialogResult.OK
            Next
        End Sub

        ''' <summary>
        ''' Stops the timer; from then on, no dialog is answered.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Runs the action in one transaction on the database mDB currently points at; if the action
    ''' throws, Commit is skipped and disposing the connection rolls back its work.
    ''' </summary>
    Private Shared Sub EnTransaccion(ByVal accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts a sale item with fixed values for every other argument; the barcode is 779 followed
    ''' by the code, so A100 gets 779A100, and the short description takes the first 20 characters,
    ''' leaving YERBA MATE 1 KG (15 characters) unchanged.
    ''' </summary>
    Private Shared Sub NuevoItem(ByVal trs As SqlTransaction, ByVal codigo As String, ByVal descripcion As String)
        oTABLA_ITEMS_VENTA.INSERT(trs, codigo, descripcion, "", "", Left(descripcion, 20), "779" & codigo, mTiposGeneral.TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                  Integer.MinValue, Short.MinValue, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                  mTiposGeneral.TiposItemsVentaENUM._NORMAL, 80D, mTiposGeneral.TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, New Date(2024, 3, 1),
                                  0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
    End Sub

    <Fact>
    Public Sub Una_lista_de_precios_se_importa_de_un_xlsx_y_graba_los_precios_de_los_codigos_conocidos()
        ' List 3 exists, both items exist, and only A100 already has a price of 50 in list 3, so
        ' the import has one price to update and one to insert.
        EnTransaccion(Sub(trs)
                          oTABLA_LISTAS_PRECIOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA.CREATE(trs)
                          oTABLA_ITEMS_VENTA_BULTOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA_PRECIOS.CREATE(trs)
                          oTABLA_LISTAS_PRECIOS.INSERT(trs, 3, "MAYORISTA", 0)
                          NuevoItem(trs, "A100", "YERBA MATE 1 KG")
                          NuevoItem(trs, "B200", "AZUCAR 1 KG")
                          oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "A100", 3, 50D, New Date(2024, 1, 2), mTiposGeneral.TiposActualizacionPrecioVentaENUM.ExcelImportacionLista, 0.0F, 0.0F, 0D)
                      End Sub)

        ' The book the screen asks for: LISTA <list code>.xlsx in the folder chosen, columns found by their headers.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), base)
        ' The temporary folder is named after the database, so it is unique per test; the file is
        ' named LISTA 3.xlsx to match list code 3.
        IO.Directory.CreateDirectory(carpeta)
        Using libro As New ClosedXML.Excel.XLWorkbook()
            Dim hoja = libro.Worksheets.Add("Hoja1")
            ' Header row; the import finds its columns by these titles, and COMENTARIOS is an
            ' extra column filled only on the first data row.
            hoja.Cell(1, 1).Value = "CODIGO" : hoja.Cell(1, 2).Value = "PRECIO NETO" : hoja.Cell(1, 3).Value = "COMENTARIOS"
            hoja.Cell(2, 1).Value = "A100" : hoja.Cell(2, 2).Value = 1250.5 : hoja.Cell(2, 3).Value = "SUBE"
            hoja.Cell(3, 1).Value = "B200" : hoja.Cell(3, 2).Value = 99.99
            ' Z999 is not an item, so it should be the one error reported and the one row left
            ' unsaved.
            hoja.Cell(4, 1).Value = "Z999" : hoja.Cell(4, 2).Value = 10
            libro.SaveAs(IO.Path.Combine(carpeta, "LISTA 3.xlsx"))
        End Using

        ' The Respondedor is created first so its timer runs before any dialog opens; it answers
        ' the folder browser with the folder that holds the book.
        Using respondedor As New Respondedor With {.Carpeta = carpeta},
              f As New GALBERIX.frmArchivos_listas_precios_importar_excel With {.PARAMETRO_CODIGO_LISTA_PRECIOS = 3}
            f.Show()
            ' MAYORISTA is the description stored for list 3, so the screen has loaded the list
            ' named by its parameter.
            Assert.Equal("MAYORISTA", f.txtDescripcion_lista.Text)
            f.AbrirToolStripButton.PerformClick()
            ' All three rows are shown; the unknown code is marked and left out of the save.
            Assert.Equal(3, f.dg.Rows.Count)
            ' The expected messages follow the sheet: 1 error for Z999, then 2 rows saved for A100
            ' and B200.
            Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("1 errores encontrados"))
            f.GrabarToolStripButton1.PerformClick()
            Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("2 registros han sido grabados"))
            Assert.False(f.CANCELADO)
        End Using

        ' The known price is updated, the new one inserted.
        Assert.Equal(1250.5D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("A100", 3))
        ' B200 had no price in list 3 before, so its 99.99 comes from an insert, while A100's 50
        ' was replaced by 1250.5.
        Assert.Equal(99.99D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("B200", 3))
        Assert.False(oTABLA_ITEMS_VENTA_PRECIOS.EXISTE("Z999", 3))
    End Sub

    <Fact>
    Public Sub Una_lectura_cancelada_por_un_codigo_repetido_no_graba_las_filas_leidas_antes()
        ' Same setup without B200: A100 with its old price of 50 in list 3.
        EnTransaccion(Sub(trs)
                          oTABLA_LISTAS_PRECIOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA.CREATE(trs)
                          oTABLA_ITEMS_VENTA_BULTOS.CREATE(trs)
                          oTABLA_ITEMS_VENTA_PRECIOS.CREATE(trs)
                          oTABLA_LISTAS_PRECIOS.INSERT(trs, 3, "MAYORISTA", 0)
                          NuevoItem(trs, "A100", "YERBA MATE 1 KG")
                          oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "A100", 3, 50D, New Date(2024, 1, 2), mTiposGeneral.TiposActualizacionPrecioVentaENUM.ExcelImportacionLista, 0.0F, 0.0F, 0D)
                      End Sub)

        ' A100 twice: the read stops at its second row.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), base)
        IO.Directory.CreateDirectory(carpeta)
        Using libro As New ClosedXML.Excel.XLWorkbook()
            Dim hoja = libro.Worksheets.Add("Hoja1")
            hoja.Cell(1, 1).Value = "CODIGO" : hoja.Cell(1, 2).Value = "PRECIO NETO"
            hoja.Cell(2, 1).Value = "A100" : hoja.Cell(2, 2).Value = 1250.5
            ' The repeated code on row 3 is what stops the read.
            hoja.Cell(3, 1).Value = "A100" : hoja.Cell(3, 2).Value = 7
            libro.SaveAs(IO.Path.Combine(carpeta, "LISTA 3.xlsx"))
        End Using

        Using respondedor As New Respondedor With {.Carpeta = carpeta},
              f As New GALBERIX.frmArchivos_listas_precios_importar_excel With {.PARAMETRO_CODIGO_LISTA_PRECIOS = 3}
            f.Show()
            f.AbrirToolStripButton.PerformClick()
            Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("Código A100 está duplicado."))
            ' Grabar is pressed even after the stopped read; A100's 1250.5, read before the stop,
            ' must not be saved.
            f.GrabarToolStripButton1.PerformClick()
        End Using

        Assert.Equal(50D, oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO("A100", 3))
    End Sub

    ''' <summary>The text of a PostScript file, as ghostscript reads it back.</summary>
    Private Shared Function TextoPostScript(ByVal archivo As String) As String
        ' ghostscript's txtwrite device extracts the page text, and -sOutputFile=- sends it to
        ' standard output; -dBATCH and -dNOPAUSE make it exit without prompting, and -dSAFER
        ' limits its file access.
        Dim inicio As New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -dSAFER -sDEVICE=txtwrite -sOutputFile=- """ & archivo & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using gs As Process = Process.Start(inicio)
            ' Standard output is read to the end before WaitForExit, because waiting first could
            ' block once the pipe's buffer fills.
            Dim texto As String = gs.StandardOutput.ReadToEnd()
            gs.WaitForExit()
            Return texto
        End Using
    End Function

    ''' <summary>
    ''' Invoice A 0003-00001234 (local 1, register 10) of one item, 1000 + 21% VAT, for a pre-printed regime, and
    ''' the company's layout for A invoices, encoded and saved as the format screen's Grabar does; formulaNombre
    ''' is the formula of its customer field. Returns the file the station's file printer writes.
    ''' </summary>
    Private Shared Function FacturaPreimpresa(ByVal formulaNombre As String) As String
        ' The invoice key REGISTRO_CUIT 7, local 1, register 10 is what imprimir(1, 10) prints;
        ' the amounts agree: 2 × 500 = 1000 taxed, 21% of 1000 = 210 VAT, and 1000 + 210 = 1210
        ' total.
        EnTransaccion(Sub(trs)
                          oTABLA_CUITS.CREATE(trs)
                          oTIPOS_COMPROBANTE.CREATE(trs)
                          oTIPOS_COMPROBANTE.INICIALIZA(trs)
                          oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(trs)
                          oTIPOS_CONDICION_IVA_CLIENTE.CREATE(trs)
                          oTIPOS_CONDICION_VENTA.CREATE(trs)
                          oVENTAS_FACTURAS.CREATE(trs)
                          oVENTAS_FACTURAS_ITEMS.CREATE(trs)
                          oVENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
                          oVENTAS_FACTURAS_REMITOS.CREATE(trs)
                          For Each sql As String In {
                              "INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE, CONDICION_IVA) VALUES (7, '30-71234567-9', 'EMPRESA SA', 1)",
                              "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, REGISTRO_PRIMER_EJEMPLAR, HOJA, TIPO_REGIMEN_FACTURACION, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, FECHA, NUMERO_CLIENTE, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, CALLE, NUMERO_CASA, PISO, DPTO, CONDICION_VENTA, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, NUMERO_CAEI, ANULADO) " &
                              "VALUES (7, 1, 10, 10, 1, 12, 5, 'A', 3, 1234, '2026-03-05', 42, 'CLIENTE PRUEBA SA', 80, '30712345679', 1, 'SAN MARTIN', '1550', '', '', 1, 1000, 210, 1210, '76123456789012', 0)",
                              "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, PORCENTAJE_BONIFICACION, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_IVA, IMPORTE_IMPUESTOS_INTERNOS, IMPORTE_TOTAL) " &
                              "VALUES (7, 1, 10, 1, 'A100', 'YERBA MATE 1 KG', 2, 500, 0, 3, 21, 1000, 0, 0, 210, 0, 1000)"}
                              Using cmd As New SqlCommand(sql, trs.Connection, trs)
                                  cmd.ExecuteNonQuery()
                              End Using
                          Next
                      End Sub)
        ' GT_ARCHIVO, the default printer of the CUPS scheduler that stubs/PowerPacks/cups.sh starts, writes here.
        Dim archivo = IO.Path.Combine(IO.Path.GetDirectoryName(Environment.GetEnvironmentVariable("CUPS_SERVER")), "out", "GT_ARCHIVO.ps")
        IO.File.Delete(archivo)

        Dim diseno As New GALBERIX.ClassFormatoComprobanteXML With {
            .tipo_documento = "FACTURA_A", .pagina_altura = 29.7F, .NombreFuenteEncabezado = "Arial", .TamanoFuenteEncabezado = 9, .altura_encabezado = 8,
            .NombreFuenteDetalle = "Arial", .TamanoFuenteDetalle = 9, .interlineado_detalle = 0.6F, .imprimir_titulos_campo_detalle = True, .totales_altura = 5,
            .NombreFuenteTotales = "Arial", .TamanoFuenteTotales = 9, .posicion_x_campo_total = 14, .posicion_y_campo_total = 24,
            .lugar_titulo_total = mTiposGeneral.TiposLugarTituloFacturaENUM.ROTULO_EN_CUERPO_CAMPO_EN_CUERPO, .alineado_campo_total = "IZQUIERDA"}
        ' The customer field's formula is the only part the tests vary; the rest of the layout is
        ' fixed.
        diseno.NodosEncabezadoList.Add(New GALBERIX.ClassNodoEncabezadoXML("SEÑOR/ES:", formulaNombre, "", 40, "IZQUIERDA", 2, 5, True))
        diseno.NodosEncabezadoList.Add(New GALBERIX.ClassNodoEncabezadoXML("FECHA:", "FECO", "dd/MM/yyyy", 10, "IZQUIERDA", 14, 2, False))
        diseno.NodosDetalleList.Add(New GALBERIX.ClassNodoDetalleXML("CODIGO", "CODID", "", 11, "IZQUIERDA", 1))
        diseno.NodosDetalleList.Add(New GALBERIX.ClassNodoDetalleXML("DESCRIPCION", "DESCD", "", 25, "IZQUIERDA", 3))
        diseno.NodosDetalleList.Add(New GALBERIX.ClassNodoDetalleXML("IMPORTE", "SUBTOTALD", "###,###,##0.00", 11, "DERECHA", 15))
        diseno.NodosTotalesList1.Add(New GALBERIX.ClassNodoTotalesXML("SUBTOTAL", 2, "SUBTOTAL", "###,###,##0.00", 11, "IZQUIERDA", 2, 22))
        diseno.NodosTotalesList1.Add(New GALBERIX.ClassNodoTotalesXML("IVA 21%", 2, "IVA(21)", "###,###,##0.00", 11, "IZQUIERDA", 8, 22))
        ' The encoded layout is saved on company 7's record for A invoices, where the print of
        ' this A invoice finds it.
        oTABLA_CUITS.UPDATE_FORMATO_COMPROBANTES_A(7, diseno.CodificarXML.OuterXml)
        Return archivo
    End Function

    <Fact>
    Public Sub Una_factura_A_preimpresa_se_imprime_en_la_impresora_archivo_con_sus_datos()
        ' NOCLI is used as a formula that compiles, so the print runs to the end.
        Dim archivo As String = FacturaPreimpresa("NOCLI")
        Using respondedor As New Respondedor()
            ' Reprinted as the invoice explorer does, on the station's default printer.
            GALBERIX.oMovimientosVentasFacturacion.imprimir(1, 10, GALBERIX.oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
            ' No compile error, formula failure or total mismatch was shown.
            Assert.Empty(respondedor.Mensajes)
        End Using

        ' The file printer writes the job when the scheduler has run it.
        Dim texto As String = ""
        ' Polls up to 50 times at 200 ms, about ten seconds, for a non-empty file whose text
        ' contains TOTAL, because a file still being written may lack it; if TOTAL never appears,
        ' texto holds the last read and the asserts fail.
        For intento As Integer = 1 To 50
            If IO.File.Exists(archivo) AndAlso New IO.FileInfo(archivo).Length > 0 Then
                texto = TextoPostScript(archivo)
                If texto.Contains("TOTAL") Then Exit For
            End If
            Threading.Thread.Sleep(200)
        Next
        Assert.Contains("CLIENTE PRUEBA SA", texto)
        Assert.Contains("YERBA MATE 1 KG", texto)
        ' The invoice date in day/month/year form, as the dd/MM/yyyy pattern of the FECHA header
        ' formats it.
        Assert.Contains("05/03/2026", texto)
        ' The total is formatted with the layout's own pattern under the current culture, so 1210
        ' matches whatever separators the printed text used, such as 1,210.00.
        Assert.Contains(Format(1210D, "###,###,##0.00"), texto)
    End Sub

    <Fact>
    Public Sub Una_formula_que_no_compila_muestra_el_error_del_compilador_y_no_imprime()
        ' NOMBRE_CLIENTE as the customer formula makes the formula fail to compile.
        Dim archivo As String = FacturaPreimpresa("NOMBRE_CLIENTE")
        Using respondedor As New Respondedor()
            GALBERIX.oMovimientosVentasFacturacion.imprimir(1, 10, GALBERIX.oMovimientosVentasFacturacion.ObtenerDefaultPrinterName())
            ' Exactly one message is expected: the compiler error, naming NOMBRE_CLIENTE in
            ' quotes.
            Assert.Equal(1, respondedor.Mensajes.Count)
            Assert.Contains("'NOMBRE_CLIENTE'", respondedor.Mensajes(0))
        End Using
        ' The output file was deleted in FacturaPreimpresa, so its absence shows that no job was
        ' written.
        Assert.False(IO.File.Exists(archivo))
    End Sub

End Class
