' Tests that seed purchase and sales vouchers, either as plain SQL through
' PointOfSaleTests.Ejecutar or through oVENTAS_FACTURAS.INSERT, then run the RG 3685 and SF160
' export routines and check the text files they write. Each export writes into a fresh temporary
' folder. The last test applies a value on two settings screens, opens each screen again and
' checks that it shows the saved value. Every test starts from the constructor, which sets local 1
' and builds a station with its own Cajero. Dispose releases that cashier and resets the shared
' license expiry. The mDB collection keeps these tests from running alongside the other classes
' that share the same global database state.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' RG 3685's purchase rates file, written by the job's own oDDJJRG3685 on a database made by
' frmBase_datos_crear; and two settings screens that reopen showing what was saved.
<Collection("mDB")>
Public Class Rg3685AndSettingsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds the class anew for each fact, so each test gets its own cashier and station.
    ''' The first test uses this cashier's Mensajes as its failure text.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' Local 1 is the NUMERO_LOCAL that the rows seeded by these tests carry.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRG", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' The license expiry is shared static state, so it goes back to Date.MinValue before the
        ' next class of the mDB collection runs.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub RG3685_da_la_alicuota_de_una_factura_de_compra_de_un_CUIT_de_once_digitos()
        ' Seeds one purchase invoice A of 2026-03-10 from the 11-digit CUIT 30709554324, with one
        ' item of 100 plus 21 VAT, 121 in all. The @R in each statement is filled by
        ' PointOfSaleTests.Ejecutar.
        PointOfSaleTests.Ejecutar(
            "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, " &
            "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL, DESCRIPCION, F_ALTA) VALUES (@R, 1, '20260310', '20260310', " & CShort(TiposComprobanteENUM.FACTURA_A) & ", 'A', 7, 1234, 1, 20, 1, 80, '30709554324', 'PROVEEDOR', 1, 100, 21, 21, 121, 'COMPRA', '20260310')",
            "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL) " &
            "VALUES (@R, 1, 1, 2, 'FLETE', 'FLETES', 1, 100, 2, 21, 100, 21, 121)")
        ' Each run gets a folder of its own, named with the GUID's 32 hex digits, so no file from
        ' an earlier run can be read back.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "rg3685c-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' Year 2026 and month 3 cover the invoice's date.
        GALBERIX.oDDJJRG3685.GRABAR_ARCHIVOS_TXT(2026, 3, carpeta)
        Dim lineas = IO.File.ReadAllLines(IO.Path.Combine(carpeta, "REGINFO_CV_COMPRAS_ALICUOTAS.TXT"))
        ' Exactly one rate line is expected for the one item; on failure, the messages the cashier
        ' collected are shown, joined by " | ".
        Assert.True(1 = lineas.Length, String.Join(" | ", cajero.Mensajes))
        ' The CUIT is zero-padded to 20 characters: 9 zeros followed by its 11 digits.
        Assert.Contains("00000000030709554324", lineas(0))
    End Sub

    ''' <summary>Saves a voucher B of 121 of 2026-03-10 at point of sale 2 as the invoicing screens do, with one line of 1 unit at 100 plus 21% VAT; returns its register.</summary>
    Private Shared Function Comprobante(tipo As TiposComprobanteENUM, numero As Integer, Optional primer_ejemplar As Integer = Integer.MinValue, Optional tipo_y_porcentaje_iva As String = "2, 21") As Integer
        Dim registro As Integer
        ' The voucher goes in through its own transaction and is committed before its line is
        ' added, so the line's REGISTRO points at a row already saved.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using trs = cn.BeginTransaction()
                ' INSERT returns the new register, which the line below and the caller use. The
                ' two-sheet test passes sheet 1's register here as registro_primer_ejemplar.
                registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, New Date(2026, 3, 10), CShort(tipo), "B", 2, numero, numero, 10, 5, 99, "", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 914, "", 1, 1,
                                                   importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, registro_primer_ejemplar:=primer_ejemplar, version:="test")
                trs.Commit()
            End Using
        End Using
        ' tipo_y_porcentaje_iva is spliced in as the two columns TIPO_PORCENTAJE_IVA and
        ' PORCENTAJE_IVA, while the amounts stay 100, 21 and 121 whatever rate is given.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO_NETO, IMPORTE_BONIFICACION, TIPO_UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, " &
                                  "IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_IVA, IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, IMPORTE_TOTAL) VALUES (@R, 1, " & registro & ", 1, 'A', 'A', 1, 100, 0, 1, " & tipo_y_porcentaje_iva & ", 100, 0, 0, 21, 0, 121)")
        Return registro
    End Function

    <Fact>
    Public Sub RG3685_cuenta_las_alicuotas_de_todas_las_hojas_de_una_factura()
        ' Sheet 2 of the invoice holds a line at 10.5%, sheet 1 one at 21%.
        Dim hoja1 = Comprobante(TiposComprobanteENUM.FacturaB, 15)
        ' Sheet 2 keeps the same number 15, is tied to sheet 1 through its register and carries
        ' its line at the 10.5 rate.
        Dim hoja2 = Comprobante(TiposComprobanteENUM.FacturaB, 15, hoja1, CInt(TiposPorcentajeIvaENUM.IVA_105) & ", 10.5")
        ' The sheet number is set afterwards because the INSERT call is not given one.
        PointOfSaleTests.Ejecutar("UPDATE VENTAS_FACTURAS SET HOJA = 2 WHERE REGISTRO_CUIT = @R AND REGISTRO = " & hoja2)
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "rg3685h-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' Both sheets are dated 2026-03-10, inside the period.
        GALBERIX.oDDJJRG3685.GRABAR_ARCHIVOS_TXT(2026, 3, carpeta)
        ' One rate line is expected per sheet's line: 21 and 10.5.
        Assert.Equal(2, IO.File.ReadAllLines(IO.Path.Combine(carpeta, "REGINFO_CV_VENTAS_ALICUOTAS.TXT")).Length)
        ' The header's count of rates, after its 241 characters of dates, numbers, name, amounts, currency and rate.
        Assert.Equal("2", IO.File.ReadAllLines(IO.Path.Combine(carpeta, "REGINFO_CV_VENTAS_CBTE.TXT")).Single().Substring(241, 1))
    End Sub

    <Fact>
    Public Sub Los_duplicados_RG3685_de_un_dia_llevan_cada_comprobante_con_su_signo()
        ' All three vouchers are dated 2026-03-10 at point of sale 2; the credit note's register
        ' is kept for its perception.
        Dim nota = Comprobante(TiposComprobanteENUM.NotaCreditoB, 3)
        Comprobante(TiposComprobanteENUM.FacturaB, 15)
        Comprobante(TiposComprobanteENUM.FacturaB, 16)
        ' A perception of 5 for the POSADAS municipality, on the credit note only.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS_IMPUESTOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, JURISDICCION_MUNICIPAL, IMPORTE) VALUES (@R, 1, " & nota & ", 1, 'POSADAS', 5)")
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "rg3685d-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Dim fecha As New Date(2026, 3, 10)
        ' Each of the three calls writes its own file for the day into the folder.
        GALBERIX.oListados_regimen_almacenamiento_duplicados_RG3685.Duplicado_cabeceras(fecha, carpeta)
        GALBERIX.oListados_regimen_almacenamiento_duplicados_RG3685.Duplicados_detalle(fecha, carpeta)
        GALBERIX.oListados_regimen_almacenamiento_duplicados_RG3685.Duplicados_otras_percep(fecha, carpeta)
        ' File names are the prefix, the company's CUIT and the date as yyyyMMdd, e.g.
        ' DuplicadosCabecera_<CUIT>_20260310.txt.
        Dim archivo = Function(nombre As String) IO.File.ReadAllLines(IO.Path.Combine(carpeta, nombre & "_" & oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT) & "_20260310.txt"))
        Dim cabecera = archivo("DuplicadosCabecera")
        ' One record starting with 1 is expected per voucher of the day: the credit note and the
        ' two invoices.
        Assert.Equal(3, cabecera.Count(Function(l) l.StartsWith("1")))
        ' The day's total, 121 + 121 - 121, after the trailer's period, count and CUIT.
        Assert.Contains(Space(22) & "000000000012100", cabecera.Last())
        ' The credit note (last: its type, 11, sorts after 6) returns its unit.
        Assert.Contains("-000000100000", archivo("DuplicadoDetalle")(2))
        ' Its municipal perception: after date, type and point of sale, its number 3, a two-digit "00" for
        ' no IIBB jurisdiction, the IIBB amount in 15 digits and the municipality.
        Assert.Equal("00000003" & "00" & New String("0"c, 15) & "POSADAS", archivo("DuplicadoOtrasPercep").Single().Substring(15, 32))
    End Sub

    <Fact>
    Public Sub SF160_deja_fuera_la_canchada_excluida_y_exporta_el_pago_en_efectivo()
        ' Two purchases of canchada of March 2026, the second one excluded from the SF160; the first
        ' paid in cash by payment order 1-7.
        For Each orden In {
            "UPDATE TABLA_CUITS SET CODIGO_ITEM_CANCHADA = 'YC' WHERE REGISTRO = @R",
            "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, NUMERO_DOCUMENTO, NOMBRE, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, INCLUIR_SF160, ANULADO) " &
            "VALUES (@R, 1, '20260310', '20260310', 5, 'A', 2, 15, 1, 3, '20123456786', 'PRODUCTOR', 10000, 1050, 11050, 1, 0), (@R, 2, '20260311', '20260311', 5, 'A', 2, 16, 1, 3, '20123456786', 'PRODUCTOR', 10000, 1050, 11050, 0, 0)",
            "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, PORCENTAJE_IVA, IMPORTE_GRAVADO) " &
            "VALUES (@R, 1, 1, 1, 'YC', 'CANCHADA', 1000, 10, 10.5, 10000), (@R, 2, 1, 1, 'YC', 'CANCHADA', 1000, 10, 10.5, 10000)",
            "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2) VALUES (@R, 1, '20260320', 1, 7)",
            "INSERT INTO ORDENES_PAGO_FACTURAS (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA, IMPORTE) VALUES (@R, 1, 1, 11050)",
            "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO) VALUES (@R, 1, 1, 4, 1)",
            "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_MEDIO_PAGO, DETALLE, IMPORTE_DEBE, IMPORTE_HABER) VALUES (@R, 1, 1, 1, 1, 1, 'EFECTIVO', 0, 11050)"}
            ' The statements run in the listed order, so each row finds the rows it references
            ' already in place.
            PointOfSaleTests.Ejecutar(orden)
        Next
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "sf160-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' Reads the purchases of March 2026 with item code YC, the canchada code just set on
        ' TABLA_CUITS; the export below is called after this read.
        GALBERIX.oListados_movimientos_DDJJ_SF160.LEER_COMPRA_ITEM(2026, 3, "YC")
        GALBERIX.oListados_movimientos_DDJJ_SF160.EXPORTAR_COMPRA_CANCHADA(IO.Path.Combine(carpeta, "canchada.txt"), "03/2026")
        ' A single line is expected, because the second purchase carries INCLUIR_SF160 = 0. It
        ' starts with the CUIT 20123456786 split as 20-12345678-6, then the type FA_A and the date
        ' 10/03/2026.
        Assert.StartsWith("20-12345678-6@FA_A@10/03/2026@", IO.File.ReadAllLines(IO.Path.Combine(carpeta, "canchada.txt")).Single())
        GALBERIX.oListados_movimientos_DDJJ_SF160.LEER_PAGOS(2026, 3)
        ' Payments are read for the same period and exported the same way, read first and then
        ' exported.
        GALBERIX.oListados_movimientos_DDJJ_SF160.EXPORTAR_PAGOS(IO.Path.Combine(carpeta, "pagos.txt"), "03/2026")
        ' The one cash payment ends with the invoice's point of sale 2 and number 15, padded to 4
        ' and 8 digits, then 11050.00 twice.
        Assert.EndsWith("@0002@00000015@@000000@@@@@11050.00@11050.00@", IO.File.ReadAllLines(IO.Path.Combine(carpeta, "pagos.txt")).Single())
    End Sub

    <Fact>
    Public Sub El_perfil_de_ventas_y_la_validacion_de_CUIT_se_reabren_con_lo_grabado()
        Using perfil As New GALBERIX.frmArchivos_parametros_perfiles_ventas2()
            ' The screen is shown first so that it loads before its controls are filled in.
            perfil.Show()
            perfil.txtDescripcion.Text = "MAYORISTA CON CONTROL"
            ' The list item is found by its description text, read from
            ' TIPOS_CONTROL_ENTREGA_FACTURA for ENTREGA_SIN_CONTROL.
            perfil.txtTipo_control_entrega_factura.SelectedIndex = perfil.txtTipo_control_entrega_factura.FindStringExact(PointOfSaleTests.Descripcion("TIPOS_CONTROL_ENTREGA_FACTURA", TiposControlEntregaFacturaVentaENUM.ENTREGA_SIN_CONTROL))
            perfil.cmdAplicar.PerformClick()
            Assert.False(perfil.CANCELADO)
        End Using
        Using perfil As New GALBERIX.frmArchivos_parametros_perfiles_ventas2()
            ' Reopens register 1, taken here to be the profile just saved; the register is set
            ' before Show, which loads it.
            perfil.PARAMETRO_REGISTRO = 1
            perfil.Show()
            ' SelectedValue holds the type as a Short, so the enum is cast before comparing.
            Assert.Equal(CShort(TiposControlEntregaFacturaVentaENUM.ENTREGA_SIN_CONTROL), perfil.txtTipo_control_entrega_factura.SelectedValue)
        End Using

        Using cuit As New GALBERIX.frmArchivos_parametros_local_tipo_validar_cuit_padron_afip()
            cuit.Show()
            ' This screen's list is set by value rather than by description.
            cuit.txtTipo_validacion_documentos_afip.SelectedValue = CShort(TiposValidacionDOCUMENTOS_AFIP.VALIDAR_AFIP)
            cuit.cmdAplicar.PerformClick()
            Assert.False(cuit.cancelado)
        End Using
        ' Opened again with no parameter, the screen has to show the validation type just applied.
        Using cuit As New GALBERIX.frmArchivos_parametros_local_tipo_validar_cuit_padron_afip()
            cuit.Show()
            Assert.Equal(CShort(TiposValidacionDOCUMENTOS_AFIP.VALIDAR_AFIP), cuit.txtTipo_validacion_documentos_afip.SelectedValue)
        End Using
    End Sub

End Class
