' Drives the program's real screens and listings against a database prepared for each test by
' PointOfSaleTests.Estacion, checking that columns joined or computed from the data layer's SQL
' and typed DataSets reach the grids, files and reports. Each test inserts its rows with Ejecutar,
' whose statements use @R for the company register, or with the data layer's own INSERT inside
' EnTransaccion. It then shows a form, presses its buttons and reads grid cells through Celdas.
' Modal dialogs are answered by handlers stored in cajero.Acciones under the form's name, and
' cajero.Mensajes and cajero.Vistos record the message boxes and forms that appeared. Shared
' settings in mDB, oConfiguracionLocalEmpresa and mVariablesGlobales are why the class joins the
' serial "mDB" collection.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' The columns, types and defaults that the screens and listings read from the data layer's SQL
' members and the program's typed DataSets, on a database created by frmBase_datos_crear on the
' SQL Server stand-in: each test enters its rows and goes through the screen or listing that reads
' them, as a user would; modal screens and message boxes are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class DataMembersColumnsTests
    Implements IDisposable

    ''' <summary>
    ''' A new Cajero is made for every test, so handlers and recorded messages never carry over
    ''' between tests.
    ''' </summary>
    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        ' The local number is set before Estacion prepares the station, and MDI is switched off so
        ' each screen opens as its own top-level form.
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTCOL", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        ' the database's creation asked and told
        cajero.Mensajes.Clear()
        cajero.Vistos.Clear()
    End Sub

    ''' <summary>
    ''' The licence date is put back to the minimum after each test, since the screens may have
    ''' changed it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>
    ''' The statements run one by one, in order. A later one may refer to rows an earlier one
    ''' inserted.
    ''' </summary>
    Private Shared Sub Ejecutar(ParamArray ordenes() As String)
        For Each orden In ordenes
            PointOfSaleTests.Ejecutar(orden)
        Next
    End Sub

    ''' <summary>A date as the screens' date boxes take it in the station's culture.</summary>
    Private Shared Function Fecha(d As Date) As String
        ' The date boxes parse in the current culture. A short-date pattern starting with M gets
        ' two-digit month first, and any other pattern gets day first.
        Return d.ToString(If(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.StartsWith("M"), "MM/dd/yyyy", "dd/MM/yyyy"))
    End Function

    Private Shared Function Celdas(dg As DataGridView, columna As DataGridViewColumn) As String()
        ' Returns one formatted string per grid row for the given column, with a Nothing
        ' FormattedValue turned into "". Whole arrays can then be compared with Assert.Equal.
        Return dg.Rows.Cast(Of DataGridViewRow)().Select(Function(r) If(r.Cells(columna.Index).FormattedValue, "").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Vendedores_muestra_el_perfil_de_venta_de_cada_uno()
        ' BETO has no sales profile. He must still be listed, with an empty profile, rather than
        ' dropped by the join that finds ANA's MAYORISTA.
        Ejecutar("INSERT INTO TABLA_PERFILES_VENTAS (REGISTRO_CUIT, REGISTRO, DESCRIPCION) VALUES (@R, 3, 'MAYORISTA')",
                 "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 1, 'ANA', 3, 1)",
                 "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, ACTIVO) VALUES (@R, 2, 'BETO', 1)")
        Using frm As New GALBERIX.frmArchivos_vendedores()
            frm.Show()
            Assert.Equal({"ANA", "BETO"}, Celdas(frm.dg, frm.dgcNombre))
            Assert.Equal({"MAYORISTA", ""}, Celdas(frm.dg, frm.dgcDescripcion_registro_perfil_ventas))
        End Using
    End Sub

    <Fact>
    Public Sub Ventas_canceladas_muestra_tipo_de_comprobante_vendedor_y_caja()
        ' The cancelled sale refers to seller 7 and till 1 by number only. The grid must turn
        ' those numbers into the names inserted here.
        Ejecutar("INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, ACTIVO) VALUES (@R, 7, 'CAJERO', 1)",
                 "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                 "INSERT INTO VENTAS_CANCELADAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, NUMERO1, TIPO_COMPROBANTE, NUMERO2, NUMERO_VENDEDOR, NUMERO_CAJA, NUMERO_CIERRE_CAJA, F_ALTA, USUARIO) VALUES (@R, 1, 1, 3, 1, 25, 7, 1, 1, '20260305', 'SUPERVISOR')")
        Using frm As New GALBERIX.frmHerramientas_ventas_canceladas()
            frm.Show()
            ' The expected text comes from oTIPOS_COMPROBANTE itself, so the test does not depend
            ' on the seeded description's wording.
            Assert.Equal({oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(1)}, Celdas(frm.dg, frm.dgcTipo_comprobante))
            Assert.Equal({"CAJERO"}, Celdas(frm.dg, frm.Column4))
            Assert.Equal({"CAJA 1"}, Celdas(frm.dg, frm.Column11))
        End Using
    End Sub

    ''' <summary>An item of family BEBIDAS, VAT 21 % for both kinds of customer, on price list 1.</summary>
    Private Shared Sub ItemDeFamilia(Optional precio_costo As String = "NULL")
        ' precio_costo is pasted into the SQL unquoted. The default "NULL" leaves the cost unset,
        ' while "0" gives a cost of zero. The item uses IVA type 2 for both kinds of customer and
        ' a price of 50 on list 1.
        Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 5, 'BEBIDAS')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CODIGO_FAMILIA, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PRECIO_COSTO, ITEM_VENTA, ACTIVO) " &
                 "VALUES (@R, 'GAS', 'GASEOSA', 7, 'UN', 5, 2, 2, 0, 0, 0, 0, " & precio_costo & ", 1, 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (@R, 'GAS', 1, 50, 1)")
    End Sub

    <Fact>
    Public Sub Items_de_venta_muestra_familia_iva_y_actualizacion_y_su_listado_escribe_el_Excel()
        ItemDeFamilia()
        Using frm As New GALBERIX.frmArchivos_items_venta()
            frm.Show()
            Assert.Equal({"BEBIDAS"}, Celdas(frm.dg, frm.dgcDescripcion_rubro))
            Assert.Equal({oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(2)}, Celdas(frm.dg, frm.dgcDescripcion_tipo_porcentaje_iva))
            Assert.Equal({oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(2)}, Celdas(frm.dg, frm.dgcPorcentaje_iva_cf))
            Assert.Equal({oTIPOS_ACTUALIZACION_PRECIOS_VENTA.SELECT_DESCRIPCION(CType(1, TiposActualizacionPrecioVentaENUM))}, Celdas(frm.dg, frm.Column13))
            ' the final consumer's rate is the same 21 %, so the final consumer's price is the final price
            Assert.Equal(Celdas(frm.dg, frm.dgcPrecio_final), Celdas(frm.dg, frm.dgcPrecio_final_cf))
            Assert.NotEqual("", Celdas(frm.dg, frm.dgcPrecio_final_cf)(0))
        End Using

        ' Listados > Ventas > Items de venta, Excel, saved where the user points the dialog.
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "items-" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' The save dialog is answered by typing this path, so the listing writes where the test
        ' will look for it.
        cajero.Acciones("DialogForm") = Sub(f) GuardarComo(f, archivo)
        Using frm As New GALBERIX.frmListados_archivos_items_venta()
            frm.Show()
            Try
                frm.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
        End Using
        ' Messages must be empty and the file present. On failure, the list of forms seen is
        ' printed.
        Assert.Empty(cajero.Mensajes)
        Assert.True(IO.File.Exists(archivo), String.Join(", ", cajero.Vistos))
    End Sub

    ''' <summary>Writes the file name in a save dialog and accepts it.</summary>
    Friend Shared Sub GuardarComo(f As Form, archivo As String)
        ' The file-name box is taken to be the first visible ComboBox with an editable drop-down.
        ' The button is matched by its text with & mnemonics removed, so both English and Spanish
        ' captions work. First throws if either is missing.
        Dim controles = Todos(f).ToList()
        controles.OfType(Of ComboBox)().First(Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = archivo
        controles.OfType(Of Button)().First(Function(b) {"Save", "Guardar", "Open", "OK"}.Contains(b.Text.Replace("&", ""))).PerformClick()
    End Sub

    ''' <summary>
    ''' Yields every control below c, depth first, each parent before its children. Controls nested
    ''' inside panels of a dialog are therefore found too.
    ''' </summary>
    Private Shared Iterator Function Todos(c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n In Todos(h)
                Yield n
            Next
        Next
    End Function

    <Fact>
    Public Sub Resumen_de_deuda_de_clientes_lista_al_cliente_de_un_vale_de_compra()
        ' Customer 10 is saved on a current account with a limit of 5000.
        EnTransaccion(Sub(trs) oTABLA_CLIENTES.INSERT(trs, 10, "CLIENTE 10", 1, 1, 80, "20123456786", "", "", "", "", "", "POSADAS", "3300", 14, "", 1, "", "", "", 1, 0D, 0D, False,
                                                      CByte(TiposCuentaCorrienteENUM.LIMITE), 5000D, "", "", Nothing))
        ' The voucher is 300, unpaid and not cancelled. Its customer alone must make the customer
        ' appear in the debt summary.
        Ejecutar("INSERT INTO VALES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, SERIE, NUMERO, NUMERO_CLIENTE, IMPORTE, IMPORTE_PAGADO, ANULADO, F_ALTA) VALUES (@R, 1, '20260305', 'A', 1, 10, 300, 0, 0, '20260305')")
        Using frm As New GALBERIX.frmListados_movimientos_ventas_resumen_deuda()
            frm.Show()
            ' Sub-items 1 and 2 hold the customer's number and name, joined here for one
            ' comparison.
            Assert.Equal({"10 CLIENTE 10"}, frm.lvClientes.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(2).Text).ToArray())
        End Using
        Assert.Empty(cajero.Mensajes)
    End Sub

    ''' <summary>
    ''' Same pattern as the database tests: commit on success, roll back by closing the connection
    ''' on an exception.
    ''' </summary>
    Private Shared Sub EnTransaccion(accion As Action(Of SqlTransaction))
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs = cn.BeginTransaction()
            accion(trs)
            trs.Commit()
        End Using
    End Sub

    ''' <summary>Supplier 20's invoice A 0001-00000045 of March 2026, 121.00 with 21.00 of VAT, on current account.</summary>
    Private Shared Sub FacturaDeProveedor()
        ' The supplier's IVA condition 1 is what the IVA book shows as RI. CONDICION_VENTA 2 is
        ' the invoice's sale condition, and the summary above names it current account.
        Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO) VALUES (@R, 20, 'PROVEEDOR 20', 1, 80, '30712345671')",
                 "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, " &
                 "IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL, DESCRIPCION, F_ALTA) VALUES (@R, 1, '20260310', '20260310', 1, 'A', 1, 45, 1, 20, 1, 80, '30712345671', 'PROVEEDOR 20', 2, 100, 21, 21, 121, 'COMPRA', '20260310')")
    End Sub

    <Fact>
    Public Sub Libro_IVA_compras_de_un_mes_muestra_la_factura_con_sus_abreviaturas()
        FacturaDeProveedor()
        Using frm As New GALBERIX.frmListadosMovimientosComprasLibroIVA()
            frm.Show()
            frm.txtPeriodo.Text = "03/2026"
            frm.PantallaToolStripButton.PerformClick()
            ' The book's rows are read from the grid's DataTable, so the checks look at column
            ' values rather than at the formatting.
            Dim libro = CType(frm.dg.DataSource, DataTable)
            Assert.Equal(1, libro.Rows.Count)
            Assert.Equal(oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(1), libro.Rows(0)("DESCRIPCION_CORTA_TIPO_COMPROBANTE"))
            Assert.Equal("RI", libro.Rows(0)("DESCRIPCION_CORTA_CONDICION_IVA"))
            Assert.Equal(121D, CDec(libro.Rows(0)("MONTO_TOTAL")))
        End Using
        Assert.Empty(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub Resumen_de_cuenta_de_proveedores_suma_sus_facturas_sin_adelantos()
        FacturaDeProveedor()
        Using frm As New GALBERIX.frmListados_movimientos_compras_resumen_cuenta()
            frm.Show()
            frm.txtNumero_proveedor.Text = "20"
            frm.txtFecha_desde.Text = Fecha(New Date(2026, 3, 1))
            frm.txtFecha_hasta.Text = Fecha(New Date(2026, 3, 31))
            frm.CalculosToolStripButton.PerformClick()
            Assert.Empty(cajero.Mensajes)
            ' Expected amounts go through the screen's own format pattern, so the group and
            ' decimal separators match the culture.
            Assert.Equal(Format(121D, "###,###,##0.00"), frm.txtImporte_debe.Text)
            Assert.Equal(Format(0D, "###,###,##0.00"), frm.txtImporte_adelantos.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Mayores_de_tesoreria_muestra_las_cuentas_marcadas()
        Ejecutar("INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO, ARQUEA_SALDO, TIPO_MONEDA) VALUES (@R, 1, 'CAJA', 1, 1, 1)")
        Dim cuentas As String() = Nothing
        ' The result screen opens modally. The handler copies the DESCRIPCION of each row from dg1
        ' and closes the screen, so PerformClick returns and the array can be checked.
        cajero.Acciones("frmListados_movimientos_tesoreria_mayor_pantalla") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_tesoreria_mayor_pantalla)
                cuentas = CType(pantalla.dg1.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("DESCRIPCION").ToString).ToArray()
                pantalla.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_tesoreria_mayor()
            frm.Show()
            frm.txtFecha_desde.Text = Fecha(New Date(2026, 3, 1))
            frm.txtFecha_hasta.Text = Fecha(New Date(2026, 3, 31))
            ' the account as the screen lists it for the dates, checked by the user
            Dim cuenta = frm.lv.Items.Add("")
            cuenta.SubItems.Add("1")
            cuenta.SubItems.Add("CAJA")
            cuenta.Checked = True
            ' Only checked accounts reach the result screen, which is why the item is marked
            ' before printing.
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        Assert.Contains("CAJA", cuentas)
    End Sub

    <Fact>
    Public Sub Transacciones_de_tesoreria_sin_numero_de_comprobante_lo_muestran_vacio()
        Ejecutar("INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)")
        ' Integer.MinValue is passed for both voucher numbers. The grid must show them as empty
        ' cells, not as that number.
        EnTransaccion(Sub(trs) oTRANSACCIONES_TESORERIA.INSERT(trs, Date.Today, "INGRESO", "", "", Integer.MinValue, Integer.MinValue, 0, 0, 80, "", "", "APORTE", 500D, 0D, CShort(TiposMonedaENUM.PESOS), 1D, 1, New DataSetASIENTOS_TESORERIA))
        Using frm As New GALBERIX.frmMovimientos_tesoreria_transacciones()
            frm.Show()
            Assert.Equal({"APORTE"}, Celdas(frm.dg, frm.dgcDescripcion))
            Assert.Equal({""}, Celdas(frm.dg, frm.dgcComprobante_numero1))
            Assert.Equal({""}, Celdas(frm.dg, frm.dgcComprobante_numero2))
        End Using
    End Sub

    <Fact>
    Public Sub Borrador_del_cierre_de_caja_sin_movimientos_llega_a_su_visor()
        Ejecutar("INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)")
        Using frm As New GALBERIX.frmMovimientos_tesoreria_cierres_caja_cajeros()
            ' The till number must be set before Show, for the screen to load its movements for
            ' till 1.
            frm.PRAMETRO_NUMERO_CAJA = 1
            frm.Show()
            frm.BorradorToolStripMenuItem.PerformClick()
        End Using
        ' With no movements, the draft must still reach its viewer.
        Assert.Contains("frmMovimientos_tesoreria_cierres_caja3_viewer", cajero.Vistos)
        ' the question whether to print the draft, and nothing else
        Assert.Single(cajero.Mensajes)
    End Sub

    <Fact>
    Public Sub RG3685_escribe_los_duplicados_de_una_factura_del_periodo()
        Dim registro As Integer
        EnTransaccion(Sub(trs)
                          ' The named arguments set only the amounts, currency and version. The
                          ' positional ones give an A invoice, 3-11, to customer 10.
                          registro = oVENTAS_FACTURAS.INSERT(trs, 1, 1, New Date(2026, 3, 5), CShort(TiposComprobanteENUM.FacturaA), "A", 3, 11, 11, 10, 1, 80, "20123456786", "CLIENTE 10", "", "", "", "", "POSADAS", "3300", 14, "",
                                                             1, 1, importe_gravado:=100D, importe_iva:=21D, importe_total:=121D, importe_contado:=121D, importe_pagado:=121D,
                                                             tipo_moneda:=CInt(TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test")
                      End Sub)
        ' The item line is inserted with the register the INSERT returned, so it belongs to that
        ' invoice: 2 × 50 gravado plus 21 of IVA, matching the header's 121.
        Ejecutar("INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, CANTIDAD, PRECIO_NETO, IMPORTE_BONIFICACION, TIPO_PORCENTAJE_IVA, PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_IVA, IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, IMPORTE_TOTAL) " &
                 "VALUES (@R, 1, " & registro & ", 1, 'GAS', 'GASEOSA', 7, 2, 50, 0, 2, 21, 100, 0, 0, 21, 0, 121)")
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "rg3685-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Using frm As New GALBERIX.frmListados_regimen_almacenamiento_registracion_RG3685_2()
            ' The period is set before Show, and the output folder after it.
            frm.parametro_periodo = "03/2026"
            frm.Show()
            frm.txtCarpeta.Text = carpeta
            frm.cmdGenerar.PerformClick()
            ' The list entry reports the invoice's day with a count of 1. The messages are shown
            ' if it is missing.
            Assert.True(frm.lstArchivos.Items.Contains("05/03/2026: 1 comprobantes"), String.Join(" | ", cajero.Mensajes))
        End Using
        ' Single throws unless exactly one detail file was written for that day. The file then
        ' holds one line, for the one item.
        Dim detalle = IO.Directory.GetFiles(carpeta, "DuplicadoDetalle_*_20260305.txt").Single()
        Assert.Single(IO.File.ReadAllLines(detalle))
    End Sub

    <Fact>
    Public Sub Actualizacion_de_precios_sube_una_familia_y_pasa_el_item_sin_costo()
        ' GAS gets a cost of 0 and JUG a cost of 40, so the recalculation meets one item whose
        ' margin cannot be computed and one whose margin can.
        ItemDeFamilia("0")
        Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CODIGO_FAMILIA, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PRECIO_COSTO, ITEM_VENTA, ACTIVO) " &
                 "VALUES (@R, 'JUG', 'JUGO', 'UN', 5, 2, 2, 0, 0, 0, 0, 40, 1, 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (@R, 'JUG', 1, 60, 1)")
        ' the items of family 5, then 10 % more on the final price of all of them
        cajero.Acciones("frmBuscar_items_venta_con_precio1") =
            Sub(f)
                Dim buscar = CType(f, GALBERIX.frmBuscar_items_venta_con_precio1)
                buscar.txtCodigo_familia.Text = "5"
                buscar.cmdAceptar.PerformClick()
            End Sub
        cajero.Acciones("frmArchivos_ventas_actualizacion_precios_recalculo_general") =
            Sub(f)
                Dim recalculo = CType(f, GALBERIX.frmArchivos_ventas_actualizacion_precios_recalculo_general)
                recalculo.txtPorcentaje.Text = "10"
                recalculo.cmdAceptar.PerformClick()
            End Sub
        Using frm As New GALBERIX.frmArchivos_ventas_actualizacion_precios()
            frm.Show()
            frm.BuscarParametrosDeItemToolStripMenuItem.PerformClick()
            For Each fila As DataGridViewRow In frm.dg.Rows
                fila.Selected = True
            Next
            frm.RecalculoIncrementoPorcentualToolStripMenuItem.PerformClick()
            ' The codes come from the grid, so a duplicate code would make ToDictionary throw.
            Dim margen = frm.dg.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) r.Cells(frm.dgcCodigo.Index).Value.ToString, Function(r) r.Cells(frm.dgcPorcentaje_margen.Index).Value.ToString)
            ' With a cost of 0 the margin shows ERR! instead of failing the whole increment.
            Assert.Equal("ERR!", margen("GAS"))
            ' 60 net at 21 % is 72.60 final; 10 % more is 79.86 final, 66.00 net: 65 % over the cost of 40
            Assert.Equal(Format(65D, "###,###,##0.00"), margen("JUG"))
        End Using
        ' what the increment reports, and nothing else
        Assert.Single(cajero.Mensajes, Function(m) m.Contains("Incremento"))
        ' With the earlier assertion, the increment's report must be the one and only message.
        Assert.Single(cajero.Mensajes)
    End Sub

    ''' <summary>
    ''' Order 9-1 of today to a final consumer saved on its screen: two sodas scanned, F10; orders are
    ''' kept on the central database, which for this station is its own.
    ''' </summary>
    Private Sub PedidoEscaneado()
        ' Scanning is switched on for the company, and BLANCOS is chosen as its activity. Point of
        ' sale 9 must exist before the order screen can number the order.
        ItemDeFamilia()
        oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
        oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS
        Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)")
        ' The program reads this process id, so it is set to the running test's own.
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        cajero.Acciones("frmBuscar_tipo_actividad") = Sub(f) PointOfSaleTests.Tecla(f, Keys.F12)
        ' The central database is pointed at the same server and database as the local one.
        oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
        Using frm As New GALBERIX.frmMovimientos_ventas_pedidos_grabar()
            frm.PARAMETRO_PUNTO_VENTA = 9
            frm.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
            ' Mono's grid opens its empty new row through the binding source, and the scan's move
            ' to the added line then saves that empty row; Windows leaves it to the user.
            frm.dg.AllowUserToAddRows = False
            frm.Show()
            frm.opCliente_eventual.Checked = True
            frm.txtNombre.Text = "CONSUMIDOR FINAL"
            ' Each combo is chosen by its bound value through Elegir, rather than by its position
            ' in the list.
            Elegir(frm.txtTipo_documento, 99)
            Elegir(frm.txtTipo_condicion_iva, TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
            Elegir(frm.txtCondicion_venta, TiposCondicionVentaENUM.CONTADO)
            Elegir(frm.txtCodigo_lista_precios, 1)
            ' "*2" comes first and "'GAS" second. The saved order has a single GAS line of
            ' quantity 2, so the first entry sets the quantity for the scan that follows.
            For Each entrada In {"*2", "'GAS"}
                frm.txtEscaner.Text = entrada
                PointOfSaleTests.Tecla(frm.txtEscaner, Keys.Enter)
            Next
            ' F10 saves the order. CANCELADO false means it was saved, and the messages explain
            ' any failure.
            PointOfSaleTests.Tecla(frm.txtEscaner, Keys.F10)
            Assert.False(frm.CANCELADO, String.Join(" | ", cajero.Mensajes))
        End Using
    End Sub

    <Fact>
    Public Sub Pedido_de_venta_escaneado_se_graba_con_sus_items()
        PedidoEscaneado()
        ' Exactly one line, with quantity 2, shows that the scan did not also save an empty row.
        Dim renglones = PointOfSaleTests.Leer("SELECT CODIGO, CANTIDAD FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @R")
        Assert.Equal(1, renglones.Rows.Count)
        Assert.Equal("GAS", renglones.Rows(0)("CODIGO"))
        Assert.Equal(2D, CDec(renglones.Rows(0)("CANTIDAD")))
    End Sub

    <Fact>
    Public Sub Pedido_modificado_desde_su_lista_queda_elegido()
        PedidoEscaneado()
        ' Messages from saving the order are cleared, so only those of the change remain.
        cajero.Mensajes.Clear()
        Dim grabado As Boolean
        ' Modifying reopens the order screen modally. The handler picks the document type again,
        ' saves, records whether the save went through, and hides the screen so the list
        ' continues.
        cajero.Acciones("frmMovimientos_ventas_pedidos_grabar") =
            Sub(f)
                Dim pedido = CType(f, GALBERIX.frmMovimientos_ventas_pedidos_grabar)
                ' Mono's combo boxes match a SelectedValue only of the very type of their column, so the
                ' document type the screen reads back (SMALLINT) is picked here as it shows.
                Elegir(pedido.txtTipo_documento, 99)
                pedido.cmdGrabar.PerformClick()
                grabado = Not pedido.CANCELADO
                If f.Visible Then f.Hide()
            End Sub
        Using lista As New GALBERIX.frmMovimientos_ventas_pedidos()
            lista.Show()
            Assert.Equal(1, lista.dg.Rows.Count)
            ' The current cell decides which order Modificar opens.
            lista.dg.CurrentCell = lista.dg.Rows(0).Cells(lista.dgcRegistro.Index)
            lista.ModificarToolStripButton1.PerformClick()
            Assert.True(grabado, String.Join(" | ", cajero.Vistos))
            ' the order read again in place of the one shown, and the list on it (local 1, register 1)
            Assert.Equal(1, lista.dg.Rows.Count)
            Assert.Equal("0011", CType(CType(lista.dg.DataSource, BindingSource).Current, DataRowView)("CLAVE_UNICA"))
        End Using
    End Sub

    ''' <summary>Selects the entry of a bound list whose value is the one given.</summary>
    Private Shared Sub Elegir(combo As ComboBox, valor As Integer)
        ' Each entry is selected in turn and its SelectedValue converted with CInt, so SMALLINT,
        ' TINYINT and INT columns all match an Integer. Entries whose value is Nothing or DBNull
        ' are passed over. When no entry matches, including an empty list, an ArgumentException
        ' names the combo, and the last entry is left selected.
        For i = 0 To combo.Items.Count - 1
            combo.SelectedIndex = i
            If combo.SelectedValue IsNot Nothing AndAlso combo.SelectedValue IsNot DBNull.Value AndAlso CInt(combo.SelectedValue) = valor Then Exit Sub
        Next
        Throw New ArgumentException(combo.Name & " has no " & valor)
    End Sub

    ''' <summary>Internal voucher 1001 9-1 of today to a final consumer, 302.50 in cash.</summary>
    Private Shared Sub ComprobanteInterno()
        ' 250 gravado at 21 % gives 52.5 of IVA, for a total of 302.5 paid in cash.
        EnTransaccion(Sub(trs) oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(TiposComprobanteENUM._1001_COMPROBANTE_INTERNO_COMPRAS_SIMPLIFICADAS), "X", 9, 1, 1, Integer.MinValue, 5, 99, "", "CONSUMIDOR FINAL", "", "", "", "", "POSADAS", "3300", 14, "",
                                                       1, 1, importe_gravado:=250D, importe_iva:=52.5D, importe_total:=302.5D, importe_contado:=302.5D, importe_pagado:=302.5D,
                                                       tipo_moneda:=CInt(TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test"))
    End Sub

    <Fact>
    Public Sub Comprobante_interno_se_imprime_desde_facturacion_con_su_codigo_de_barras()
        ComprobanteInterno()
        ' The 1001-voucher flag is global, so it is reset in Finally for later tests even when the
        ' test fails.
        mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = True
        oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_X = TiposFormatoImpresionFacturasX.Crystal_NORMAL_A4
        Dim visto As String = Nothing
        ' The print dialog is accepted by its button, matched by English or Spanish captions.
        cajero.Acciones("DialogForm") = Sub(f) Todos(f).OfType(Of Button)().First(Function(b) {"Print", "Imprimir", "OK", "Aceptar"}.Contains(b.Text.Replace("&", ""))).PerformClick()
        cajero.Acciones("frmReportesViewer") =
            Sub(f)
                ' The viewer's first child control's text is kept for the assertion below, and the
                ' viewer is closed so printing returns.
                visto = CType(f, GALBERIX.frmReportesViewer).crv.Controls(0).Text
                f.Close()
            End Sub
        Try
            Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
                frm.Show()
                Assert.Equal(1, frm.dg.Rows.Count)
                frm.dg.CurrentCell = frm.dg.Rows(0).Cells(frm.dgcRegistro.Index)
                frm.ImprimirToolStripButton.PerformClick()
            End Using
        Finally
            mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = False
        End Try
        Assert.Empty(cajero.Mensajes)
        Assert.NotNull(visto)
        ' the copies the voucher prints (the third only with triplicates), each with the bar code columns
        Assert.Contains("COPIAS_VENTAS_FACTURAS (2 filas)" & vbLf & "codigo_barra_mas_digito;codigo_barra_codificado;", visto)
    End Sub

    <Fact>
    Public Sub Factura_manual_grabada_queda_elegida_en_facturacion()
        ComprobanteInterno()
        Ejecutar("INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                 "INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                 "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)")
        ' Leaving the activity unchosen makes the activity dialog appear, and it is answered with
        ' F12 like the other search dialogs listed.
        oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.Seleccione
        GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
        mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = True
        For Each dialogo In {"frmBuscar_tipo_actividad", "frmBuscar_listas_precios", "frmBuscar_tipo_control_entrega_factura", "frmBuscar_numero_cajas"}
            cajero.Acciones(dialogo) = Sub(f) PointOfSaleTests.Tecla(f, Keys.F12)
        Next
        cajero.Acciones("frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante") = Sub(f) CType(f, GALBERIX.frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante).TipoCToolStripButton1.PerformClick()
        ' invoice C 9-7 of today to a final consumer, nothing to pay
        cajero.Acciones("frmMovimientos_ventas_facturas_manual_C") =
            Sub(f)
                Dim c = CType(f, GALBERIX.frmMovimientos_ventas_facturas_manual_C)
                ' Each field is filled as a user would before Grabar. The screen is closed only if
                ' saving left it open.
                Elegir(c.txtTipo_comprobante, 1)
                Elegir(c.txtTipo_regimen, TiposRegimenFacturacionENUM.Preimpreso)
                c.txtFecha.Text = Fecha(Date.Today)
                c.txtNumero1.Text = "9"
                c.txtNumero2.Text = "7"
                c.opClienteEventual.Checked = True
                c.txtNombre.Text = "CONSUMIDOR FINAL"
                Elegir(c.txtTipo_documento, 99)
                Elegir(c.txtTipo_condicion_iva, TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
                Elegir(c.txtCodigo_provincia, 914)
                Elegir(c.txtCondicion_venta, TiposCondicionVentaENUM.CONTADO)
                Elegir(c.txtConcepto, 1)
                c.cmdGrabar.PerformClick()
                If c.Visible Then c.Close()
            End Sub
        Try
            Using frm As New GALBERIX.frmMovimientos_ventas_facturacion()
                frm.Show()
                frm.ManualToolStripButton1.PerformClick()
                ' The new invoice is read straight from the database. On failure the forms seen
                ' and the messages are shown.
                Dim nuevo = PointOfSaleTests.Leer("SELECT REGISTRO FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @R AND TIPO_COMPROBANTE = 1 AND NUMERO2 = 7")
                Assert.True(1 = nuevo.Rows.Count, String.Join(" | ", cajero.Vistos.Concat(cajero.Mensajes)))
                ' The grid holds the internal voucher and the new invoice, and its current row
                ' must be the one just saved.
                Assert.Equal(2, frm.dg.Rows.Count)
                Assert.Equal(CInt(nuevo.Rows(0)("REGISTRO")), CInt(frm.dg.CurrentRow.Cells(frm.dgcRegistro.Index).Value))
            End Using
        Finally
            mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001 = False
        End Try
    End Sub

    <Fact>
    Public Sub Facturas_por_punto_de_venta_cierran_con_su_fila_de_total()
        EnTransaccion(Sub(trs) oVENTAS_FACTURAS.INSERT(trs, 1, 1, Date.Today, CShort(TiposComprobanteENUM.FacturaB), "B", 9, 1, 1, Integer.MinValue, 5, 99, "", "CONSUMIDOR FINAL", "", "", "", "", "POSADAS", "3300", 14, "",
                                                       1, 1, importe_gravado:=250D, importe_iva:=52.5D, importe_total:=302.5D, importe_contado:=302.5D, importe_pagado:=302.5D,
                                                       tipo_moneda:=CInt(TiposMonedaENUM.PESOS), cotizacion_moneda:=1D, version:="test"))
        Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 9, 1, 1)")
        Dim filas As String() = Nothing
        cajero.Acciones("frmListados_movimientos_ventas_facturas_pantalla_por_punto_venta") =
            Sub(f)
                Dim pantalla = CType(f, GALBERIX.frmListados_movimientos_ventas_facturas_pantalla_por_punto_venta)
                ' Each result row becomes NUMERO1=SUM_TOTAL, with two decimals in the invariant
                ' culture, so the text does not depend on the station.
                filas = pantalla.dg1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CType(r.DataBoundItem, DataRowView)("NUMERO1").ToString & "=" & CDec(CType(r.DataBoundItem, DataRowView)("SUM_TOTAL")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).ToArray()
                f.Close()
            End Sub
        Using frm As New GALBERIX.frmListados_movimientos_ventas_facturas()
            frm.Show()
            frm.txtFecha_desde.Text = Fecha(Date.Today)
            frm.txtFecha_hasta.Text = Fecha(Date.Today)
            frm.tc.SelectedTab = frm.TabPagePuntoVenta
            ' The point-of-sale list must hold point 9, inserted above, before the listing is
            ' asked for.
            Assert.Equal(1, frm.lvPuntos_de_venta.Items.Count)
            frm.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Empty(cajero.Mensajes)
        ' the summary closes with its TOTAL row (the stand-in leaves out the point of sale's own row:
        ' it compares the padded '00009' with the number 9 as text, where SQL Server converts it)
        Assert.Equal("TOTAL", filas.Last().Split("="c)(0))
    End Sub

End Class
