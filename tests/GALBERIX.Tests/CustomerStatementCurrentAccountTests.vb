' Listados > Ventas > Resumen de cuenta de clientes on a database created by frmBase_datos_crear: a manual invoice A
' on current account (CONDICION_VENTA 2) and the receipt paying it, stored as their screens' data classes store them.
<Xunit.Collection("mDB")>
Public Class CustomerStatementCurrentAccountTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        Fenix_Datos_GT.oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Xunit.Fact>
    Public Sub El_resumen_lista_la_factura_en_cuenta_corriente_y_el_recibo_que_la_paga()
        Fenix_Datos_GT.mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTRCC", cajero)
        cajero.Mensajes.Clear()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_VENTA) VALUES (@R, 42, 'CLIENTE 42', 1, 80, '20123456786', 2)")
        Dim recibo As New Fenix_Datos_GT.DataSetVENTAS_RECIBOS
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            Dim factura = Fenix_Datos_GT.oVENTAS_FACTURAS.INSERT(trs, 1, Fenix_Datos_GT.mTiposGeneral.TiposFormaEmisionFacturaENUM.MANUAL, New Date(2026, 3, 5), CShort(Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.FacturaA), "A", 1, 1, 1, 42, 1, 80, "20123456786", "CLIENTE 42", "", "", "", "", "POSADAS", "3300", 914, "",
                                                                 Fenix_Datos_GT.mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE, 1, importe_gravado:=181200D, importe_iva:=38052D, importe_total:=219252D, tipo_moneda:=1, cotizacion_moneda:=1D)
            recibo.RECIBOS_FACTURAS.AddRECIBOS_FACTURASRow(recibo.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow())
            With recibo.RECIBOS_FACTURAS(0)
                .NUMERO_LOCAL_FACTURA = 1 : .REGISTRO_FACTURA = factura : .IMPORTE = 219252D : .TIPO_MONEDA = 1 : .COTIZACION_MONEDA_RECIBO = 1D : .COTIZACION_MONEDA_FACTURA = 1D
            End With
            Fenix_Datos_GT.oRECIBOS.INSERT(trs, 1, New Date(2026, 3, 20), 1, 1, "", 42, "CLIENTE 42", 80, "20123456786", "", "", "", "", "POSADAS", "3300", 914, "", 219252D, 0D, 0D, 0D, 0D, 0D,
                                           219252D, 0D, 0D, 0D, 1, 1D, 1, 1, 0, "", recibo, Nothing)
            trs.Commit()
        End Using
        Using frm As New GALBERIX.frmListados_movimientos_ventas_resumen_cuenta()
            frm.Show()
            frm.txtNumero_cliente.Text = "42"
            frm.txtFecha_desde.Text = "01/01/2026"
            frm.txtFecha_hasta.Text = "12/12/2026"
            frm.CalcularToolStripButton.PerformClick()
            Dim importe = Format(219252D, "#,###,##0.00")
            Xunit.Assert.Equal({" ", importe, " "}, PointOfSaleTests.Celdas(frm.dg, "IMPORTE_DEBE"))
            Xunit.Assert.Equal({" ", " ", importe}, PointOfSaleTests.Celdas(frm.dg, "IMPORTE_HABER"))
            Xunit.Assert.Equal({Format(0D, "#,###,##0.00"), importe, Format(0D, "#,###,##0.00")}, PointOfSaleTests.Celdas(frm.dg, "SALDO_ACUMULADO"))
        End Using
        Xunit.Assert.Empty(cajero.Mensajes)
    End Sub

End Class
