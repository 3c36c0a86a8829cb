' Jobs of the fiscal printer through the program's screens, on a branch database of the SQL Server stand-in
' and the HASAR 2G printer stand-in (stubs/HasarArgentina over ImpresoraFiscalSimulada).
Imports Fenix_Datos_GT
Imports ImpresoraFiscalSimulada
Imports Xunit
Imports ZenlaNix

<Collection("mDB")>
Public Class FiscalPrinterJobsTests
    Implements IDisposable

    Public Sub New()
        Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_" & Guid.NewGuid().ToString("N")))
        ControladorFiscal.ReiniciarTodas()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The station's printer: a HASAR 2G at 127.0.0.1:1602, point of sale 1.</summary>
    Private Shared Sub Hasar2G()
        oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = "127.0.0.1"
        oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = 1602
        oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = 9600
        oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = 20
        oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = 40
        oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = 40
        oConfiguracionLocalEmpresa.LONGITUD_PIE = 40
        oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 250
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 1, 1, 1)")
    End Sub

    ''' <summary>
    ''' Movimientos > Cierre Z closes the day on the HASAR 2G and stores the closing under the date the
    ''' printer reports; Explorar Cierres Z lists it among today's.
    ''' </summary>
    <Fact>
    Public Sub El_cierre_Z_de_la_impresora_figura_entre_los_de_hoy()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCZ", cajero)
            Hasar2G()
            Using cierre As New GALBERIX.frmMovimientos_cierreZ()
                cierre.Show()
                cierre.CierreZToolStripButton1.PerformClick()
            End Using
            Assert.Equal(1, ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1602").UltimoZ)
            Using explorar As New GALBERIX.frmMovimientos_pv_cierre_z()
                explorar.Show()
                Application.DoEvents()
                Assert.Equal(1, explorar.dg.Rows.Count)
            End Using
        End Using
    End Sub

End Class
