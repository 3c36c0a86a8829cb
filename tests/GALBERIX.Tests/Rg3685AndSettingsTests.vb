Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' RG 3685's purchase rates file, written by the job's own oDDJJRG3685 on a database made by
' frmBase_datos_crear; and two settings screens that reopen showing what was saved.
<Collection("mDB")>
Public Class Rg3685AndSettingsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRG", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub RG3685_da_la_alicuota_de_una_factura_de_compra_de_un_CUIT_de_once_digitos()
        PointOfSaleTests.Ejecutar(
            "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, " &
            "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL, DESCRIPCION, F_ALTA) VALUES (@R, 1, '20260310', '20260310', " & CShort(TiposComprobanteENUM.FACTURA_A) & ", 'A', 7, 1234, 1, 20, 1, 80, '30709554324', 'PROVEEDOR', 1, 100, 21, 21, 121, 'COMPRA', '20260310')",
            "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL) " &
            "VALUES (@R, 1, 1, 2, 'FLETE', 'FLETES', 1, 100, 2, 21, 100, 21, 121)")
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "rg3685c-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        GALBERIX.oDDJJRG3685.GRABAR_ARCHIVOS_TXT(2026, 3, carpeta)
        Dim lineas = IO.File.ReadAllLines(IO.Path.Combine(carpeta, "REGINFO_CV_COMPRAS_ALICUOTAS.TXT"))
        Assert.True(1 = lineas.Length, String.Join(" | ", cajero.Mensajes))
        Assert.Contains("00000000030709554324", lineas(0))
    End Sub

    <Fact>
    Public Sub El_perfil_de_ventas_y_la_validacion_de_CUIT_se_reabren_con_lo_grabado()
        Using perfil As New GALBERIX.frmArchivos_parametros_perfiles_ventas2()
            perfil.Show()
            perfil.txtDescripcion.Text = "MAYORISTA CON CONTROL"
            perfil.txtTipo_control_entrega_factura.SelectedIndex = perfil.txtTipo_control_entrega_factura.FindStringExact(PointOfSaleTests.Descripcion("TIPOS_CONTROL_ENTREGA_FACTURA", TiposControlEntregaFacturaVentaENUM.ENTREGA_SIN_CONTROL))
            perfil.cmdAplicar.PerformClick()
            Assert.False(perfil.CANCELADO)
        End Using
        Using perfil As New GALBERIX.frmArchivos_parametros_perfiles_ventas2()
            perfil.PARAMETRO_REGISTRO = 1
            perfil.Show()
            Assert.Equal(CShort(TiposControlEntregaFacturaVentaENUM.ENTREGA_SIN_CONTROL), perfil.txtTipo_control_entrega_factura.SelectedValue)
        End Using

        Using cuit As New GALBERIX.frmArchivos_parametros_local_tipo_validar_cuit_padron_afip()
            cuit.Show()
            cuit.txtTipo_validacion_documentos_afip.SelectedValue = CShort(TiposValidacionDOCUMENTOS_AFIP.VALIDAR_AFIP)
            cuit.cmdAplicar.PerformClick()
            Assert.False(cuit.cancelado)
        End Using
        Using cuit As New GALBERIX.frmArchivos_parametros_local_tipo_validar_cuit_padron_afip()
            cuit.Show()
            Assert.Equal(CShort(TiposValidacionDOCUMENTOS_AFIP.VALIDAR_AFIP), cuit.txtTipo_validacion_documentos_afip.SelectedValue)
        End Using
    End Sub

End Class
