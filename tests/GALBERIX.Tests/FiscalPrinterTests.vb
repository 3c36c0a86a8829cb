' Drives the fiscal printer driver classes ClassEpson, ClassHASAR_NT_DLL and ClassHASAR_NT_OCX
' against ControladorFiscal, which holds each device's memory under keys such as "EPSON:<port>" or
' "HASAR2G:<ip>:<port>". Tests assert both on what a driver reads back and on that device state,
' and they use different ports so their numbering does not mix. NuevaEpson and ImprimirTique build
' a ready Epson and print a standard ticket that several tests repeat. Further tests cover the
' driver chosen by mDriverIF.GetObjectImpresoraFiscal from the station configuration, and the
' address strings sent to the printer.
Imports Xunit
Imports EvriRex
Imports Fenix_Datos_GT.mTiposGeneral
Imports ImpresoraFiscalSimulada
Imports ZenlaNix

' The fiscal printer drivers of part 001 (EvriRex) printing on the device stand-ins under stubs/:
' each stand-in keeps the printer's memory, so what a driver reads back comes from what it sent.
<Collection("ImpresoraFiscal")>
Public Class FiscalPrinterTests

    ' The printers' saved memories go to a folder of the tests' own, blank at each test.
    Public Sub New()
        ' ReiniciarTodas runs right after the folder is set, so every device starts with no
        ' documents. The number assertions (first ticket is 1, first Z is 1) rely on this.
        Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_pruebas"))
        ControladorFiscal.ReiniciarTodas()
    End Sub

    ''' <summary>
    ''' Builds a VAT-registered Epson on the given port with field widths 20, 40, 40 and 40, and
    ''' calls Comenzar before returning so callers can send commands at once.
    ''' </summary>
    Private Shared Function NuevaEpson(puerto As Short) As ClassEpson
        Dim d As New ClassEpson(TIPOS.TiposIFCondicionIvaEmpresasEnum.Inscripto, puerto, 20, 40, 40, 40, True)
        d.Comenzar()
        Return d
    End Function

    ' A ticket with two items (2 x 100.00 and 1 x 50.50 at 21%) and a cash payment. The VAT kind
    ' goes in the spelling that the driver's own mapping reads.
    Private Shared Sub ImprimirTique(d As ClassFiscal, Optional iva As TiposPorcentajeIvaENUM = TiposPorcentajeIvaENUM.IVA_GRABADO_21)
        ' Every step is asserted, so a command that fails stops the test where it happened. The
        ' ticket adds up to 2 × 100 + 50.5 = 250.5, and 300 is paid in cash.
        Assert.True(d.EnviarAbrirTique())
        Assert.True(d.EnviarImprimirRenglonTique("ALFAJOR", 2D, 100D, iva, 21D, 0D, 0D, "1"))
        Assert.True(d.EnviarImprimirRenglonTique("GASEOSA", 1D, 50.5D, iva, 21D, 0D, 0D, "2"))
        Assert.True(d.EnviarImprimirPagoTique("EFECTIVO", 300D))
        Assert.True(d.EnviarCerrarComprobanteFiscal())
    End Sub

    <Fact>
    Public Sub Epson_imprime_un_tique_y_lee_su_total_y_numero()
        Dim d As ClassEpson = NuevaEpson(1)
        Assert.True(d.EnviarAbrirTique())
        Assert.True(d.EnviarImprimirRenglonTique("ALFAJOR", 2D, 100D, TiposPorcentajeIvaENUM.IVA_GRABADO_21, 21D, 0D, 0D, "1"))
        Assert.True(d.EnviarImprimirRenglonTique("GASEOSA", 1D, 50.5D, TiposPorcentajeIvaENUM.IVA_GRABADO_21, 21D, 0D, 0D, "2"))
        Assert.True(d.EnviarSubtotalTique())
        Assert.Equal(250.5D, d.Respuesta_SubtotalComprobanteFiscal_total_factura())
        ' 43.47 is the 21% VAT contained in 250.5 (250.5 − 250.5 / 1.21 ≈ 43.475), so the line
        ' prices count as VAT-inclusive.
        Assert.Equal(43.47D, d.Respuesta_SubtotalComprobanteFiscal_total_iva())
        Assert.True(d.EnviarImprimirPagoTique("EFECTIVO", 300D))
        Assert.True(d.EnviarCerrarComprobanteFiscal())
        ' A ticket uses the B/C sequence, so after one ticket B/C reads 1 and the A sequence still
        ' reads 0.
        Assert.Equal(1, d.Respuesta_CerrarComprobanteFiscal_numero_comprobante())
        Assert.Equal(1, d.EnviarUltimoNumeroComprobanteBC())
        Assert.Equal(0, d.EnviarUltimoNumeroComprobanteA())
    End Sub

    <Fact>
    Public Sub Epson_cierre_Z_da_las_cifras_del_dia_y_empieza_otro()
        Dim d As ClassEpson = NuevaEpson(2)
        ImprimirTique(d)
        ImprimirTique(d)

        ' Two tickets give Z number 1, two B/C documents with the last one numbered 2, 2 × 250.5 =
        ' 501 billed and 2 × 43.47 = 86.94 of VAT.
        Assert.True(d.CierreZ())
        Assert.Equal(1, d.RespuestaCierreZ_Numero())
        Assert.Equal(2, d.Respuesta_CierreZ_Cantidad_df_bc())
        Assert.Equal(0, d.Respuesta_CierreZ_Cantidad_df_a())
        Assert.Equal(2, d.Respuesta_CierreZ_Ultimo_numero_df_bc())
        Assert.Equal(501D, d.Respuesta_CierreZ_Importe_total_facturado_df())
        Assert.Equal(86.94D, d.Respuesta_CierreZ_Importe_total_iva_df())

        ' The next Z is a new day with nothing sold; numbering goes on.
        Assert.True(d.CierreZ())
        Assert.Equal(2, d.RespuestaCierreZ_Numero())
        Assert.Equal(0D, d.Respuesta_CierreZ_Importe_total_facturado_df())
        ImprimirTique(d)
        ' Ticket numbers run on across Z closings: tickets 1 and 2 came before the two Zs, so the
        ' next ticket is 3.
        Assert.Equal(3, d.Respuesta_CerrarComprobanteFiscal_numero_comprobante())
    End Sub

    <Fact>
    Public Sub Epson_CancelarTodo_anula_el_tique_abierto_sin_sumarlo_al_dia()
        Dim d As ClassEpson = NuevaEpson(3)
        Assert.True(d.EnviarAbrirTique())
        Assert.True(d.EnviarImprimirRenglonTique("ALFAJOR", 2D, 100D, TiposPorcentajeIvaENUM.IVA_GRABADO_21, 21D, 0D, 0D, "1"))
        Assert.True(d.CancelarTodo())

        ' Nothing is left open: a new ticket opens and takes the next number.
        ImprimirTique(d)
        ' The voided ticket used number 1, so the next ticket is 2. The Z counts only that one
        ' document of 250.5.
        Assert.Equal(2, d.Respuesta_CerrarComprobanteFiscal_numero_comprobante())
        Assert.True(d.CierreZ())
        Assert.Equal(1, d.Respuesta_CierreZ_Cantidad_df_bc())
        Assert.Equal(250.5D, d.Respuesta_CierreZ_Importe_total_facturado_df())
    End Sub

    <Fact>
    Public Sub Epson_lee_numeros_de_factura_A_mayores_que_32767()
        Dim d As ClassEpson = NuevaEpson(6)
        ' Setting the device's last A number straight to 40000 checks that the driver reads a
        ' value beyond 32767 without overflow.
        ControladorFiscal.Obtener("EPSON:6").UltimoNumero(ClaseDocumento.DocumentoFiscalA) = 40000
        Assert.Equal(40000, d.EnviarUltimoNumeroComprobanteA())
    End Sub

    ''' <summary>
    ''' The buyer's document goes to the printer with its own number: a DNI of eight digits is not
    ''' turned into another number.
    ''' </summary>
    <Fact>
    Public Sub Epson_factura_B_lleva_el_numero_de_documento_del_cliente()
        Dim d As ClassEpson = NuevaEpson(7)
        d.DatosComprobante("CLIENTE", TIPOS.TiposIFDocumentoEnum.DNI, "12345678", 5, "MITRE 120", "", "", TiposComprobanteENUM.TiqueFacturaB)
        Assert.True(d.EnviarAbrirComprobanteFiscal("", "", ""))
        Dim impreso As String = ControladorFiscal.Obtener("EPSON:7").Documento.Textos(0)
        ' The check takes the last space-separated token of the first printed text and parses it
        ' as a Long, which must equal 12345678.
        Assert.Equal(12345678L, CLng(impreso.Split(" "c).Last()))
    End Sub

    <Fact>
    Public Sub Hasar2G_lee_numeros_de_factura_A_mayores_que_32767()
        Dim d As New ClassHASAR_NT_DLL("127.0.0.1", 1606, 9600, 20, 40, 40, 40, True, IO.Path.GetTempPath())
        d.Comenzar()
        ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1606").UltimoNumero(ClaseDocumento.DocumentoFiscalA) = 40000
        d.DatosComprobante("CLIENTE SA", TIPOS.TiposIFDocumentoEnum.CUIT, "30711111111", 1, "BELGRANO", "", "", TiposComprobanteENUM.TiqueFacturaA)
        Assert.True(d.EnviarAbrirComprobanteFiscal("", "", ""))
        ' With the A document open on a device whose last A number was 40000, the driver reports
        ' 40001, the open document's own number.
        Assert.Equal(40001, d.EnviarUltimoNumeroComprobanteA())
    End Sub

    ''' <summary>
    ''' Herramientas > Impresora HASAR lists the fields of the printer's answer: the X report's number
    ''' comes after the two status words.
    ''' </summary>
    <Fact>
    Public Sub Herramientas_HASAR_lista_los_campos_de_la_respuesta()
        Using cajero As New PointOfSaleTests.Cajero()
            Using f As New GALBERIX.frmHerramientas_impresoras_hasar()
                f.Show()
                f.AutoDetectarControladorToolStripButton2.PerformClick()
                f.CierreXToolStripButton1.PerformClick()
                ' Maps the first grid column to the second. ToDictionary throws on a repeated key,
                ' so duplicated field names would fail here before the count of 12 and the check
                ' that field "3" holds 1.
                Dim campos = f.dg.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CStr(r.Cells(f.Column1.Index).Value), Function(r) CStr(r.Cells(f.Column2.Index).Value))
                Assert.Equal(12, campos.Count)
                Assert.Equal("1", campos("3"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Hasar2G_imprime_un_tique_y_cierra_el_dia()
        Dim d As New ClassHASAR_NT_DLL("127.0.0.1", 1600, 9600, 20, 40, 40, 40, True, IO.Path.GetTempPath())
        d.Comenzar()
        ImprimirTique(d)
        Assert.Equal(1, d.EnviarUltimoNumeroComprobanteBC())

        Assert.True(d.CierreZ())
        Assert.Equal(1, d.RespuestaCierreZ_Numero())
        ' One ticket gives one document, 250.5 billed and 43.47 of VAT, the same figures the Epson
        ' subtotal gave.
        Assert.Equal(1, d.Respuesta_CierreZ_Cantidad_df())
        Assert.Equal(250.5D, d.Respuesta_CierreZ_Importe_total_facturado_df())
        Assert.Equal(43.47D, d.Respuesta_CierreZ_Importe_total_iva_df())
    End Sub

    ''' <summary>
    ''' A printer with a document open reports that document's number as the last one (the program reads it right
    ''' after opening); the HASAR 2G reports the day and the time of day apart.
    ''' </summary>
    <Fact>
    Public Sub Con_un_comprobante_abierto_el_ultimo_numero_es_el_suyo_y_la_fecha_es_el_dia()
        Dim epson As ClassEpson = NuevaEpson(5)
        ImprimirTique(epson)
        Assert.True(epson.EnviarAbrirTique())
        ' Ticket 1 is closed and a new ticket is open, so the B/C last number already reads 2
        ' while A stays 0.
        Assert.Equal(2, epson.EnviarUltimoNumeroComprobanteBC())
        Assert.Equal(0, epson.EnviarUltimoNumeroComprobanteA())

        Dim hasar As New ClassHASAR_NT_OCX("127.0.0.1", 1605, 9600, 20, 40, 40, 40, True, IO.Path.GetTempPath())
        hasar.Comenzar()
        ImprimirTique(hasar)
        Assert.Equal(1, hasar.EnviarUltimoNumeroComprobanteBC())
        Assert.True(hasar.EnviarAbrirTique())
        Assert.Equal(2, hasar.EnviarUltimoNumeroComprobanteBC())
        hasar.EnviarObtenerFecha()
        ' The date is compared with Today, so it must carry no time-of-day part.
        Assert.Equal(Today, hasar.Respuesta_EnviarObtenerFecha())
    End Sub

    <Fact>
    Public Sub La_impresora_del_puesto_es_la_que_nombra_su_configuracion()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "evrirex_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        oConfiguracionPATHs.PATH_ACTUAL = carpeta
        oConfiguracionLocalEmpresa.Init(1)
        ' A new empty folder as PATH_ACTUAL and Init(1) leave no printer configured, so the
        ' factory throws InvalidOperationException.
        Assert.Throws(Of InvalidOperationException)(Function() mDriverIF.GetObjectImpresoraFiscal())

        oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = "127.0.0.1"
        oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = 1601
        oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = 9600
        oConfiguracionLocalEmpresa.PUERTO_IMPRESORA_FISCAL = 1
        oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = 20
        oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = 40
        oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = 40
        oConfiguracionLocalEmpresa.LONGITUD_PIE = 40
        oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 150
        oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL = mDriverIF.TECNOLOGIA_IMPRESORA_FISCAL_VIEJA
        ' Type 150 gives ClassHasar with the old technology and ClassHASAR_NT_DLL with the new
        ' one. Type 250 gives ClassHASAR_NT_OCX, and an unknown type such as 999 throws.
        Assert.IsType(Of ClassHasar)(mDriverIF.GetObjectImpresoraFiscal())
        oConfiguracionLocalEmpresa.TECNOLOGIA_IMPRESORA_FISCAL = mDriverIF.TECNOLOGIA_IMPRESORA_FISCAL_NUEVA
        Assert.IsType(Of ClassHASAR_NT_DLL)(mDriverIF.GetObjectImpresoraFiscal())
        oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 250
        ' The type-250 driver is kept in oDriverImpresoraFiscal because the ticket below is
        ' printed through it after the 999 check.
        mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal()
        Assert.IsType(Of ClassHASAR_NT_OCX)(mDriverIF.oDriverImpresoraFiscal)
        oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 999
        Assert.Throws(Of InvalidOperationException)(Function() mDriverIF.GetObjectImpresoraFiscal())

        ' The HASAR 2G printer at the configured address prints the ticket.
        mDriverIF.oDriverImpresoraFiscal.Comenzar()
        ' This driver is passed Grabado21, not the helper's default IVA_GRABADO_21.
        ImprimirTique(mDriverIF.oDriverImpresoraFiscal, TiposPorcentajeIvaENUM.Grabado21)
        Assert.Equal(1, mDriverIF.oDriverImpresoraFiscal.EnviarUltimoNumeroComprobanteBC())
        ' The ticket reaches the device under the configured address and port 1601, with a total
        ' of 250.5.
        Assert.Equal(250.5D, ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1601").UltimoCerrado.Total)

        ' Removes the configuration file and the temporary folder so later tests find neither.
        IO.File.Delete(oConfiguracionLocalEmpresa.ARCHIVO)
        IO.Directory.Delete(carpeta, True)
    End Sub

    <Fact>
    Public Sub Direcciones_para_la_impresora_fiscal()
        ' Direccion1_IF trims and joins street and number, and gives "" when the street is blank.
        ' Direccion2_IF gives "" without a floor. Direccion3_IF joins locality and province with "
        ' - ".
        Assert.Equal("MITRE 120", EvriRex.Module1.Direccion1_IF(" MITRE ", "120 "))
        Assert.Equal("", EvriRex.Module1.Direccion1_IF(" ", "120"))
        Assert.Equal("PISO: 3 DPTO: B", EvriRex.Module1.Direccion2_IF("3", "B"))
        Assert.Equal("", EvriRex.Module1.Direccion2_IF("", "B"))
        Assert.Equal("ROSARIO - SANTA FE", EvriRex.Module1.Direccion3_IF("ROSARIO", "SANTA FE"))
    End Sub

End Class
