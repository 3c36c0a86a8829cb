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

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTIYS", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' Item GAS at 50 on list 1 (the company is RESPONSABLE_INSCRIPTO, so 50 is its net price), cost 40,
    ''' bar code type 3, ticket print type 1, department ALMACEN, cost account 1.01, code PRV-9 at supplier 20, stock control in
    ''' store 1 with minimum 4, and 10 in, 3 out of store 1 with a remark on the entry.
    ''' </summary>
    Private Shared Sub ItemConStock()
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
        ItemConStock()
        Using frm As New GALBERIX.frmArchivos_items_venta()
            frm.Show()
            Assert.True(Convert.ToBoolean(frm.dg.Rows(0).Cells(frm.Column25.Index).Value))
            Assert.Equal({4D.ToString("#,###,###,##0.00####")}, PointOfSaleTests.Celdas(frm.dg, "STOCK_MINIMO"))
            Assert.Equal({7D.ToString("#,###,##0.00##")}, PointOfSaleTests.Celdas(frm.dg, "STOCK_CALCULADO"))
            Assert.Equal({25D.ToString("#,###,##0.00")}, PointOfSaleTests.Celdas(frm.dg, "MARGEN_PRECIO"))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_CODIGO_BARRA", 3)}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_CODIGO_BARRA"))
            Assert.Equal({PointOfSaleTests.Descripcion("TIPOS_IMPRESION_TIQUE_ITEM_VENTA", 1)}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_IMPRESION_TIQUE"))
            Assert.Equal({"ALMACEN"}, PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_DEPARTAMENTO"))
            Assert.Equal({"1.01"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO_COSTO"))
            ' the item's code for the supplier set from the menu shows once the list is searched again
            Assert.Equal({""}, PointOfSaleTests.Celdas(frm.dg, "CODIGO_ITEM_PROVEEDOR"))
            cajero.Acciones("frmBuscar_proveedor") = Sub(f) DirectCast(f, GALBERIX.frmBuscar_proveedor).cmdAceptar.PerformClick()
            cajero.Acciones("frmBuscar_items_venta_con_precio1") = Sub(f) DirectCast(f, GALBERIX.frmBuscar_items_venta_con_precio1).cmdAceptar.PerformClick()
            frm.EstablecerProveedorToolStripMenuItem.PerformClick()
            frm.BuscarToolStripButton.PerformClick()
            Assert.Equal({"PRV-9"}, PointOfSaleTests.Celdas(frm.dg, "CODIGO_ITEM_PROVEEDOR"))
            Assert.Equal({7D.ToString("#,###,##0.00##")}, PointOfSaleTests.Celdas(frm.dg, "STOCK_CALCULADO"))
            ' the search box filters on what the row gives to search
            frm.txtBuscar.Text = "COLITA"
            Assert.Equal(1, frm.dg.Rows.Count)
            frm.txtBuscar.Text = "NADA"
            Assert.Equal(0, frm.dg.Rows.Count)
        End Using
        Using frm As New GALBERIX.frmBuscar_items_venta_con_precio()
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
            Assert.NotEqual("", PointOfSaleTests.Celdas(frm.dg, "DESCRIPCION_TIPO_CREDITO_FISCAL_IVA")(0))
        End Using
    End Sub

    <Fact>
    Public Sub Vendedores_muestra_alta_y_usuario_del_vendedor_grabado()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            oTABLA_VENDEDORES.INSERT(trs, 4, "CARLA", "", Integer.MinValue, True)
            trs.Commit()
        End Using
        Using frm As New GALBERIX.frmArchivos_vendedores()
            frm.Show()
            Assert.True(frm.dgcF_alta.Visible)
            Assert.Equal({mDB.USUARIO}, PointOfSaleTests.Celdas(frm.dg, "USUARIO"))
            Assert.NotEqual("", PointOfSaleTests.Celdas(frm.dg, "F_ALTA")(0))
            Assert.NotEqual("", PointOfSaleTests.Celdas(frm.dg, "F_MODI")(0))
        End Using
    End Sub

    <Fact>
    Public Sub Movimientos_de_stock_por_item_y_familia_muestra_las_observaciones_del_renglon()
        ItemConStock()
        Dim observaciones As String() = Nothing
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
            Assert.Equal(1, frm.lvFamilias.CheckedItems.Count)
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Equal({"PALLET ROTO", ""}, observaciones)
    End Sub

    ''' <summary>ItemConStock with the rest of the fields that the item's own screen saves and reads back.</summary>
    Private Shared Sub ItemCompleto()
        ItemConStock()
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
            frm.dgPrecios.Rows(0).Cells(frm.dgcPrecio_neto.Index).Value = DBNull.Value
            frm.cmdGrabar.PerformClick()
            Assert.False(frm.CANCELADO)
        End Using
    End Sub

    <Fact>
    Public Sub Item_de_venta_redondea_el_precio_final_con_los_decimales_de_precio()
        ItemCompleto()
        Dim decimales = mVariablesGlobales.DECIMALES_CANTIDAD
        mVariablesGlobales.DECIMALES_CANTIDAD = 0
        Try
            cajero.Acciones("frmArchivos_items_ventas_grabar_precio_venta") =
                Sub(f)
                    DirectCast(f, GALBERIX.frmArchivos_items_ventas_grabar_precio_venta).txtPrecio.Text = 10.1D.ToString()
                    DirectCast(f, GALBERIX.frmArchivos_items_ventas_grabar_precio_venta).cmdAceptar.PerformClick()
                End Sub
            Using frm As New GALBERIX.frmArchivos_items_venta_grabar()
                frm.PARAMETRO_CODIGO = "GAS"
                frm.Show()
                frm.dgPrecios.CurrentCell = frm.dgPrecios.Rows(0).Cells(frm.dgcPrecio_neto.Index)
                frm.ModificarPrecioNetoToolStripButton.PerformClick()
                ' 10.10 plus 21 % IVA is 12.221
                Assert.Equal({12.22D.ToString("0.00##")}, PointOfSaleTests.Celdas(frm.dgPrecios, "PRECIO_FINAL"))
            End Using
        Finally
            mVariablesGlobales.DECIMALES_CANTIDAD = decimales
        End Try
    End Sub
End Class
