' Enters a delivery note and an order by SQL, then drives each list's cancel-quantity menu through
' two nested modal dialogs and reads back the stored quantity. Each dialog is handled by an action
' registered in cajero.Acciones under its form name before the click that opens it, because the
' opening click does not return until the modal dialogs end. The constructor prepares the station
' and the item row that each test's document line refers to. Dispose resets the licence date that
' the tests of the mDB collection share.
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The "anular cantidad" dialogs of the delivery notes' and orders' lists, on a database created by
' frmBase_datos_crear: each test enters a document with one line of 5 sodas, chooses it in its list,
' opens the dialog from the list's menu, chooses line 1 and cancels 2 in the quantity dialog.
<Collection("mDB")>
Public Class CancelQuantityDialogsTests
    Implements IDisposable

    ''' <summary>
    ''' One cajero per test instance; each test replaces its actions, its messages and seen forms
    ''' are cleared in the constructor, and Dispose releases it.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()
    ''' <summary>
    ''' Today as a quoted eight-digit year, month, day literal, concatenated straight into the
    ''' INSERTs' FECHA values.
    ''' </summary>
    Private ReadOnly hoy As String = "'" & Format(Date.Today, "yyyyMMdd") & "'"

    Public Sub New()
        ' Local 1 matches the NUMERO_LOCAL 1 of every row the tests insert.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTCQD", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Cleared after Estacion so that nothing recorded during setup is counted by a test.
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
        ' The item 'GAS' that both document lines name by CODIGO; @R fills REGISTRO_CUIT here as
        ' in every other statement.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, ITEM_VENTA, ACTIVO) VALUES (@R, 'GAS', 'GASEOSA', 7, 'UN', 2, 1, 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Remitos_anular_cantidad_guarda_lo_rechazado_del_renglon_elegido()
        ' Register 1 of local 1, the key that the item row below repeats.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, TIPO_CONTROL_FACTURACION, ANULADO, FLAG_ARCHIVAR) " &
                                  "VALUES (@R, 1, 1, " & hoy & ", 'R', 2, 345, 12, 'MOLINO SA', 1, 0, 1)")
        ' One line of 5 with 1 already invoiced and none refused, so the 2 asked for stays below
        ' both.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_FACTURADO, CANTIDAD_RECHAZADO) " &
                                  "VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 7, 'UN', 5, 1, 0)")
        cajero.Acciones("frmMovimientos_ventas_remitos_anular_cantidad_dato") =
            Sub(f)
                Dim dato = CType(f, GALBERIX.frmMovimientos_ventas_remitos_anular_cantidad_dato)
                dato.txtCantidad.Text = "2"
                dato.cmdAceptar.PerformClick()
                ' a quantity refused leaves it open
                If dato.Visible Then dato.Close()
            End Sub
        cajero.Acciones("frmMovimientos_ventas_remitos_anular_cantidad") =
            Sub(f)
                Dim anular = CType(f, GALBERIX.frmMovimientos_ventas_remitos_anular_cantidad)
                ' Row 0 is the note's only line, renglon 1, the one the final query reads.
                anular.dg1.CurrentCell = anular.dg1.Rows(0).Cells(anular.dgcDescripcion.Index)
                anular.AnularCantidadToolStripButton.PerformClick()
                ' Mono's Close doesn't end this modal loop once the quantity's dialog hid itself in it
                f.Hide()
            End Sub
        Using frm As New GALBERIX.frmMovimientos_ventas_remitos()
            frm.Show()
            ' The list holds only the inserted note; the click below opens the cancel dialog
            ' modally and returns only after its action has hidden it.
            frm.dg.CurrentCell = frm.dg.Rows(0).Cells(frm.dgcRegistro.Index)
            frm.AnularCantidadToolStripMenuItem.PerformClick()
        End Using
        ' Trace: CANTIDAD_RECHAZADO starts at 0 and the dialog was given 2, so 2 is read back.
        Assert.Equal(2D, CDec(PointOfSaleTests.Leer("SELECT CANTIDAD_RECHAZADO FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @R AND RENGLON = 1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Pedidos_anular_cantidad_guarda_lo_anulado_del_renglon_elegido()
        ' an order of local 1, which the list hands on with its register
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, IMPORTE_TOTAL, ANULADO) " &
                                  "VALUES (@R, 1, 1, " & hoy & ", 9, 1, 12, 'MOLINO SA', 100, 0)")
        ' Same shape as the note: 5 ordered, 1 imputed, none cancelled.
        PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) " &
                                  "VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 7, 'UN', 5, 1, 0)")
        cajero.Acciones("frmMovimientos_ventas_pedidos_anular_cantidad_dato") =
            Sub(f)
                Dim dato = CType(f, GALBERIX.frmMovimientos_ventas_pedidos_anular_cantidad_dato)
                dato.txtCantidad.Text = "2"
                dato.cmdAceptar.PerformClick()
                ' a quantity refused leaves it open
                If dato.Visible Then dato.Close()
            End Sub
        cajero.Acciones("frmMovimientos_ventas_pedidos_anular_cantidad") =
            Sub(f)
                Dim anular = CType(f, GALBERIX.frmMovimientos_ventas_pedidos_anular_cantidad)
                anular.dg1.CurrentCell = anular.dg1.Rows(0).Cells(anular.dgcDescripcion.Index)
                anular.AnularCantidadToolStripButton.PerformClick()
                ' Hidden for the same reason as in the delivery notes' test.
                f.Hide()
            End Sub
        Using frm As New GALBERIX.frmMovimientos_ventas_pedidos()
            frm.Show()
            frm.dg.CurrentCell = frm.dg.Rows(0).Cells(frm.dgcRegistro.Index)
            frm.AnularCantidadDePedidoToolStripMenuItem.PerformClick()
        End Using
        ' CANTIDAD_ANULADO goes from 0 to the 2 typed.
        Assert.Equal(2D, CDec(PointOfSaleTests.Leer("SELECT CANTIDAD_ANULADO FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @R AND RENGLON = 1").Rows(0)(0)))
    End Sub

End Class
