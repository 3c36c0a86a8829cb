' Three checks on listings and tax calculations. The first is a warning when sales by item are
' printed from the warehouse tab. The second is the single line of the RG 3685 other-perceptions
' duplicate. The third is the F2002 IVA-retention total when two local points repeat a register
' number. The constructor sets local point 1 and builds the station around a fresh Cajero, and
' Dispose releases it and resets the licence expiry shared across the mDB collection.
Imports Fenix_Datos_GT
Imports Xunit

' Listings on a station made by PointOfSaleTests.Estacion: sales by item printed from its warehouse
' tab, the RG 3685 other-perceptions duplicate, and the F2002 IVA retentions of one local point.
<Collection("mDB")>
Public Class ReportFindsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRF", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Ventas_por_item_impreso_desde_la_solapa_almacen_avisa_al_usuario()
        ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = False
        Using f As New GALBERIX.frmListados_movimientos_ventas_por_item()
            f.Show()
            f.txtFecha_desde.Text = "01/03/2026"
            f.txtFecha_hasta.Text = "31/03/2026"
            f.tc.SelectedTab = f.TabPageAlmacen
            ' Cleared just before the click, so the check below requires exactly one message, the
            ' one the print raises.
            cajero.Mensajes.Clear()
            f.ImpresoraToolStripButton.PerformClick()
            Assert.Single(cajero.Mensajes)
        End Using
    End Sub

    <Fact>
    Public Sub Otras_percepciones_RG3685_son_las_del_comprobante_con_importes_de_quince_digitos()
        Dim registro As Integer
        ' The invoice is inserted through oVENTAS_FACTURAS.INSERT inside a committed transaction.
        ' The register it returns is reused for both perception rows below.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, New Date(2026, 3, 10), CShort(mTiposGeneral.TiposComprobanteENUM.FacturaB), "B", 2, 15, 15, 10, 5, 99, "", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 914, "", 1, 1,
                                                   importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, version:="test")
                trs.Commit()
            End Using
        End Using
        ' Local 2's invoice of the same register number has a perception of its own.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS_IMPUESTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, JURISDICCION_MUNICIPAL, IMPORTE) VALUES (@R, 1, " & registro & ", 1, 'POSADAS', 5)",
                                  "INSERT INTO VENTAS_FACTURAS_IMPUESTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, JURISDICCION_MUNICIPAL, IMPORTE) VALUES (@R, 2, " & registro & ", 1, 'OBERA', 7)")
        ' A new folder for each run, so the file read back can only be the one written here.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "rg3685p-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        GALBERIX.oListados_regimen_almacenamiento_duplicados_RG3685.Duplicado_cabeceras(New Date(2026, 3, 10), carpeta)
        GALBERIX.oListados_regimen_almacenamiento_duplicados_RG3685.Duplicados_otras_percep(New Date(2026, 3, 10), carpeta)
        ' Single requires exactly one line: local 1's perception of 5 at POSADAS, not local 2's 7
        ' at OBERA, although both carry the same register. The amount 5 is written in hundredths
        ' over 15 digits, as 000000000000500, after the municipality padded to 40 characters.
        Dim linea = IO.File.ReadAllLines(IO.Path.Combine(carpeta, "DuplicadoOtrasPercep_" & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT) & "_20260310.txt")).Single()
        ' Date, type, point of sale, number, IIBB jurisdiction, IIBB amount, municipality (40), municipal amount.
        Assert.Equal("2026031006000020000001500" & New String("0"c, 15) & Left("POSADAS" & Space(40), 40) & "000000000000500", linea)
    End Sub

    <Fact>
    Public Sub F2002_suma_la_retencion_de_IVA_una_vez_aunque_otro_local_repita_el_registro()
        PointOfSaleTests.Ejecutar("INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, ANULADO) VALUES (@R, 1, 1, '20260310', 0)",
                                  "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, ANULADO) VALUES (@R, 2, 1, '20260310', 0)",
                                  "INSERT INTO ASIENTOS_TESORERIA_RETENCION_IVA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, CODIGO_REGIMEN, NUMERO_CERTIFICADO, IMPORTE) VALUES (@R, 1, 1, '20260310', 1, '1', 10)")
        ' Two treasury entries share register 1, one in each local, and only local 1's entry has a
        ' retention of 10. A total of 10 rather than 20 means the retention is matched by local as
        ' well as by register.
        GALBERIX.oDDJJF2002.CALCULOS_F2002("03/2026", New Progress(Of Double), Threading.CancellationToken.None)
        Assert.Equal(10D, GALBERIX.oDDJJF2002.total_retencion_iva_sufridas)
    End Sub

End Class
