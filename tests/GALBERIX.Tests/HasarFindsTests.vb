Imports Xunit
Imports EvriRex
Imports Fenix_Datos_GT.mTiposGeneral
Imports ImpresoraFiscalSimulada
Imports Fenix_Datos_GT

' The HASAR 2G driver (ClassHASAR_NT_DLL) on its device stand-in, as the program's print jobs call it.
<Collection("ImpresoraFiscal")>
Public Class HasarFindsTests
    Implements IDisposable

    Public Sub New()
        Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_pruebas"))
        ControladorFiscal.ReiniciarTodas()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>Fixed lines 1-10 are the header's, 11-20 the footer's: setting or clearing one leaves the other.</summary>
    <Fact>
    Public Sub Las_lineas_fijas_1_a_10_van_al_encabezado_y_11_a_20_al_pie()
        Dim d As New ClassHASAR_NT_DLL("127.0.0.1", 1640, 9600, 20, 40, 40, 40, True, IO.Path.GetTempPath())
        d.Comenzar()
        d.EnviarPonerDatosFijo(11, "VENDEDOR: XX")
        d.EnviarPonerDatosFijo(1, "SUCURSAL CENTRO")
        ' The stand-in keeps a user line under zone * 100 + line: header zone 1, footer zone 5.
        Const ENCABEZADO_1 As Integer = 101, PIE_1 As Integer = 501
        Dim lineas = ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1640").Lineas
        Assert.Equal("VENDEDOR: XX", lineas(PIE_1))
        Assert.Equal("SUCURSAL CENTRO", lineas(ENCABEZADO_1))
        d.EnviarBorrarDatosfijos(1)
        Assert.Equal("VENDEDOR: XX", lineas(PIE_1))
        ' The OCX driver numbers them the same way.
        Dim o As New ClassHASAR_NT_OCX("127.0.0.1", 1642, 9600, 20, 40, 40, 40, True, IO.Path.GetTempPath())
        o.Comenzar()
        o.EnviarPonerDatosFijo(11, "VENDEDOR: XX")
        o.EnviarPonerDatosFijo(1, "SUCURSAL CENTRO")
        lineas = ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1642").Lineas
        Assert.Equal("VENDEDOR: XX", lineas(PIE_1))
        Assert.Equal("SUCURSAL CENTRO", lineas(ENCABEZADO_1))
    End Sub

    ''' <summary>
    ''' The printer fails an item without a new status (as on a time-out): the driver shows it and returns False,
    ''' so the job does not go on as if the item were printed.
    ''' </summary>
    <Fact>
    Public Sub Un_item_que_falla_sin_estado_de_error_devuelve_False()
        Dim d As New ClassHASAR_NT_DLL("127.0.0.1", 1641, 9600, 20, 40, 40, 40, True, IO.Path.GetTempPath())
        d.Comenzar()
        Assert.True(d.EnviarAbrirTique())
        Dim impresora = ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1641")
        impresora.Documento.Items = Nothing
        Using cajero As New PointOfSaleTests.Cajero()
            Assert.False(d.EnviarImprimirRenglonTique("ALFAJOR", 2D, 100D, TiposPorcentajeIvaENUM.IVA_GRABADO_21, 21D, 0D, 0D, "1"))
            Assert.Single(cajero.Mensajes)
        End Using
        Assert.Equal(0D, impresora.Documento.Total)
    End Sub

End Class
