' Seeds purchase data with PointOfSaleTests.Ejecutar, opens the purchase screens as a user would,
' and checks what their grids and lists show. Modal screens are answered by handlers that each
' test registers in cajero.Acciones under the form's name. xUnit builds a fresh instance for each
' test, so every test gets its own Cajero and station from the constructor and releases them in
' Dispose. The Collection("mDB") attribute makes xUnit run these tests one at a time alongside the
' other classes that share mDB. FacturaPagadaConTique is the common setup of the first two tests,
' and all four also require that cajero recorded no message.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Xunit

' The columns the purchase screens bind, as the user opens them on a database created by
' frmBase_datos_crear on the SQL Server stand-in, with the rows entered; modal screens and message
' boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class PurchasesColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' The Cajero the station is built with; the tests fill its Acciones and read its Mensajes.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTPCO", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Cleared after the station is set up, so messages raised while building it do not count
        ' against the Assert.Empty checks of the tests.
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Puts the licence expiry back to Date.MinValue after each test, because oDatosLicencia is
        ' shared by every test that runs in the mDB collection.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' Supplier 20's invoice A 0001-00000045 of today from Misiones, on current account, to
    ''' warehouse 1, for 2000 kg of green leaf (HV) on weighbridge ticket 3-77, paid by payment order 2-15 of today.
    ''' </summary>
    Private Shared Sub FacturaPagadaConTique()
        ' The amounts agree across the rows. Net 100 plus VAT 21 gives the invoice total of 121,
        ' which is all paid and all applied by the payment order. The item's 2000 kg at 0.05 also
        ' give 100, and the ticket link carries 100 for 1000 kg. The closing UPDATE sets the
        ' raw-material code on every ticket of @R that exists at that point, so a ticket inserted
        ' afterwards must carry its own code.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'PROVEEDOR 20', 1, 80, '30712345671')",
                 "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'DEPOSITO CENTRAL')",
                 "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_FORMA_EMISION, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CODIGO_JURISDICCION, CONDICION_VENTA, " &
                 "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL, IMPORTE_PAGADO, DESCRIPCION, TIPO_CONTROL_ENTREGA, NUMERO_ALMACEN, F_ALTA) " &
                 "VALUES (@R, 1, 1, CAST(GETDATE() AS DATE), CAST(GETDATE() AS DATE), 1, 'A', 1, 45, 1, 20, 1, 80, '30712345671', 'PROVEEDOR 20', 914, 2, 100, 21, 21, 121, 121, 'COMPRA', 2, 1, GETDATE())",
                 "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, NUMERO_PROVEEDOR, PESO_NETO2, PESO_FACTURADO) VALUES (@R, 1, CAST(GETDATE() AS DATE), 3, 77, 20, 1000, 1000)",
                 "INSERT INTO COMPRAS_FACTURAS_TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_TIQUE_BASCULA, IMPORTE, PESO) VALUES (@R, 1, 1, 1, 100, 1000)",
                 "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE) VALUES (@R, 1, CAST(GETDATE() AS DATE), 2, 15, 20, 'PROVEEDOR 20')",
                 "INSERT INTO ORDENES_PAGO_FACTURAS (REGISTRO_CUIT, REGISTRO, REGISTRO_FACTURA, IMPORTE) VALUES (@R, 1, 1, 121)",
                 "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, PRECIO, IMPORTE_GRAVADO, IMPORTE_TOTAL) VALUES (@R, 1, 1, 1, 'HV', 'HOJA VERDE', 'KG', 2000, 0.05, 100, 100)",
                 "UPDATE TIQUES_BASCULA SET CODIGO_MATERIA_PRIMA = 'HV' WHERE REGISTRO_CUIT = @R")
    End Sub

    <Fact>
    Public Sub Comprobantes_de_compra_muestra_descripciones_orden_de_pago_y_tiques()
        FacturaPagadaConTique()
        Using frm As New GALBERIX.frmMovimientos_compras_facturas()
            frm.Show()
            ' Each expected array has one element, so the grid must show exactly the one invoice.
            ' Lookup texts are compared with PointOfSaleTests.Descripcion for the same code rather
            ' than with fixed words.
            Assert.Equal({"PROVEEDOR 20"}, PointOfSaleTests.Celdas(frm.dg, frm.dgcNombre))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_CONDICION_IVA_EMPRESA", 1)}, PointOfSaleTests.Celdas(frm.dg, frm.dgcTipo_condicion_iva))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_CONDICION_VENTA", 2)}, PointOfSaleTests.Celdas(frm.dg, frm.dgcCondicion_venta))
            ' The invoice stores only a jurisdiction code, so the text MISIONES has to come from a
            ' province lookup.
            Assert.Equal({"MISIONES"}, PointOfSaleTests.Celdas(frm.dg, frm.dgcNombre_provincia))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_FORMA_EMISION_FACTURA_COMPRA", 1)}, PointOfSaleTests.Celdas(frm.dg, frm.Column2))
            ' Payment order 2-15 is printed as X followed by its two numbers padded to 5 and 8
            ' digits: 2 becomes 00002 and 15 becomes 00000015.
            Assert.Equal({"X 0000200000015"}, PointOfSaleTests.Celdas(frm.dg, frm.Column4))
            ' Every date in the seeded rows is today's, and the cell is compared in the short date
            ' format of the current culture.
            Assert.Equal({Date.Today.ToShortDateString()}, PointOfSaleTests.Celdas(frm.dg, frm.Column9))
            ' Weighbridge ticket 3-77 uses the same padding: scale 3 becomes 00003 and ticket 77
            ' becomes 00000077.
            Assert.Equal({"00003-00000077"}, PointOfSaleTests.Celdas(frm.dg, frm.Column23))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_CONTROL_ENTREGA_FACTURA_COMPRA", 2)}, PointOfSaleTests.Celdas(frm.dg, frm.Column5))
            Assert.Equal({"DEPOSITO CENTRAL"}, PointOfSaleTests.Celdas(frm.dg, frm.Column25))
        End Using
        ' Checked after the form is disposed, so anything raised while it closes also counts.
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Imputacion_de_tiques_muestra_los_renglones_y_las_observaciones_de_los_tiques_libres()
        FacturaPagadaConTique()
        ' A second ticket of supplier 20 with no row in COMPRAS_FACTURAS_TIQUES_BASCULA, so it is
        ' not yet imputed. It sets its own CODIGO_MATERIA_PRIMA because the setup's UPDATE has
        ' already run.
        PointOfSaleTests.Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_NETO2, IMPORTE_TOTAL, OBSERVACIONES, ANULADO) " &
                 "VALUES (@R, 2, CAST(GETDATE() AS DATE), 3, 78, " & CInt(TipoProductor.PRODUCTOR) & ", 20, 'HV', 500, 25, 'HOJA MOJADA', 0)")
        ' These are filled inside the handlers below. They stay Nothing if the screen a handler
        ' answers never opens, and the final asserts then fail.
        Dim renglones As String() = Nothing, observaciones As String() = Nothing
        ' Runs when the imputation screen opens from the menu item. It reads the first row, makes
        ' a cell of that row current and adds all, which opens the selection screen answered by
        ' the next handler, then closes itself.
        cajero.Acciones("frmMovimientos_compras_facturas_imputacion_tiques_bascula") =
            Sub(f)
                Dim imputacion = CType(f, GALBERIX.frmMovimientos_compras_facturas_imputacion_tiques_bascula)
                ' Takes the first row's cell in four columns, in this order: line number, code,
                ' description and unit.
                renglones = {imputacion.dgcRenglon, imputacion.dgcCodigo, imputacion.dgcDescripcion, imputacion.dgcDescripcion_tipo_unidad_medida}.Select(Function(c) PointOfSaleTests.Celdas(imputacion.dgITEMS, c)(0)).ToArray()
                imputacion.dgITEMS.CurrentCell = imputacion.dgITEMS.Rows(0).Cells(imputacion.dgcCodigo.Index)
                imputacion.AgregarTodosToolStripButton.PerformClick()
                f.Close()
            End Sub
        cajero.Acciones("frmMovimientos_compras_facturas_imputacion_tiques_bascula_seleccion") =
            Sub(f)
                Dim seleccion = CType(f, GALBERIX.frmMovimientos_compras_facturas_imputacion_tiques_bascula_seleccion)
                ' One element is expected: only the free ticket 78 is offered with its remark, not
                ' ticket 77, which the invoice already holds.
                observaciones = PointOfSaleTests.Celdas(seleccion.dg, seleccion.Column17)
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmMovimientos_compras_facturas()
            frm.Show()
            ' Makes the seeded invoice the current row, which is the row the menu command works
            ' on.
            frm.dg.CurrentCell = frm.dg.Rows(0).Cells(frm.dgcRegistro.Index)
            frm.ImputarTiquesBasculaToolStripMenuItem1.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Equal({"1", "HV", "HOJA VERDE", "KG"}, renglones)
        Assert.Equal({"HOJA MOJADA"}, observaciones)
    End Sub

    <Fact>
    Public Sub Tiques_por_materia_prima_lista_los_meses_en_orden_de_calendario()
        ' green leaf (HV) of supplier 20 weighed in November 2025 and February 2026
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 'HV', 'HOJA VERDE')",
                 "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 20, 'PROVEEDOR 20')",
                 "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_NETO2, IMPORTE_TOTAL) " &
                 "VALUES (@R, 1, '20251110', 3, 77, 1, 20, 'HV', 1000, 50), (@R, 2, '20260205', 3, 78, 1, 20, 'HV', 500, 25)")
        Using frm As New GALBERIX.frmListados_movimientos_compras_materia_prima()
            frm.Show()
            frm.txtCodigo_materia_prima.Text = "HV"
            ' Dates are typed day first. The range covers both tickets, which the insert above
            ' dates in the yyyyMMdd form.
            frm.txtFecha_desde.Text = "01/01/2025"
            frm.txtFecha_hasta.Text = "31/12/2026"
            ' Selecting the fourth tab is what fills lvMeses here, with one item per month and the
            ' month in the item's second column.
            frm.tc.SelectedIndex = 3
            ' Calendar order puts 11/2025 before 02/2026. Sorting the texts would give the
            ' reverse, since 02 sorts before 11.
            Assert.Equal({"11/2025", "02/2026"}, frm.lvMeses.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray())
        End Using
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Compras_por_concepto_de_gasto_en_pantalla_con_un_filtro_de_items_de_venta()
        ' supplier 20's invoice A 0001-00000045 of 10 March 2026 for freight (FLETE, an expense concept)
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (@R, 'FLETE', 'FLETES', 'UN')",
                 "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, NOMBRE) VALUES (@R, 1, '20260310', '20260310', 1, 'A', 1, 45, 1, 20, 'PROVEEDOR 20')",
                 "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, CANTIDAD, PRECIO, IMPORTE_GRAVADO, IMPORTE_TOTAL) VALUES (@R, 1, 1, 2, 'FLETE', 'FLETE MARZO', 1, 300, 300, 300)")
        Dim conceptos As String() = Nothing
        ' Answers the sale-item search opened by the menu item below. It enters code YB and
        ' accepts, setting a sale-item filter that no line of this data carries.
        cajero.Acciones("frmBuscar_items_venta_sin_precio1") =
            Sub(f)
                Dim buscar = CType(f, GALBERIX.frmBuscar_items_venta_sin_precio1)
                buscar.txtCodigo.Text = "YB"
                buscar.cmdAceptar.PerformClick()
            End Sub
        ' Runs when the on-screen listing opens from the Pantalla button, and reads its code
        ' column.
        cajero.Acciones("frmListados_movimientos_compras_por_concepto_no_agrupado_pantalla") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_compras_por_concepto_no_agrupado_pantalla)
                conceptos = PointOfSaleTests.Celdas(pantalla.dg1, pantalla.dgc1Codigo)
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_compras_por_concepto()
            frm.Show()
            frm.txtFecha_desde.Text = "01/03/2026"
            frm.txtFecha_hasta.Text = "31/03/2026"
            frm.ItemsDeVentaToolStripMenuItem.PerformClick()
            ' The expense-concept tab is chosen after the filter is set, so the listing runs with
            ' the sale-item filter in place.
            frm.TabControl1.SelectedTab = frm.TabPageConceptosGasto
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' The expense line FLETE still shows under a sale-item filter, followed by one row with an
        ' empty code.
        Assert.Equal({"FLETE", ""}, conceptos)
    End Sub

End Class
