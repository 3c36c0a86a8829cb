' Tests of the program's report classes and report viewer over the Crystal Reports stand-in (stubs/CrystalDecisions).
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports Xunit

Public Class CrystalStandInTests

    ''' <summary>
    ''' Builds the two-row ASIENTOS1 table that every test feeds the report. The rows' values are
    ''' the ones the PDF and viewer assertions look for, so changing them means changing those
    ''' assertions too.
    ''' </summary>
    Private Shared Function Asientos() As DataTable
        Dim dt As New DataTable("ASIENTOS1")
        dt.Columns.Add("TIPO", GetType(Byte))
        dt.Columns.Add("DESCRIPCION", GetType(String))
        dt.Columns.Add("IMPORTE", GetType(Decimal))
        dt.Rows.Add(1, "VENTAS DEL MES", 1500.5D)
        dt.Rows.Add(2, "COMPRAS DEL MES", 820D)
        Return dt
    End Function

    ''' <summary>The accounting listing, built as CREATE_REPORT builds it and exported as the callers export.</summary>
    Private Shared Function ListadoImputaciones() As ReportDocument
        ' The report comes from the cached component's CreateReport and then gets its ASIENTOS1
        ' data and two parameters. Nothing is exported here, so callers can still add connections,
        ' parameters or formulas before exporting.
        Dim rpt As ReportDocument = New GALBERIX.CachedcrListados_contabilidad_imputaciones().CreateReport()
        rpt.Database.Tables("ASIENTOS1").SetDataSource(Asientos())
        rpt.SetParameterValue("NOMBRE_EMPRESA", "EMPRESA DE PRUEBA")
        rpt.SetParameterValue("PERIODO", "03/2026")
        Return rpt
    End Function

    ''' <summary>
    ''' Sets a disk destination and the PDF format on ExportOptions, then exports. The caller owns
    ''' the returned file: every test deletes it in a Finally block. Without these options, Export
    ''' throws, as ExportarSinArchivo_Falla checks.
    ''' </summary>
    Private Shared Function ExportarPdf(rpt As ReportDocument) As String
        ' A new GUID name on each call keeps repeated or parallel runs from writing to the same
        ' temp file.
        Dim archivo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
        Dim DiskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions
        Dim FormatOpt As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
        DiskOpts.DiskFileName = archivo
        With rpt.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = DiskOpts
            .FormatOptions = FormatOpt
        End With
        rpt.Export()
        Return archivo
    End Function

    ''' <summary>
    ''' Joins the words of all pages with single spaces. Assertions can therefore only check
    ''' substrings of that space-joined text, not layout or position.
    ''' </summary>
    Private Shared Function TextoPdf(archivo As String) As String
        Using doc = UglyToad.PdfPig.PdfDocument.Open(archivo)
            Return String.Join(" ", doc.GetPages().Select(Function(p) String.Join(" ", p.GetWords().Select(Function(w) w.Text))))
        End Using
    End Function

    <Fact>
    Public Sub ListadoExportado_LlevaFilasYParametrosAlPdf()
        Dim archivo As String = ExportarPdf(ListadoImputaciones())
        Try
            Dim texto As String = TextoPdf(archivo)
            Assert.Contains("crListados_contabilidad_imputaciones", texto)
            Assert.Contains("03/2026", texto)
            Assert.Contains("ASIENTOS1", texto)
            ' Under the current culture, 1500.5 may be written with a comma as its decimal
            ' separator. Replacing commas with dots lets one expected string match either way;
            ' each row is written as values separated by semicolons.
            Assert.Contains("1;VENTAS DEL MES;1500.5", texto.Replace(",", "."))
            Assert.Contains("2;COMPRAS DEL MES;820", texto)
        Finally
            File.Delete(archivo)
        End Try
    End Sub

    ''' <summary>
    ''' The detailed VAT books set their layout's second connection (index 1): it is kept and checked as the first;
    ''' the exported PDF keeps accented letters and brackets.
    ''' </summary>
    <Fact>
    Public Sub SegundaConexion_SeVerifica_YElPdfConservaLosAcentos()
        Dim rpt As ReportDocument = ListadoImputaciones()
        ' Item(1) is the second connection, the one the VAT books set. The test points it at a
        ' server and database without integrated security, then gives it a SQL logon.
        rpt.DataSourceConnections.Item(1).SetConnection("127.0.0.1,1433", "master", False)
        rpt.DataSourceConnections.Item(1).SetLogon("sa", "standin")
        ' This check has to pass while the connection names the master database. The one at the
        ' end, after the database name changes, has to throw.
        rpt.VerifyDatabase()
        rpt.SetParameterValue("NOMBRE_EMPRESA", "ÑANDÚ (AÇAÍ) SA")
        Dim archivo As String = ExportarPdf(rpt)
        Try
            Dim texto As String = TextoPdf(archivo)
            Assert.Contains("Parámetros:", texto)
            Assert.Contains("ÑANDÚ (AÇAÍ) SA", texto)
        Finally
            File.Delete(archivo)
        End Try
        ' A database name with a GUID suffix cannot already exist, so the second VerifyDatabase
        ' must fail.
        rpt.DataSourceConnections.Item(1).SetConnection("127.0.0.1,1433", "NO_EXISTE_" & Guid.NewGuid().ToString("N"), False)
        Assert.ThrowsAny(Of Exception)(Sub() rpt.VerifyDatabase())
    End Sub

    <Fact>
    Public Sub ExportarSinArchivo_Falla()
        Dim rpt As ReportDocument = ListadoImputaciones()
        ' This report has no ExportOptions set, so Export has no destination and must raise
        ' InvalidOperationException.
        Assert.Throws(Of InvalidOperationException)(Sub() rpt.Export())
    End Sub

    <Fact>
    Public Sub VisorDeLiquidacion_MuestraFilasDelInformeYDelComponenteCacheado()
        Using frm As New GALBERIX.frmReportViewerLiquidacionCompra()
            ' crv1 gets a ReportDocument already filled with data and parameters. crv2 gets only
            ' the cached component, so both kinds of ReportSource are shown.
            frm.crv1.ReportSource = ListadoImputaciones()
            Dim cacheado As New GALBERIX.CachedcrListados_contabilidad_imputaciones()
            frm.crv2.ReportSource = cacheado
            frm.Show()
            ' The viewer's first child control carries the rendered text. Parameters appear as
            ' "NAME = value" and tables with their row count, here the two rows from Asientos.
            Dim visto As String = frm.crv1.Controls(0).Text
            Assert.Contains("PERIODO = 03/2026", visto)
            Assert.Contains("ASIENTOS1 (2 filas)", visto)
            Assert.Contains("VENTAS DEL MES", visto)
            Assert.StartsWith("crListados_contabilidad_imputaciones", frm.crv2.Controls(0).Text)
        End Using
    End Sub

    ''' <summary>Without triplicates the invoice printers filter copy 3 out with a selection formula.</summary>
    <Fact>
    Public Sub FormulaDeSeleccion_DejaFueraLaTerceraCopia()
        Dim rpt As ReportDocument = ListadoImputaciones()
        Dim copias As New DataTable("COPIAS_VENTAS_FACTURAS")
        copias.Columns.Add("COPIA", GetType(Byte))
        copias.Columns.Add("DESCRIPCION_COPIA", GetType(String))
        copias.Rows.Add(1, "ORIGINAL")
        copias.Rows.Add(2, "DUPLICADO")
        copias.Rows.Add(3, "TRIPLICADO")
        rpt.Database.Tables("COPIAS_VENTAS_FACTURAS").SetDataSource(copias)
        ' The parentheses hold the report's own formula, so the caller's condition below is
        ' appended to it.
        rpt.RecordSelectionFormula = ("{COPIAS_VENTAS_FACTURAS.COPIA}" & " < 3")
        ' A caller adds its own condition after whatever formula the report has.
        rpt.RecordSelectionFormula = rpt.RecordSelectionFormula & " AND {ASIENTOS1.TIPO} = " & "2"
        ' With both conditions, only copies 1 and 2 and only the ASIENTOS1 row with TIPO 2
        ' (COMPRAS DEL MES) may reach the PDF. The four assertions check this in both directions.
        Dim archivo As String = ExportarPdf(rpt)
        Try
            Dim texto As String = TextoPdf(archivo)
            Assert.Contains("DUPLICADO", texto)
            Assert.DoesNotContain("TRIPLICADO", texto)
            Assert.Contains("COMPRAS DEL MES", texto)
            Assert.DoesNotContain("VENTAS DEL MES", texto)
        Finally
            File.Delete(archivo)
        End Try
    End Sub

End Class
