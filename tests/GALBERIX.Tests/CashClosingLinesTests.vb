Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix
Imports GALBERIX.Tests.PointOfSaleTests

' Cierre de caja (administradores) > Imprimir of a box that holds a cash sale and a manual treasury
' entry, on a new database of the SQL Server stand-in (PointOfSaleTests.Estacion).
<Collection("mDB")>
Public Class CashClosingLinesTests
    Implements IDisposable

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Una_caja_con_una_venta_en_efectivo_y_un_asiento_de_tesoreria_se_cierra_e_imprime()
        Using cajero As New Cajero()
            Sucursal(cajero)

            ' A counter sale of one alfajor paid in cash.
            cajero.Acciones("frmPV_Movimientos_punto_de_venta") =
                Sub(f)
                    Dim pv = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta)
                    pv.txtEscaner.Text = "'ALF"
                    Tecla(pv.txtEscaner, Keys.Enter)
                    Tecla(pv, Keys.F10)
                    pv.Close()
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago") =
                Sub(f)
                    Dim pago = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago)
                    pago.dg.CurrentCell = pago.dg.Rows(0).Cells(pago.dgcDescripcion.Index)
                    Tecla(pago.dg, Keys.Enter)
                    pago.Enabled = True
                    Tecla(pago.dg, Keys.F10)
                End Sub
            cajero.Acciones("frmPV_Movimientos_punto_de_venta_pago_efectivo") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmPV_Movimientos_punto_de_venta_pago_efectivo)
                    efectivo.txtImporte.Text = "121"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.MovimientosVentasConsumidorFinalToolStripMenuItem.PerformClick()
                menu.Close()
            End Using

            ' Asientos de tesorería: 50.00 in cash into the box.
            cajero.Acciones("frmMovimientos_valores_efectivo_con_codigo_cuenta") =
                Sub(f)
                    Dim efectivo = CType(f, GALBERIX.frmMovimientos_valores_efectivo_con_codigo_cuenta)
                    efectivo.txtImporte.Text = "50"
                    Tecla(efectivo.txtImporte, Keys.Enter)
                End Sub
            Using entrada As New GALBERIX.frmMovimientos_tesoreria_transacciones_grabar()
                entrada.PARAMETRO_NUMERO_CAJA = 1
                entrada.Show()
                entrada.txtFecha.Text = Format(Today, "dd/MM/yyyy")
                entrada.opEventual.Checked = True
                entrada.txtTipo_documento.SelectedValue = CShort(99)
                entrada.txtNombre.Text = "APORTE"
                entrada.IngresosEfectivoToolStripMenuItem1.PerformClick()
                entrada.Enabled = True
                entrada.cmdGrabar.PerformClick()
                Assert.True(entrada.PARAMETRO_REGISTRO > 0, String.Join(" | ", cajero.Mensajes))
            End Using
            Assert.Equal(2, Leer("SELECT RENGLON FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @R").Rows.Count)

            ' The box closed by its cashier, then printed by an administrator.
            Using cierre As New GALBERIX.frmMovimientos_tesoreria_cierres_caja_cajeros()
                cierre.PRAMETRO_NUMERO_CAJA = 1
                cierre.Show()
                cierre.CerrarToolStripButton1.PerformClick()
            End Using
            cajero.Mensajes.Clear()
            Using admin As New GALBERIX.frmMovimientos_tesoreria_cierres_caja1()
                admin.Show()
                Assert.Equal(1, admin.dg2.Rows.Count)
                admin.ImprimirToolStripButton.PerformClick()
            End Using
            Assert.Contains("frmMovimientos_tesoreria_cierres_caja3_viewer", cajero.Vistos)
            Assert.Empty(cajero.Mensajes)
        End Using
    End Sub

End Class
