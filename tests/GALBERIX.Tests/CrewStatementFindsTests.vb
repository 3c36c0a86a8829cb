Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The crew leaders' statement: its opening row nets the crew's earlier payment orders, and its movements run in date
' order whatever order the tickets were entered in. On a database created by frmBase_datos_crear.
<Collection("mDB")>
Public Class CrewStatementFindsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTCSF", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PRODUCTOR 20')",
                                  "INSERT INTO TABLA_CUADRILLEROS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 5, 'CUADRILLERO 5')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>A ticket of producer 20 harvested by crew 5 at so much a ton.</summary>
    Private Shared Sub Tique(registro As Integer, fecha As String, importe_cuadrillero As Decimal)
        PointOfSaleTests.Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2, TIPO_COSECHADOR, NUMERO_CUADRILLERO, TIPO_COSTO_CUADRILLERO, IMPORTE_TOTAL, IMPORTE_TOTAL_CUADRILLERO, ANULADO) " &
                                  "VALUES (@R, " & registro & ", '" & fecha & "', 1, " & registro & ", 1, 20, 1000, 1, 5, 1, 0, " & importe_cuadrillero & ", 0)")
    End Sub

    Private Function Cuadrillero() As GALBERIX.frmYerba_mate_listados_movimientos_compras_resumen_cuenta_cuadrilleros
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
    Public Sub Crew_statement_opening_balance_nets_earlier_crew_payment_orders_and_carries_its_sign()
        ' ticket 400 and crew order 1 paying 1000 before the start; ticket 100 in the period
        Tique(1, "20251210", 400D)
        Tique(2, "20260310", 100D)
        PointOfSaleTests.Ejecutar("INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, DESCRIPCION, IMPORTE_FACTURAS, IMPORTE_PAGO_A_CUENTA, IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA, IMPORTE_TOTAL, ANULADO) " &
                                  "VALUES (@R, 1, 3, '20251215', 1, 1, 20, 'PRODUCTOR 20', 'COSECHA', 0, 1000, 0, 1000, 0)",
                                  "INSERT INTO ORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS (REGISTRO_CUIT, REGISTRO, REGISTRO_TIQUE_BASCULA, IMPORTE) VALUES (@R, 1, 1, 1000)")
        Using frm = Cuadrillero()
            Assert.Equal(Format(600D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "IMPORTE_HABER")(0))
            Assert.Equal(Format(-500D, "#,###,##0.00"), frm.txtImporte_saldo.Text)
            Assert.Equal(Format(-500D, "#,###,##0.00"), PointOfSaleTests.Celdas(frm.dg, "SALDO ACUMULADO")(1))
        End Using
    End Sub

    <Fact>
    Public Sub Crew_statement_lists_tickets_in_date_order_though_entered_out_of_it()
        Tique(1, "20260320", 100D)
        Tique(2, "20260310", 200D)
        Using frm = Cuadrillero()
            Assert.Equal({Format(0D, "#,###,##0.00"), Format(200D, "#,###,##0.00"), Format(300D, "#,###,##0.00")}, PointOfSaleTests.Celdas(frm.dg, "SALDO ACUMULADO"))
        End Using
    End Sub

End Class
