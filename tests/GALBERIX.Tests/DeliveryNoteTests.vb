Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' A delivery note (remito X) on a branch database of the SQL Server stand-in, through the program's
' own screens: frmPV_Menu's "Remito" opens the delivery notes explorer, whose "Nuevo" asks the
' type, opens frmMovimientos_ventas_remitos_grabar for a walk-in (eventual) customer, adds an item through
' the item search and frmMovimientos_ventas_remitos_grabar_items, and saves. The note is then read
' back through the data layer and reopened in the same screen.
<Collection("mDB")>
Public Class DeliveryNoteTests
    Implements IDisposable

    ''' <summary>Picks the first row of a search screen (its grid dg) and accepts it.</summary>
    Private Shared Sub PrimeraFila(f As Form)
        Dim dg = f.Controls.Find("dg", True).OfType(Of DataGridView)().First()
        dg.CurrentCell = dg.Rows(0).Cells(dg.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
        CType(f.Controls.Find("cmdAceptar", True)(0), Button).PerformClick()
    End Sub

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub Un_remito_X_a_un_cliente_se_graba_con_sus_items_y_se_lee_de_vuelta()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTRX", cajero)
            ' The branch's tables as the master-file screens leave them: the delivery notes' point
            ' of sale, the user's salesperson, a warehouse and an item.
            For Each orden In {
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 4, 1, 1)",
                "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 7, 'VENDEDOR', 'SUPERVISOR', 1, 1)",
                "INSERT INTO TABLA_ALMACENES (REGISTRO_CUIT, NUMERO, DESCRIPCION) VALUES (@R, 1, 'DEPOSITO')",
                "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_UNIDAD_MEDIDA, STOCK_POR_LOTE, ACTIVO, ITEM_VENTA, ITEM_PRODUCCION, ITEM_MATERIA_PRIMA, BULTO, ITEM_DEPARTAMENTO) VALUES (@R, 'YER', 'YERBA MATE 1 KG', 'UN', 1, 0, 1, 1, 1, 1, 0, 1)"}
                PointOfSaleTests.Ejecutar(orden)
            Next
            oConfiguracionLocal.INTERFAZ_MDI = True
            oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_X = 4
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = TiposFormaEmisionRemitosENUM.MANUAL

            ' The user: remito X to a walk-in customer, three units of the item, sent from warehouse 1.
            cajero.Acciones("frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta") =
                Sub(f)
                    Dim tipo = CType(f, GALBERIX.frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta)
                    tipo.txtTipo_remito_venta.SelectedValue = CShort(TiposRemitoVentaENUM.X)
                    tipo.cmdAceptar.PerformClick()
                End Sub
            cajero.Acciones("frmMovimientos_ventas_remitos_grabar") =
                Sub(f)
                    Dim remito = CType(f, GALBERIX.frmMovimientos_ventas_remitos_grabar)
                    remito.txtTipo_destinatario.SelectedValue = CShort(TiposDestinatarioRemitosVentaENUM.CLIENTE)
                    remito.opCliente_eventual.Checked = True
                    remito.txtNombre.Text = "ALMACEN DON PEDRO"
                    remito.txtTipo_documento.SelectedValue = CShort(TiposDocumentoENUM.DNI)
                    remito.txtNumero_documento.Text = "20111222"
                    remito.txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
                    remito.txtCondicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CONTADO)
                    remito.txtCodigo_provincia.SelectedValue = CShort(914)
                    remito.txtCalle.Text = "SAN MARTIN"
                    remito.txtLocalidad.Text = "POSADAS"
                    remito.AgregarToolStripButton.PerformClick()
                    ' Mono leaves a form disabled when the dialog it opened ends by Hide.
                    remito.Enabled = True
                    remito.cmdGrabar.PerformClick()
                End Sub
            ' A manual pad: the user writes the note's date and number (12/12 reads the same in either day/month order).
            cajero.Acciones("frmMovimientos_ventas_remitos_grabar_dialogo_numero") =
                Sub(f)
                    Dim numero = CType(f, GALBERIX.frmMovimientos_ventas_remitos_grabar_dialogo_numero)
                    numero.txtFecha.Text = "12/12/" & Date.Today.Year
                    numero.txtLetra.Text = "X"
                    numero.txtNumero1.Text = "00004"
                    numero.txtNumero2.Text = "00000001"
                    numero.cmdAceptar.PerformClick()
                End Sub
            ' The company asks each note's invoicing control (0): the note is to be invoiced. The
            ' search brings the program's window back by the process id Main keeps.
            GALBERIX.Module1.GLOBAL_CURRENT_PROCESS_ID = Process.GetCurrentProcess().Id
            cajero.Acciones("frmBuscar_tipo_control_facturacion_remito") =
                Sub(f)
                    Dim dg = f.Controls.Find("dg", True).OfType(Of DataGridView)().First()
                    dg.CurrentCell = dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("dgcTipo").Value) = TiposControlFacturacionRemitoENUM.A_FACTURAR).Cells("dgcTipo")
                    CType(f.Controls.Find("cmdAceptar", True)(0), Button).PerformClick()
                End Sub
            cajero.Acciones("frmBuscar_items_venta_sin_precio") = AddressOf PrimeraFila
            cajero.Acciones("frmBuscar_numero_almacen") = AddressOf PrimeraFila
            cajero.Acciones("frmMovimientos_ventas_remitos_grabar_items") =
                Sub(f)
                    Dim item = CType(f, GALBERIX.frmMovimientos_ventas_remitos_grabar_items)
                    item.txtCantidad.Text = "3"
                    item.cmdAceptar.PerformClick()
                End Sub

            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.RemitoToolStripMenuItem2.PerformClick()
                Dim explorador = menu.MdiChildren.OfType(Of GALBERIX.frmMovimientos_ventas_remitos)().Single()
                cajero.Mensajes.Clear()
                explorador.NuevoFEToolStripButton1.PerformClick()
                Assert.Contains("frmMovimientos_ventas_remitos_grabar_items", cajero.Vistos)
                Assert.Equal(1, explorador.dg.Rows.Count)
                explorador.Close()
                menu.Close()
            End Using

            ' The note, as the data layer reads it.
            Dim registro As Integer = oVENTAS_REMITOS.SELECT_REGISTRO("X", 4, 1)
            Assert.True(registro > 0)
            Assert.Equal("ALMACEN DON PEDRO", oVENTAS_REMITOS.SELECT_NOMBRE(1, registro))
            Assert.Equal(7, oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(1, registro))
            Assert.Equal(1, oVENTAS_REMITOS.SELECT_NUMERO_ALMACEN(1, registro))
            Assert.Equal("YER", oVENTAS_REMITOS_ITEMS.SELECT_CODIGO(1, registro, 1))
            Dim items = PointOfSaleTests.Leer("SELECT CODIGO, DESCRIPCION, CANTIDAD FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @R AND NUMERO_LOCAL = 1 AND REGISTRO = @P0", registro)
            Assert.Equal(1, items.Rows.Count)
            Assert.Equal("YERBA MATE 1 KG", items.Rows(0)("DESCRIPCION").ToString)
            Assert.Equal(3D, CDec(items.Rows(0)("CANTIDAD")))

            ' Reopened in its screen, as the explorer's Modificar does.
            Using remito As New GALBERIX.frmMovimientos_ventas_remitos_grabar()
                remito.PARAMETRO_NUMERO_LOCAL = 1
                remito.PARAMETRO_REGISTRO = registro
                remito.Show()
                Assert.Equal("20111222", remito.txtNumero_documento.Text)
                Assert.Equal("ALMACEN DON PEDRO", remito.txtNombre.Text)
                Assert.Equal({"YER"}, remito.dg.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(remito.dgcCodigo.Index).Value.ToString).ToArray())
                Assert.Equal(3D, CDec(remito.dg.Rows(0).Cells(remito.dgcCantidad.Index).Value))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A branch station with invoice A 3-11 (local 1, register 1) whose line 1 invoices line 1 of a
    ''' delivery note of local 2, register 1, X 4-22 (GASEOSA); local 1 holds its own note with the
    ''' same register, X 4-21 (YERBA). The central database is the station's own.
    ''' </summary>
    Private Shared Sub Factura_con_remito_de_otro_local(cajero As PointOfSaleTests.Cajero)
        PointOfSaleTests.Estacion("GTRF", cajero)
        Dim fecha = "'" & Date.Today.ToString("yyyyMMdd") & "'"
        For Each orden In {
            "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, ITEM_VENTA, ACTIVO) VALUES (@R, 'GAS', 'GASEOSA', 7, 'UN', 1, 1)",
            "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, FECHA, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE) VALUES (@R, 1, 1, " & CShort(TiposComprobanteENUM.FacturaA) & ", " & fecha & ", 'A', 3, 11, 10)",
            "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_REMITIDO, CANTIDAD_ANULADO) VALUES (@R, 1, 1, 1, 'GAS', 'GASEOSA', 7, 'UN', 2, 2, 0)",
            "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 1, 1, " & fecha & ", 'X', 4, 21, 10, 1, 0)",
            "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_FACTURADO, CANTIDAD_RECHAZADO) VALUES (@R, 1, 1, 1, 'YER', 'YERBA', 'UN', 5, 0, 0)",
            "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, LETRA, NUMERO1, NUMERO2, NUMERO_CLIENTE, TIPO_CONTROL_FACTURACION, ANULADO) VALUES (@R, 2, 1, " & fecha & ", 'X', 4, 22, 10, 1, 0)",
            "INSERT INTO VENTAS_REMITOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_FACTURADO, CANTIDAD_RECHAZADO) VALUES (@R, 2, 1, 1, 'GAS', 'GASEOSA', 'UN', 2, 2, 0)",
            "INSERT INTO VENTAS_FACTURAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO, CANTIDAD) VALUES (@R, 1, 1, 1, 2, 1, 1, 2)"}
            PointOfSaleTests.Ejecutar(orden)
        Next
        oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, oConfiguracionLocal.NOMBRE_BASE_DATOS)
    End Sub

    <Fact>
    Public Sub Los_remitos_de_una_factura_muestran_el_remito_de_su_local()
        Using cajero As New PointOfSaleTests.Cajero()
            Factura_con_remito_de_otro_local(cajero)
            Using dialogo As New GALBERIX.frmMovimientos_ventas_facturas_dialogo_factura_remitos()
                dialogo.PARAMETRO_NUMERO_LOCAL = 1
                dialogo.PARAMETRO_REGISTRO = 1
                dialogo.Show()
                Assert.Equal(1, dialogo.dg.Rows.Count)
                Assert.Equal(22, CInt(dialogo.dg.Rows(0).Cells(dialogo.dgcNumero2.Index).Value))
                Assert.Equal("GAS", dialogo.dg.Rows(0).Cells(dialogo.dgcCodigo.Index).Value.ToString)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Un_remito_que_no_se_pudo_desimputar_de_la_factura_sigue_en_la_lista()
        Using cajero As New PointOfSaleTests.Cajero()
            Factura_con_remito_de_otro_local(cajero)
            Using imputacion As New GALBERIX.frmMovimientos_ventas_facturas_imputacion_remitos()
                imputacion.PARAMETRO_NUMERO_LOCAL = 1
                imputacion.PARAMETRO_REGISTRO = 1
                imputacion.Show()
                imputacion.dg1.CurrentCell = imputacion.dg1.Rows(0).Cells(imputacion.dgcCodigo.Index)
                Assert.Equal(1, imputacion.dg2.Rows.Count)
                imputacion.dg2.CurrentCell = imputacion.dg2.Rows(0).Cells(imputacion.dgcNumero2.Index)
                ' The central server goes away before the user deletes the link.
                oDBCentral.ParametrosConexionBaseDatosCentral(oConfiguracionLocal.SERVIDOR_SQLSERVER, oConfiguracionLocal.INSTANCIA_SQLSERVER, oConfiguracionLocal.LOGIN_NAME_SQLSERVER, oConfiguracionLocal.PASSWORD_SQLSERVER, "GTNOEXISTE")
                cajero.Mensajes.Clear()
                imputacion.BorrarToolStripButton.PerformClick()
                Assert.Equal(1, imputacion.dg2.Rows.Count)
                Assert.DoesNotContain(cajero.Mensajes, Function(m) m.Contains("borrado"))
            End Using
            Assert.Equal(1, PointOfSaleTests.Leer("SELECT * FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = @R").Rows.Count)
            oDBCentral.ParametrosConexionBaseDatosCentral("", "", "", "", "")
        End Using
    End Sub

End Class
