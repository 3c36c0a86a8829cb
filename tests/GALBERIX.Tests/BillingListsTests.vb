' Opens billing screens directly, feeds them rows inserted with PointOfSaleTests.Ejecutar or text
' typed into their boxes, and checks what the screens show, keep or refuse. The constructor sets
' local number 1, prepares the station for the shared Cajero and turns off the MDI interface.
' Dispose releases the Cajero and clears the licence's variable due date. Salir raises a box's
' LostFocus handlers without moving the focus, so the lookups the screens do on leaving a box run
' under test.
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The lines of a billing list's invoice, on a database created by frmBase_datos_crear on the SQL Server stand-in;
' modal screens and message boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class BillingListsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTBLT", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The focus leaving a control, as the program's handlers of LostFocus expect it.</summary>
    Private Shared Sub Salir(c As Control)
        ' OnLostFocus is protected, so it is called through reflection. Calling it raises
        ' LostFocus on the control as if the focus had left, without any other control taking the
        ' focus.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Un_renglon_guarda_la_descripcion_y_el_precio_escritos_tras_el_codigo()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (@R, '7', 'ABONO MENSUAL', 'UN', 2)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, '7', 1, 100)")
        Using frm As New GALBERIX.frmArchivos_listas_facturacion_comprobante_item()
            frm.Show()
            frm.txtCodigo.Text = "7"
            ' Leaving the code box fills the description from the item master, here ABONO MENSUAL.
            Salir(frm.txtCodigo)
            Assert.Equal("ABONO MENSUAL", frm.txtDescripcion.Text)
            frm.txtDescripcion.Text = "ABONO DE MARZO"
            ' The price is written with the current culture's decimal format, the same text the
            ' assertion below expects back.
            frm.txtPrecio.Text = 80D.ToString()
            ' back through the code box without changing it
            Salir(frm.txtCodigo)
            ' Leaving the unchanged code box a second time must not reload the item, so the typed
            ' description and the price of 80 survive.
            Assert.Equal("ABONO DE MARZO", frm.txtDescripcion.Text)
            Assert.Equal(80D.ToString(), frm.txtPrecio.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Una_nota_de_credito_de_una_factura_ya_transmitida_no_se_borra()
        Dim factura, nota As Integer
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' An invoice B and a credit note B against it are written in one transaction, each for
            ' 300 + 63 = 363. The note points back to its invoice through numero_local_factura 1
            ' and registro_factura.
            factura = oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(mTiposGeneral.TiposComprobanteENUM.FacturaB), "B", 2, 15, 15, 10, 5, 99, "", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 914, "", CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente), 1,
                                              importe_gravado:=300D, importe_iva:=63D, importe_total:=363D, version:="test")
            nota = oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(mTiposGeneral.TiposComprobanteENUM.NotaCreditoB), "B", 2, 3, 3, 10, 5, 99, "", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 914, "", CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente), 1,
                                           importe_gravado:=300D, importe_iva:=63D, importe_total:=363D, numero_local_factura:=1, registro_factura:=factura, version:="test")
            trs.Commit()
        End Using
        ' The invoice already went to the central server; its credit note did not.
        PointOfSaleTests.Ejecutar("UPDATE VENTAS_FACTURAS SET FLAG_ARCHIVAR = 0 WHERE REGISTRO_CUIT = @R AND REGISTRO = " & factura,
                 "UPDATE VENTAS_FACTURAS SET FLAG_ARCHIVAR = 1 WHERE REGISTRO_CUIT = @R AND REGISTRO = " & nota)
        ' Earlier messages are dropped, so the check below sees only what the delete shows.
        cajero.Mensajes.Clear()
        Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
            frm.Show()
            ' Single fails the test unless exactly one grid row carries the note's register.
            Dim fila = frm.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(frm.dgcRegistro.Index).Value) = nota)
            frm.dg.ClearSelection()
            fila.Selected = True
            frm.BorrarToolStripButton1.PerformClick()
        End Using
        ' The note must still be in VENTAS_FACTURAS after Borrar.
        Assert.Equal(1, PointOfSaleTests.Leer("SELECT REGISTRO FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @R AND REGISTRO = @P0", nota).Rows.Count)
        ' The refusal, under the title this check shows.
        Assert.Contains(cajero.Mensajes, Function(m) m.Contains("MOVIMIENTOS > REMITOS > Modificar"))
    End Sub

    <Fact>
    Public Sub Quitar_facturas_de_la_lista_recalcula_los_totales()
        Using frm As New GALBERIX.frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas()
            frm.Show()
            For Each importe In {100D, 50D}
                ' Each row copies the screen's columns: the amount (100 or 50) formatted in the
                ' eighth sub-item, and the row checked.
                Dim item = frm.lv.Items.Add("")
                For Each texto In {"1", CInt(importe).ToString(), "FC B", "00002", "00000001", Format(Date.Today, "dd/MM/yyyy"), "$", Format(importe, "###,###,##0.00"), ""}
                    item.SubItems.Add(texto)
                Next
                item.Checked = True
            Next
            ' Removing the selected first row (100) leaves only the 50 row, so both the total and
            ' the checked total drop to 50.00.
            frm.lv.Items(0).Selected = True
            frm.QuitarToolStripButton1.PerformClick()
            Assert.Equal(Format(50D, "###,###,##0.00"), frm.txtTotal_unidades.Text)
            Assert.Equal(Format(50D, "###,###,##0.00"), frm.txtTotal_seleccionados_unidades.Text)
        End Using
    End Sub

    <Fact>
    Public Sub El_porcentaje_de_percepcion_del_combustible_conserva_sus_cuatro_decimales()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH) VALUES (@R, '7', 'NAFTA SUPER', 'LT', 2, 0, 0, 0)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (@R, '7', 1, 100)")
        Using frm As New GALBERIX.frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible()
            frm.Show()
            frm.txtCodigo_lista_precios.SelectedIndex = 0
            frm.txtCodigo.Text = "7"
            Salir(frm.txtCodigo)
            ' 3.3125 is typed in the current culture and, once the box is left, must come back
            ' with all four decimals rather than rounded.
            frm.txtPorcentaje_precepcion.Text = 3.3125D.ToString()
            Salir(frm.txtPorcentaje_precepcion)
            Assert.Equal(Format(3.3125D, "###,###,##0.0000"), frm.txtPorcentaje_precepcion.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Sin_punto_de_venta_para_listas_no_se_piden_CAE()
        ' A draft invoice dated today for customer 10 gives the list screen one row to select.
        PointOfSaleTests.Ejecutar("INSERT INTO BORRADOR_VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, HOJA, FECHA, TIPO_COMPROBANTE, NUMERO1, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, CODIGO_PROVINCIA, CONDICION_VENTA, IMPORTE_TOTAL) " &
                 "VALUES (@R, 1, 1, 1, CAST(GETDATE() AS DATE), 6, 2, 'CLIENTE 10', 5, 99, 914, 1, 100)")
        ' The company has no point of sale for list invoices; the value is still Integer.MinValue.
        Assert.Equal(Integer.MinValue, oConfiguracionLocalEmpresa.PUNTO_VENTA_FACTURA_LISTAS)
        oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = 1
        ' Screens seen before are forgotten, so the check below sees only what the CAE request
        ' opens.
        cajero.Vistos.Clear()
        Using frm As New GALBERIX.frmMovimientos_ventas_facturas_listas()
            frm.Show()
            frm.dg.Rows(0).Selected = True
            frm.SolicitarCAEToolStripButton.PerformClick()
        End Using
        ' Refused before the date of the vouchers is asked for.
        Assert.DoesNotContain("frmMovimientos_ventas_facturas_listas_fecha_cae", cajero.Vistos)
    End Sub
End Class
