' Test of a listing run from its screen over the Crystal Reports stand-in: the purchase vouchers listing of
' frmListados_movimientos_tesoreria_vales_compra, on data in the SQL Server stand-in (127.0.0.1:1433), shown in
' frmReportesViewer and exported from there to a PDF file whose text the test reads.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT
Imports Xunit

<Collection("mDB")>
Public Class ReportsTests

    Private ReadOnly base As String = "GT_REPO_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>A company, a customer and three vouchers: two in March 2026 (a voucher and its counter-voucher), one in April.</summary>
    Public Sub New()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        mDB.REGISTRO_CUIT = 1
        mDB.P_NUMERO_LOCAL = 1
        mDB.USUARIO = "PRUEBA"
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            oTABLA_CUITS.CREATE(trs)
            oTABLA_CLIENTES.CREATE(trs)
            oVALES_COMPRA.CREATE(trs)
            oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(trs)
            Using cmd As New SqlCommand("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE) VALUES (1, '20-12345678-6', 'EMPRESA DE PRUEBA SA')", cn, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (1, 15, 'CLIENTE DEL VALE')", cn, trs)
                cmd.ExecuteNonQuery()
            End Using
            Dim vale As Integer = oVALES_COMPRA.INSERT(trs, 15, New Date(2026, 3, 5), "A", 101, 500D, 500D, 0D, "", Integer.MinValue, Integer.MinValue, 1)
            oVALES_COMPRA.INSERT(trs, 15, New Date(2026, 3, 20), "A", 102, 200D, 0D, 0D, "", vale, Integer.MinValue, 1)
            oVALES_COMPRA.INSERT(trs, 15, New Date(2026, 4, 2), "A", 103, 999D, 999D, 0D, "", Integer.MinValue, Integer.MinValue, 1)
            trs.Commit()
        End Using
        ' the screen places itself by the local configuration (CONFIGURACION.XML, made from its template)
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), base)
        Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
    End Sub

    Private Shared Function TextoPdf(archivo As String) As String
        Using doc = UglyToad.PdfPig.PdfDocument.Open(archivo)
            Return String.Join(" ", doc.GetPages().Select(Function(p) String.Join(" ", p.GetWords().Select(Function(w) w.Text))))
        End Using
    End Function

    <Fact>
    Public Sub ListadoValesCompra_DesdeSuPantalla_MuestraSusFilasEnElVisorYLasExporta()
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
        Dim archivo As String = Path.Combine(Path.GetTempPath(), base & ".pdf")
        Dim visto As String = Nothing
        Try
            ' The screen shows the viewer's default instance modally; when it is up, the user reads it, exports the
            ' report it shows to a PDF file and closes it.
            Dim visor As GALBERIX.frmReportesViewer = Global.GALBERIX.My.MyProject.Forms.frmReportesViewer
            AddHandler visor.Shown,
                Sub()
                    visto = visor.crv.Controls(0).Text
                    Dim informe As ReportDocument = DirectCast(visor.crv.ReportSource, ReportDocument)
                    With informe.ExportOptions
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                        .DestinationOptions = New CrystalDecisions.Shared.DiskFileDestinationOptions With {.DiskFileName = archivo}
                    End With
                    informe.Export()
                    visor.BeginInvoke(New Action(AddressOf visor.Close))
                End Sub

            Using pantalla As New GALBERIX.frmListados_movimientos_tesoreria_vales_compra()
                pantalla.Show()
                pantalla.txtFecha_desde.Text = "01/03/2026"
                pantalla.txtFecha_hasta.Text = "31/03/2026"
                pantalla.ImpresoraToolStripButton.PerformClick()
            End Using

            Assert.NotNull(visto)
            Assert.StartsWith("crListados_movimientos_tesoreria_vales_compra", visto)
            Assert.Contains("NOMBRE_EMPRESA = EMPRESA DE PRUEBA SA", visto)
            Assert.Contains("FECHA_DESDE = 01/03/2026", visto)
            Assert.Contains("VALES_COMPRA (2 filas)", visto)
            Assert.Contains(";101;", visto)
            Assert.Contains(";102;", visto)
            Assert.DoesNotContain(";103;", visto)
            Assert.Contains("CLIENTE DEL VALE", visto)
            ' the counter-voucher names the voucher it stands against
            Assert.Contains(";A-00000101;", visto)

            Dim texto As String = TextoPdf(archivo)
            Assert.Contains("EMPRESA DE PRUEBA SA", texto)
            Assert.Contains("VALES_COMPRA (2 filas)", texto)
            Assert.Contains(";101;", texto)
            Assert.Contains(";102;", texto)
            Assert.DoesNotContain(";103;", texto)
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
            If File.Exists(archivo) Then File.Delete(archivo)
        End Try
    End Sub

End Class
