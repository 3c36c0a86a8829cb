Imports Fenix_Datos_GT
Imports Xunit
Imports ZenlaNix

' Sales screens on a database created by frmBase_datos_crear on the SQL Server stand-in, driven as
' a user would through PointOfSaleTests.Cajero: the customer's statement mailed with its PDF, an
' item of list 1 in a manual invoice C at its list price, and the price update saved after "+ %"
' on an item without cost, after a net price over a differential, and with nothing loaded. Then the
' sales-by-VAT-rate drill-down, which shows the documents of the chosen rate's item.
<Collection("mDB")>
Public Class SlipsSalesScreensTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSLS", cajero)
        oConfiguracionLocal.INTERFAZ_MDI = False
        cajero.Mensajes.Clear()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 1, 'LISTA NORMAL')",
                                  "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, 5, 'BEBIDAS')")
        For Each item In {"'1001', 'SIN COSTO', 0, 50", "'1002', 'CON COSTO', 40, 60"}
            Dim v = item.Split(","c)
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CODIGO_FAMILIA, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, PRECIO_COSTO, ITEM_VENTA, ACTIVO) " &
                                      "VALUES (@R, " & v(0) & ", " & v(1) & ", 7, 'UN', 5, 2, 2, 0, 0, 0, 0, " & v(2) & ", 1, 1)",
                                      "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (@R, " & v(0) & ", 1, " & v(3) & ", 1)")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Resumen_de_cuenta_llega_al_mail_del_cliente_con_su_PDF()
        ' The company's SMTP port is a SMALLINT, so the listener takes a free port below 32768.
        Dim servidor As AlsaTroTests.ServidorSmtp = Nothing
        Dim puerto = 20000 + New Random().Next(10000)
        Do While servidor Is Nothing
            Try
                servidor = New AlsaTroTests.ServidorSmtp(puerto)
            Catch ex As Net.Sockets.SocketException
                puerto += 1
            End Try
        Loop
        PointOfSaleTests.Ejecutar("UPDATE TABLA_CUITS SET FE_MAIL_SMTP_MAIL = 'empresa@example.com', FE_MAIL_SMTP_USER_NAME = 'empresa', FE_MAIL_SMTP_PASSWORD = 'clave', FE_MAIL_SMTP_HOST = '127.0.0.1', FE_MAIL_SMTP_PORT = " & servidor.Puerto & ", FE_MAIL_SMTP_ENABLE_SSL = 0, MAIL_ESTUDIO_CONTABLE = 'estudio@example.com' WHERE REGISTRO = @R",
                                  "INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, MAIL) VALUES (@R, 10, 'CLIENTE SA', 1, 'cliente@example.com')")
        cajero.Acciones("frmMail") = Sub(f) CType(f, AlsaTro.frmMail).cmdEnviar.PerformClick()
        Using frm As New GALBERIX.frmListados_movimientos_ventas_resumen_cuenta()
            frm.Show()
            frm.txtNumero_cliente.Text = "10"
            frm.EnviarMailToolStripLabel1.PerformClick()
        End Using
        servidor.Esperar()
        Assert.Equal({"<cliente@example.com>"}, servidor.Destinatarios)
        Assert.Contains("RESUMEN DE CUENTA.PDF", servidor.Datos)
    End Sub

    <Fact>
    Public Sub Factura_manual_C_trae_el_item_a_su_precio_de_lista()
        cajero.Acciones("frmMovimientos_ventas_facturas_items_C") =
            Sub(f)
                Dim item = CType(f, GALBERIX.frmMovimientos_ventas_facturas_items_C)
                item.txtCodigo.Text = "1002"
                GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item.txtCodigo, {EventArgs.Empty})
                item.cmdAceptar.PerformClick()
                If item.Visible Then item.cmdCancelar.PerformClick()
            End Sub
        Using factura As New GALBERIX.frmMovimientos_ventas_facturas_manual_C()
            factura.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
            factura.Show()
            factura.opClienteEventual.Checked = True
            factura.AgregarToolStripButton1.PerformClick()
            Assert.Equal({Format(60, mVariablesGlobales.FORMATO_PRECIO)}, PointOfSaleTests.Celdas(factura.dg, factura.dgcPrecio))
        End Using
    End Sub

    <Fact>
    Public Sub Actualizacion_de_precios_graba_tras_subir_un_item_sin_costo()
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
            frm.GrabarToolStripButton1.PerformClick()
            ' the increment's report, then "Los registros han sido grabados." (Mono draws a message box's text itself: its caption is what shows)
            Assert.Equal(2, cajero.Mensajes.Count)
            Assert.EndsWith("ATENCION", cajero.Mensajes(1))
            Assert.Equal("ERR!", frm.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(frm.dgcCodigo.Index).Value.ToString = "1001").Cells(frm.dgcPorcentaje_margen.Index).Value.ToString)
        End Using
        ' 50 and 60 net at 21 % are 60.50 and 72.60 final; 10 % more is 66.55 and 79.86 final, 55 and 66 net
        Dim precios = PointOfSaleTests.Leer("SELECT CODIGO, PRECIO FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @R ORDER BY CODIGO")
        Assert.Equal({55D, 66D}, precios.Rows.Cast(Of DataRow)().Select(Function(r) Math.Round(CDec(r("PRECIO")), 2)).ToArray())
    End Sub

    <Fact>
    Public Sub Actualizacion_de_precios_graba_la_utilidad_del_precio_neto_segun_su_diferencial()
        PointOfSaleTests.Ejecutar("UPDATE TABLA_ITEMS_VENTA_PRECIOS SET PORCENTAJE_DIFERENCIAL = 10 WHERE REGISTRO_CUIT = @R AND CODIGO = '1002'")
        cajero.Acciones("frmBuscar_items_venta_con_precio1") =
            Sub(f)
                Dim buscar = CType(f, GALBERIX.frmBuscar_items_venta_con_precio1)
                buscar.txtCodigo_familia.Text = "5"
                buscar.cmdAceptar.PerformClick()
            End Sub
        Using frm As New GALBERIX.frmArchivos_ventas_actualizacion_precios()
            frm.Show()
            frm.BuscarParametrosDeItemToolStripMenuItem.PerformClick()
            Dim fila = frm.dg.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(frm.dgcCodigo.Index).Value.ToString = "1002")
            frm.dg.CurrentCell = fila.Cells(frm.dgcPrecio_neto.Index)
            frm.dg.BeginEdit(True)
            frm.dg.EditingControl.Text = "66"
            frm.dg.CommitEdit(DataGridViewDataErrorContexts.Commit)
            frm.dg.CurrentCell = fila.Cells(frm.dgcCodigo.Index)
            frm.GrabarToolStripButton1.PerformClick()
        End Using
        ' 66 net over a cost of 40 with a differential of 10 %: 66 / 1.10 = 60, 50 % over the cost
        Dim utilidad = PointOfSaleTests.Leer("SELECT PORCENTAJE_UTILIDADES FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @R AND CODIGO = '1002'")
        Assert.Equal(50D, Math.Round(CDec(utilidad.Rows(0)(0)), 2))
    End Sub

    <Fact>
    Public Sub Actualizacion_de_precios_graba_sin_items_en_pantalla()
        Using frm As New GALBERIX.frmArchivos_ventas_actualizacion_precios()
            frm.Show()
            frm.GrabarToolStripButton1.PerformClick()
        End Using
        ' "Los registros han sido grabados." (Mono draws a message box's text itself: its caption is what shows)
        Assert.EndsWith("ATENCION", cajero.Mensajes.Single())
    End Sub

    <Fact>
    Public Sub Ventas_por_porcentaje_de_IVA_muestran_los_comprobantes_del_item_de_la_tasa_elegida()
        ' Lines as the calling screen's query gives them: rate 1 sold item A on documents 11 and 12; rate 2 sold
        ' item A on 21 and item B on 22.
        PointOfSaleTests.Ejecutar("CREATE TABLE VENTAS_POR_IVA (T INT, CODIGO NVARCHAR(20), FECHA DATETIME, NUMERO2 INT)",
                                  "INSERT INTO VENTAS_POR_IVA VALUES (1, 'A', '20260305', 11), (1, 'A', '20260306', 12), (2, 'A', '20260405', 21), (2, 'B', '20260406', 22)")
        Using f As New GALBERIX.frmListados_movimientos_ventas_por_porcentaje_iva With {.lv = ReportsTests.Marcados("1", "2"), .PARAMETRO_SQL_SUBCONSULTA =
            "SELECT T AS TIPO_PORCENTAJE_IVA, 'TASA ' + LTRIM(STR(T)) AS DESCRIPCION_TIPO_PORCENTAJE_IVA, CODIGO, 'ITEM ' + CODIGO AS DESCRIPCION_ITEM_VENTA, 'UN' AS UNIDAD_MEDIDA_ITEMS, " &
            "1.00 AS CANTIDAD, 100.00 AS IMPORTE_NETO, 21.00 AS IMPORTE_IVA, 0.00 AS IMPORTE_IMPUESTOS, FECHA, 1 AS NUMERO1, 1 AS TIPO_COMPROBANTE, NUMERO2 FROM VENTAS_POR_IVA"}
            f.Show()
            ' the first item of the first rate is entered on opening, and its documents show
            Assert.Equal("11;12", ReportsTests.Comprobantes(f.dg3))
            ' entering the second rate shows that rate's documents of its first item
            f.dg1.CurrentCell = f.dg1.Rows(1).Cells(0)
            Assert.Equal("21", ReportsTests.Comprobantes(f.dg3))
        End Using
    End Sub

End Class
