' Seeds a freshly created database with SQL rows, opens the items, sellers, stock movement,
' internal delivery note and commission screens as a user would, and compares their grid columns
' or printed report tables with values worked out from those rows. ItemConStock seeds one item
' with stock, and ItemCompleto extends it for the item edit screen. Any modal form a click opens
' is handled by the cajero action registered under that form's name, which reads a grid into a
' local and closes the form so the click returns. Messages the screens raise collect in
' cajero.Mensajes, which most tests require to stay empty. VerInforme and Filas read the text the
' report viewer holds and split it into rows per table.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' The columns the items, sellers and stock screens bind that the data layer's SQL members and the
' program's typed DataSets give, on a database created by frmBase_datos_crear on the SQL Server
' stand-in: each test enters its rows and opens the screen as a user would; modal screens and
' message boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class ItemsAndStockColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own Cajero with empty
    ''' action, message and seen lists, and Dispose releases it.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    ''' <summary>
    ''' Local number 1 is set before Estacion runs, and the seeded movements and delivery notes also
    ''' use NUMERO_LOCAL 1, so the screens' per-local queries find them.
    ''' </summary>
    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTIYS", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' Cleared after Estacion so that anything raised while setting up the station is not
        ' counted by the tests' Assert.Empty(cajero.Mensajes).
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' The licence expiry is a shared global, so it is put back to Date.MinValue and later
        ' tests in the mDB collection start from the same value.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' Item GAS at 50 on list 1 (the company is RESPONSABLE_INSCRIPTO, so 50 is its net price), cost 40,
    ''' bar code type 3, ticket print type 1, department ALMACEN, cost account 1.01, code PRV-9 at supplier 20, stock control in
    ''' store 1 with minimum 4, and 10 in, 3 out of store 1 with a remark on the entry.
    ''' </summary>
    Private Shared Sub ItemConStock()
        ' Worked values the tests rely on: stock is 10 in minus 3 out, giving 7; margin is (50 −
        ' 40) / 40 = 25 %. Dates go in as yyyyMMdd text so SQL Server reads them the same whatever
        ' its language. Only the first movement line has OBSERVACIONES, so the second reads back
        ' as empty.
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 5, 'BEBIDAS')",
                 "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'PROVEEDOR 20', 1, 80, '30712345671')",
                 "INSERT INTO TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR (REGISTRO_CUIT, CODIGO, NUMERO_PROVEEDOR, CODIGO_ITEM_PROVEEDOR) VALUES (@R, 'GAS', 20, 'PRV-9')",
                 "INSERT INTO TABLA_DEPARTAMENTOS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 3, 'ALMACEN')",
                 "INSERT INTO TABLA_CUENTAS_COSTOS (REGISTRO, REGISTRO_CUIT, CODIGO, DESCRIPCION, IMPUTABLE) VALUES (9, @R, '1.01', 'MERCADERIAS', 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, MARCA, UNIDAD_MEDIDA, CODIGO_FAMILIA, CODIGO_DEPARTAMENTO, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, TIPO_CREDITO_FISCAL_IVA, " &
                 "TIPO_CODIGO_BARRA, TIPO_IMPRESION_TIQUE, REGISTRO_CUENTA_COSTO, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PRECIO_COSTO, ITEM_VENTA, ITEM_MATERIA_PRIMA, ACTIVO) " &
                 "VALUES (@R, 'GAS', 'GASEOSA', 'COLITA', 'UN', 5, 3, 2, 2, 1, 3, 1, 9, 0, 0, 0, 0, 40, 1, 1, 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (@R, 'GAS', 1, 50, 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA_ALMACENES (REGISTRO_CUIT, CODIGO, NUMERO_ALMACEN, STOCK_MINIMO, STOCK_MAXIMO) VALUES (@R, 'GAS', 1, 4, 20)",
                 "INSERT INTO ASIENTOS_STOCK (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, NOMBRE_COMPROBANTE, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NOMBRE, ANULADO, F_ALTA) " &
                 "VALUES (@R, 1, 1, '" & Today.ToString("yyyyMMdd") & "', 1, 1, 'INGRESO', 1, 1, 'DEPOSITO', 0, '" & Today.ToString("yyyyMMdd") & "')",
                 "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, NUMERO_ALMACEN, CANTIDAD_INGRESO, CANTIDAD_EGRESO, PRECIO_COMPRA, OBSERVACIONES) " &
                 "VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 'UN', 1, 10, 0, 40, 'PALLET ROTO')",
                 "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, NUMERO_ALMACEN, CANTIDAD_INGRESO, CANTIDAD_EGRESO, PRECIO_COMPRA) " &
                 "VALUES (@R, 1, 1, 2, 'GAS', 'GASEOSA', 'UN', 1, 0, 3, 40)")
    End Sub

    <Fact>
    Public Sub Items_de_venta_muestra_stock_margen_tipos_departamento_y_cuenta_de_costo()
        ' The expected strings below are formatted with the same patterns the grid columns use, so
        ' both sides follow the current culture.
        ItemConStock()
        Using frm As New GALBERIX.frmArchivos_items_venta()
            frm.Show()
            Assert.True(Convert.ToBoolean(frm.dg.Rows(0).Cells(frm.Column25.Index).Value))
            Assert.Equal({4D.ToString("#,###,###,##0.00####")}, PointOfSaleTests.Celdas(frm.dg, "STOCK_MINIMO"))
            ' 10 entered minus 3 taken out of store 1.
            Assert.Equal({7D.ToString("#,###,##0.00##")}, PointOfSaleTests.Celdas(frm.dg, "STOCK_CALCULADO"))
            ' The margin is taken on cost: (50 − 40) / 40 × 100 = 25; a margin taken on the price
            ' would give 20 instead.
            Assert.Equal({25D.ToString("#,###,##0.00")}, PointOfSaleTests.Celdas(frm.dg, "MARGEN_PRECIO"))
            ' The expected description is read from the type table rather than written out, so the
            ' test holds whatever text that table has for code 3.
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_CODIGO_BARRA", 3)}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_CODIGO_BARRA"))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_IMPRESION_TIQUE_ITEM_VENTA", 1)}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_IMPRESION_TIQUE"))
            Assert.Equal({"ALMACEN"}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_DEPARTAMENTO"))
            Assert.Equal({"1.01"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO_COSTO"))
            ' the item's code for the supplier set from the menu shows once the list is searched again
            Assert.Equal({""}, PointOfSaleTests.Celdas(frm.dg, "CODIGO_ITEM_PROVEEDOR"))
            ' Registered before the menu click because both search forms open modally inside
            ' PerformClick; accepting them picks the supplier and the item.
            cajero.Acciones("frmBuscar_proveedor") = Sub(f) DirectCast(f, GALBERIX.frmBuscar_proveedor).cmdAceptar.PerformClick()
            cajero.Acciones("frmBuscar_items_venta_con_precio1") = Sub(f) DirectCast(f, GALBERIX.frmBuscar_items_venta_con_precio1).cmdAceptar.PerformClick()
            frm.EstablecerProveedorToolStripMenuItem.PerformClick()
            ' The supplier code only reaches the grid after this reload, which is why the empty
            ' value was asserted just before.
            frm.BuscarToolStripButton.PerformClick()
            Assert.Equal({"PRV-9"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO_ITEM_PROVEEDOR"))
            ' The reload must keep the calculated stock, not only add the supplier code.
            Assert.Equal({7D.ToString("#,###,##0.00##")}, PointOfSaleTests.Celdas(frm.dg, "STOCK_CALCULADO"))
            ' the search box filters on what the row gives to search
            frm.txtBuscar.Text = "COLITA"
            ' Assigning Text alone already filters the grid, so the filter runs on the text change
            ' and not on the search button.
            Assert.Equal(1, frm.dg.Rows.Count)
            frm.txtBuscar.Text = "NADA"
            Assert.Equal(0, frm.dg.Rows.Count)
        End Using
        Using frm As New GALBERIX.frmBuscar_items_venta_con_precio()
            ' Set before Show so the load uses list 1, the only price list seeded for GAS.
            frm.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
            frm.Show()
            Assert.Equal({"COLITA"}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_MARCA"))
        End Using
    End Sub

    <Fact>
    Public Sub Listado_de_materia_prima_muestra_iva_y_credito_fiscal()
        ItemConStock()
        Using frm As New GALBERIX.frmListados_archivos_materia_prima()
            frm.Show()
            Assert.Equal({oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(2)}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_PORCENTAJE_IVA"))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_CREDITO_FISCAL_IVA", 1)}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_CREDITO_FISCAL_IVA"))
            ' Guards the previous assertion: without it, an empty table description and an empty
            ' cell would still compare equal.
            Assert.NotEqual("", PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_CREDITO_FISCAL_IVA")(0))
        End Using
    End Sub

    <Fact>
    Public Sub Vendedores_muestra_alta_y_usuario_del_vendedor_grabado()
        ' The seller is written through the data layer's own INSERT and committed before the
        ' screen opens, so F_ALTA, F_MODI and USUARIO are filled as the program fills them.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            oTABLA_VENDEDORES.INSERT(trs, 4, "CARLA", "", Integer.MinValue, True)
            trs.Commit()
        End Using
        Using frm As New GALBERIX.frmArchivos_vendedores()
            frm.Show()
            Assert.True(frm.dgcF_alta.Visible)
            ' USUARIO must be the user the INSERT recorded, that is mDB.USUARIO.
            Assert.Equal({mDB.USUARIO}, PointOfSaleTests.Celdas(frm.dg, "USUARIO"))
            Assert.NotEqual("", PointOfSaleTests.Celdas(frm.dg, "F_ALTA")(0))
            Assert.NotEqual("", PointOfSaleTests.Celdas(frm.dg, "F_MODI")(0))
        End Using
    End Sub

    <Fact>
    Public Sub Movimientos_de_stock_por_item_y_familia_muestra_las_observaciones_del_renglon()
        ItemConStock()
        Dim observaciones As String() = Nothing
        ' dg3 of the detail form is read while it is open; closing it lets
        ' PantallaToolStripButton.PerformClick return.
        cajero.Acciones("frmListados_movimientos_stock_por_item_familia") =
            Sub(f)
                observaciones = PointOfSaleTests.Celdas(DirectCast(f, GALBERIX.frmListados_movimientos_stock_por_item_familia).dg3, "OBSERVACIONES")
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_stock_asientos_por_item()
            frm.Show()
            frm.txtFecha_desde.Text = Today.ToString("dd/MM/yyyy")
            frm.txtFecha_hasta.Text = Today.ToString("dd/MM/yyyy")
            frm.tc.SelectedTab = frm.TabPageFamilia
            ' BEBIDAS is the only family with movements in the dates, so exactly one family is
            ' checked.
            Assert.Equal(1, frm.lvFamilias.CheckedItems.Count)
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' Two rows: the entry with its remark and the exit, whose null OBSERVACIONES must show as
        ' an empty cell.
        Assert.Equal({"PALLET ROTO", ""}, observaciones)
    End Sub

    ''' <summary>ItemConStock with the rest of the fields that the item's own screen saves and reads back.</summary>
    Private Shared Sub ItemCompleto()
        ItemConStock()
        ' Fills the remaining item columns that ItemConStock leaves null, so the edit screen can
        ' load the stored item and save it back.
        PointOfSaleTests.Ejecutar("UPDATE TABLA_ITEMS_VENTA SET TIPO_UNIDAD_MEDIDA = 1, TIPO_ITEM = 1, PRECIO_COMPRA = 40, TIPO_ACTUALIZACION_PRECIO_COMPRA = 2, PORCENTAJE_COSTO = 0, " &
                 "STOCK_POR_LOTE = 0, STOCK_POR_PROVEEDOR = 0, COMPRA_GENERA_ASIENTO_COSTO = 0, PROVISION_GENERA_ASIENTO_COSTO = 0, ACTUALIZA_BALANZAS = 0, ITEM_PRODUCCION = 0, " &
                 "TIPO_LIQUIDACION = 3, MANTENER_CTACTE_CUADRILLERO = 0, BULTO = 0, ITEM_DEPARTAMENTO = 0, PLANIFICAR_REQUERIMIENTOS = 0, COEFICIENTE_UNIDAD_MEDIDA = 1, LOTE_PEDIDO = 1, TIEMPO_REPOSICION = 0 WHERE REGISTRO_CUIT = @R AND CODIGO = 'GAS'")
    End Sub

    <Fact>
    Public Sub Item_de_venta_grabado_con_el_precio_de_una_lista_borrado_se_graba()
        ItemCompleto()
        PointOfSaleTests.Ejecutar("UPDATE GT_META_DATOS SET NUMERO_LOCAL = 0")
        Using frm As New GALBERIX.frmArchivos_items_venta_grabar()
            frm.PARAMETRO_CODIGO = "GAS"
            frm.Show()
            ' the screen leaves these two types unselected for a stored item, so the user picks them
            frm.txtTipo_item_venta.SelectedIndex = 0
            frm.txtTipo_actualizacion_precio_compra.SelectedIndex = 0
            ' The net price of the list 1 row is cleared to DBNull, the case this test covers.
            frm.dgPrecios.Rows(0).Cells(frm.dgcPrecio_neto.Index).Value = DBNull.Value
            frm.cmdGrabar.PerformClick()
            ' CANCELADO stays False only when the save went through.
            Assert.False(frm.CANCELADO)
        End Using
    End Sub

    <Fact>
    Public Sub Item_de_venta_redondea_el_precio_final_con_los_decimales_de_precio()
        ItemCompleto()
        Dim decimales = mVariablesGlobales.DECIMALES_CANTIDAD
        ' Quantity decimals are set to 0 so the result shows the final price is rounded with the
        ' price decimals; the Finally restores the global for the rest of the collection.
        mVariablesGlobales.DECIMALES_CANTIDAD = 0
        Try
            cajero.Acciones("frmArchivos_items_ventas_grabar_precio_venta") =
                Sub(f)
                    ' ToString uses the current culture, so the decimal separator typed matches
                    ' what the price form parses.
                    DirectCast(f, GALBERIX.frmArchivos_items_ventas_grabar_precio_venta).txtPrecio.Text = 10.1D.ToString()
                    DirectCast(f, GALBERIX.frmArchivos_items_ventas_grabar_precio_venta).cmdAceptar.PerformClick()
                End Sub
            Using frm As New GALBERIX.frmArchivos_items_venta_grabar()
                frm.PARAMETRO_CODIGO = "GAS"
                frm.Show()
                ' The modify button acts on the current cell, so the list 1 net price cell is
                ' selected first.
                frm.dgPrecios.CurrentCell = frm.dgPrecios.Rows(0).Cells(frm.dgcPrecio_neto.Index)
                frm.ModificarPrecioNetoToolStripButton.PerformClick()
                ' 10.10 plus 21 % IVA is 12.221
                Assert.Equal({12.22D.ToString("0.00##")}, PointOfSaleTests.Celdas(frm.dgPrecios, "PRECIO_FINAL"))
            End Using
        Finally
            mVariablesGlobales.DECIMALES_CANTIDAD = decimales
        End Try
    End Sub

    ''' <summary>The tables of the report that the two-pane viewer shows on its first pane, as the stand-in writes them.</summary>
    Private Function VerInforme() As Func(Of String)
        ' The viewer opens only later, when a print button is clicked, so the handler stores the
        ' text in this local and the returned function reads it after the click.
        Dim visto As String = Nothing
        cajero.Acciones("frmReportesViewerConResumen") =
            Sub(f)
                ' The first control of the first report pane holds the report rendered as text,
                ' which Filas then splits.
                visto = DirectCast(f, GALBERIX.frmReportesViewerConResumen).crv1.Controls(0).Text
                f.Close()
            End Sub
        Return Function() visto
    End Function

    ''' <summary>The rows that the stand-in wrote for a table of the report, each split into its values.</summary>
    Private Shared Function Filas(informe As String, tabla As String) As String()()
        ' vbCrLf is listed before vbLf so a CRLF pair splits as one break instead of leaving a
        ' trailing CR on each line.
        Dim lineas = informe.Split({vbCrLf, vbLf}, StringSplitOptions.None)
        ' A table's block starts with its name followed by " (". If the table is absent, FindIndex
        ' gives −1 and the next line throws, which fails the test.
        Dim i = Array.FindIndex(lineas, Function(l) l.StartsWith(tabla & " ("))
        ' The count is the first word after "NAME (": for a heading such as "RECIBOS (2 …",
        ' Substring leaves "2 …" and the split gives 2.
        Dim n = Integer.Parse(lineas(i).Substring(tabla.Length + 2).Split(" "c)(0))
        ' The line after the heading is skipped and the next n lines are the rows, each split on
        ' semicolons into its values.
        Return lineas.Skip(i + 2).Take(n).Select(Function(l) l.Split(";"c)).ToArray()
    End Function

    <Fact>
    Public Sub Movimientos_de_stock_por_codigo_lista_sus_almacenes_e_imprime_los_lotes_marcados_con_la_unidad_del_item()
        ' Lot control is switched on for GAS so the lots tab lists lots 7 and 8; the exit with an
        ' empty lot must not appear as a lot.
        ItemConStock()
        ' lot 7 in, lot 8 in, and an out with no lot, written empty as the movement screens write it
        PointOfSaleTests.Ejecutar("UPDATE TABLA_ITEMS_VENTA SET STOCK_POR_LOTE = 1 WHERE REGISTRO_CUIT = @R AND CODIGO = 'GAS'",
                 "UPDATE ASIENTOS_STOCK_ITEMS SET NUMERO_LOTE = '7' WHERE REGISTRO_CUIT = @R AND RENGLON = 1",
                 "UPDATE ASIENTOS_STOCK_ITEMS SET NUMERO_LOTE = '' WHERE REGISTRO_CUIT = @R AND RENGLON = 2",
                 "INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, NUMERO_ALMACEN, NUMERO_LOTE, CANTIDAD_INGRESO, CANTIDAD_EGRESO, PRECIO_COMPRA) " &
                 "VALUES (@R, 1, 1, 3, 'GAS', 'GASEOSA', 'UN', 1, '8', 5, 0, 40)",
                 "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'CENTRAL')")
        Dim informe = VerInforme()
        Using frm As New GALBERIX.frmListados_movimientos_stock_por_codigo()
            frm.Show()
            frm.txtFecha_desde.Text = Today.ToString("dd/MM/yyyy")
            frm.txtFecha_hasta.Text = Today.ToString("dd/MM/yyyy")
            frm.txtCodigo.Text = "GAS"
            frm.tc.SelectedTab = frm.TabPageAlmacenes
            ' Store 1 must show the description CENTRAL from TABLA_ALMACENES.
            Assert.Equal({"CENTRAL"}, frm.lvAlmacenes.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text).ToArray())
            frm.tc.SelectedTab = frm.TabPageLotes
            ' Sorted because the order of the lot list is not asserted, only its contents.
            Assert.Equal({"7", "8"}, frm.lvLotes.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).OrderBy(Function(t) t).ToArray())
            ' Unchecking lot 8 leaves only lot 7 for the printed STOCK_LOTES table.
            frm.lvLotes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "8").Checked = False
            frm.ImpresoraToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Dim lotes = Filas(informe(), "STOCK_LOTES")
        Assert.Single(lotes)
        Assert.Contains("7", lotes(0))
        ' The unit comes from the item, UN.
        Assert.Contains("UN", lotes(0))
    End Sub

    <Fact>
    Public Sub Movimientos_de_stock_por_item_y_familia_con_un_item_sin_familia_se_ve_y_se_imprime()
        ' VIEJO has movements but no row in TABLA_ITEMS_VENTA, so no family can be joined for it.
        ItemConStock()
        ' a movement of a code that is no longer among the items, so it has no family
        PointOfSaleTests.Ejecutar("INSERT INTO ASIENTOS_STOCK_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, NUMERO_ALMACEN, CANTIDAD_INGRESO, CANTIDAD_EGRESO, PRECIO_COMPRA) " &
                 "VALUES (@R, 1, 1, 3, 'VIEJO', 'BORRADO', 'UN', 1, 2, 0, 10)")
        Dim familias As String() = Nothing
        cajero.Acciones("frmListados_movimientos_stock_por_item_familia") =
            Sub(f)
                familias = PointOfSaleTests.Celdas(DirectCast(f, GALBERIX.frmListados_movimientos_stock_por_item_familia).dg1, "DESCRIPCION")
                f.Close()
            End Sub
        Dim informe = VerInforme()
        Using frm As New GALBERIX.frmListados_movimientos_stock_asientos_por_item()
            frm.Show()
            frm.txtFecha_desde.Text = Today.ToString("dd/MM/yyyy")
            frm.txtFecha_hasta.Text = Today.ToString("dd/MM/yyyy")
            frm.tc.SelectedTab = frm.TabPageFamilia
            ' Two checked entries: BEBIDAS and one for the family-less code.
            Assert.Equal(2, frm.lvFamilias.CheckedItems.Count)
            frm.PantallaToolStripButton.PerformClick()
            frm.ImpresoraToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' The on-screen family grid lists only BEBIDAS, while the screen still opens without
        ' raising a message.
        Assert.Equal({"BEBIDAS"}, familias)
        ' The printed family table also holds a single row.
        Assert.Single(Filas(informe(), "TABLA_FAMILIAS_ITEMS"))
    End Sub

    <Fact>
    Public Sub Movimientos_de_stock_por_almacen_conserva_los_almacenes_desmarcados_al_salir_de_una_fecha()
        ItemConStock()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'CENTRAL')",
                 "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 2, 'DEPOSITO')")
        Dim almacenes As String() = Nothing
        cajero.Acciones("frmListados_movimientos_stock_pantalla_por_almacen") =
            Sub(f)
                ' The store combo is bound to DataRowViews, so each item's DESCRIPCION column is
                ' read.
                almacenes = DirectCast(f, GALBERIX.frmListados_movimientos_stock_pantalla_por_almacen).txtNumero_almacen.Items.Cast(Of Object)().Select(Function(o) CType(o, DataRowView)("DESCRIPCION").ToString()).ToArray()
                f.Close()
            End Sub
        ' OnLostFocus is protected on Control, so it is called through reflection to act out
        ' leaving a date field without moving real focus.
        Dim salir = GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using frm As New GALBERIX.frmListados_movimientos_stock()
            frm.Show()
            frm.tc.SelectedTab = frm.TabPagePorAlmacen
            frm.txtFecha_desde.Text = Today.ToString("dd/MM/yyyy")
            frm.txtFecha_hasta.Text = Today.ToString("dd/MM/yyyy")
            ' Leaving the end date fills the stores list, and store 2 is then unchecked.
            salir.Invoke(frm.txtFecha_hasta, {EventArgs.Empty})
            frm.lvAlmacenes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "2").Checked = False
            ' the user goes back to the start date and leaves it again
            salir.Invoke(frm.txtFecha_desde, {EventArgs.Empty})
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Equal({"CENTRAL"}, almacenes)
    End Sub

    <Fact>
    Public Sub Remitos_internos_por_item_y_cliente_muestra_los_remitos_del_primer_item()
        ItemConStock()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'CENTRAL')",
                 "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, TIPO_DESTINATARIO, ANULADO) " &
                 "VALUES (@R, 1, 1, '" & Today.ToString("yyyyMMdd") & "', 1, 15, 1, 3, 0)",
                 "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD, PRECIO_NETO_COMPRA) VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 2, 40)")
        Dim remitos As String() = Nothing
        cajero.Acciones("frmListados_movimientos_remitos_internos_por_item_por_cliente") =
            Sub(f)
                remitos = PointOfSaleTests.Celdas(DirectCast(f, GALBERIX.frmListados_movimientos_remitos_internos_por_item_por_cliente).dg3, "NUMERO2")
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_remitos_internos_por_item()
            frm.Show()
            frm.txtFecha_desde.Text = Today.ToString("dd/MM/yyyy")
            frm.txtFecha_hasta.Text = Today.ToString("dd/MM/yyyy")
            frm.tc.SelectedTab = frm.TabPagePorCliente
            ' Client 1 is the only client with a delivery note in the dates, so one client is
            ' checked.
            Assert.Equal(1, frm.lvClientes.CheckedItems.Count)
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' The detail grid must list that single delivery note of GAS.
        Assert.Equal(1, remitos.Length)
    End Sub

    <Fact>
    Public Sub Recibos_por_comisionista_muestra_e_imprime_las_comisiones_del_periodo()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'PROVEEDOR 20', 1, 80, '30712345671')",
                 "INSERT INTO RECIBOS (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_CLIENTE, NOMBRE, ANULADO, VENDEDOR_NUMERO_PROVEEDOR, VENDEDOR_COMISION_FACTURAS, VENDEDOR_COMISION_ADELANTO, VENDEDOR_COMISION_IMPUTACION_ADELANTOS) " &
                 "VALUES (@R, 1, '" & Today.ToString("yyyyMMdd") & "', 1, 1, 1, 'CLIENTE', 0, 20, 100, 20, 30)")
        Dim visto As String = Nothing
        cajero.Acciones("frmReportesViewer") =
            Sub(f)
                visto = DirectCast(f, GALBERIX.frmReportesViewer).crv.Controls(0).Text
                f.Close()
            End Sub
        Dim pantalla As String() = Nothing
        cajero.Acciones("frmListados_movimientos_recibos_por_comisionista_pantalla") =
            Sub(f)
                Dim p = DirectCast(f, GALBERIX.frmListados_movimientos_recibos_por_comisionista_pantalla)
                ' Single requires exactly one receipt row; the advance total is read as the screen
                ' shows it.
                pantalla = {PointOfSaleTests.Celdas(p.dg, "NUMERO_RECIBO").Single(), p.txtImporte_adelantos_comision.Text}
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_recibos_por_comisionista()
            frm.Show()
            frm.txtNumero_proveedor.Text = "20"
            frm.txtFecha_desde.Text = Today.ToString("dd/MM/yyyy")
            frm.txtFecha_hasta.Text = Today.ToString("dd/MM/yyyy")
            frm.PantallaToolStripButton.PerformClick()
            frm.ImpresoraToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' 100 on invoices plus 20 in advance less 30 of advances applied
        Assert.Equal({"00001-00000001", Format(90D, "###,###,##0.00")}, pantalla)
        Dim recibos = Filas(visto, "RECIBOS")
        Assert.Single(recibos)
        Assert.Contains("CLIENTE", recibos(0))
    End Sub
End Class
