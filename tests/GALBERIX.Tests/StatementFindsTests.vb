Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The producers' and suppliers' account statements start from an opening row that sums what came before
' the start date; the treasury ledger's detailed report lists each account's entry lines. On a database
' created by frmBase_datos_crear.
<Collection("mDB")>
Public Class StatementFindsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSTF", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A payment order of supplier 20 dated 15/12/2025.</summary>
    Private Shared Sub Orden(registro As Integer, facturas As Decimal, a_cuenta As Decimal, anulado As Integer)
        PointOfSaleTests.Ejecutar("INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO, F_ALTA) " &
                                  "VALUES (@R, " & registro & ", 3, '20251215', 1, " & registro & ", 20, 'PRODUCTOR 20', 'ANTERIOR', " & facturas & ", " & a_cuenta & ", 0, " & (facturas + a_cuenta) & ", " & anulado & ", '20251215')")
    End Sub

    Private Function Productor() As GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores
        Dim frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_productores()
        frm.Show()
        frm.txtNumero_proveedor.Text = "20"
        frm.txtFecha_desde.Text = "01/01/2026"
        frm.txtFecha_hasta.Text = "12/12/2026"
        frm.MostrarToolStripButton.PerformClick()
        Assert.Empty(cajero.Mensajes)
        Return frm
    End Function

    <Fact>
    Public Sub Producer_statement_opening_row_carries_the_unapplied_advance_of_an_earlier_order()
        Orden(1, 0D, 300D, 0)
        Using frm = Productor()
            Assert.Equal(Format(300D, "###,###,##0.00"), frm.txtImporte_adelantos.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Producer_statement_opening_balance_leaves_out_a_cancelled_earlier_order()
        Orden(1, 1000D, 0D, 1)
        Using frm = Productor()
            Assert.Equal(Format(0D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Supplier_statement_opening_balance_leaves_out_the_advance_of_a_cancelled_earlier_order()
        Orden(1, 0D, 400D, 1)
        Dim resumen = GALBERIX.oListadosComprasResumenCuenta.Calcular(20, New Date(2026, 1, 1), New Date(2026, 12, 12))
        Assert.Equal("SALDO INICIAL", resumen(0).DESCRIPCION)
        Assert.Equal(0D, resumen(0).IMPORTE_HABER)
        Assert.Equal(0D, resumen(0).SALDO_ACUMULADO)
    End Sub

    <Fact>
    Public Sub Treasury_ledger_detailed_report_lists_the_entry_lines_of_the_account()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)",
                                  "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NOMBRE, DESCRIPCION, IMPORTE_TOTAL, TIPO_MONEDA, NUMERO_CAJA, ANULADO, F_ALTA) " &
                                  "VALUES (@R, 1, 1, '20260310', " & CInt(mTiposGeneral.TiposMovimientosTesoreriaENUM.ORDENES_PAGO) & ", 'OP', 'X', 9, 1, 'NOMBRE', 'ASIENTO', 250, 1, 1, 0, '20260310')",
                                  "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_MONEDA, TIPO_CAMBIO, ESTADO_CONCILIACION) " &
                                  "VALUES (@R, 1, 1, 1, 1, 1, 1, 'PAGO DE LUZ', 250, 0, 1, 1, 0)")
        Dim detallado As String = Nothing
        cajero.Acciones("frmReportesViewerConResumen") =
            Sub(f)
                detallado = CType(f, GALBERIX.frmReportesViewerConResumen).crv1.Controls(0).Text
                f.Close()
            End Sub
        Using listado As New GALBERIX.frmListados_movimientos_tesoreria_mayor()
            listado.Show()
            listado.txtFecha_desde.Text = "01/01/2026"
            listado.txtFecha_hasta.Text = "12/12/2026"
            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(listado.txtFecha_hasta, {EventArgs.Empty})
            listado.ImpresoraToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Contains("PAGO DE LUZ", detallado)
    End Sub

    ''' <summary>A ticket of producer 20 harvested by crew 5 at so much a ton.</summary>
    Private Shared Sub Tique(registro As Integer, fecha As String, importe As Decimal, importe_cuadrillero As Decimal, anulado As Integer)
        PointOfSaleTests.Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, IMPORTE_TOTAL, IMPORTE_TOTAL_CUADRILLERO, ANULADO) " &
                                  "VALUES (@R, " & registro & ", '" & fecha & "', 1, " & registro & ", 1, 20, 1000, 1, 5, 1, " & importe & ", " & importe_cuadrillero & ", " & anulado & ")")
    End Sub

    Private Function Cuadrillero() As GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 5, 'CUADRILLERO 5')")
        Dim frm As New GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros()
        frm.Show()
        frm.txtNumero_cuadrillero.Text = "5"
        frm.txtFecha_desde.Text = "01/01/2026"
        frm.txtFecha_hasta.Text = "12/12/2026"
        frm.MostrarToolStripButton.PerformClick()
        Assert.Empty(cajero.Mensajes)
        Return frm
    End Function

    <Fact>
    Public Sub Crew_statement_opening_balance_sums_the_crews_amount_of_earlier_tickets()
        Tique(1, "20251215", 5000D, 400D, 0)
        Using frm = Cuadrillero()
            Assert.Equal(Format(400D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Crew_statement_leaves_out_cancelled_tickets()
        Tique(1, "20251215", 5000D, 400D, 1)
        Tique(2, "20260310", 5000D, 400D, 1)
        Using frm = Cuadrillero()
            Assert.Equal(1, frm.dg.Rows.Count)
            Assert.Equal(Format(0D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
        End Using
    End Sub

End Class
