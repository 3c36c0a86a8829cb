Imports Fenix_Datos_GT
Imports Xunit

' Herramientas > BrimeRex > Establecer recargo de 5%, the save of a purchase voucher A or B/C whose cost
' destination fails, and the weighbridge tickets of a purchase credit note, each through its screen on
' a station made by PointOfSaleTests.Estacion; dialogs are answered by PointOfSaleTests.Cajero.
<Collection("mDB")>
Public Class PurchaseAndToolsFindsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTPT", cajero)
        cajero.Mensajes.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    ''' <summary>The tool, confirmed, gives a client with no account type the 5% and the current account.</summary>
    <Fact>
    Public Sub Establecer_recargo_habilita_la_cuenta_corriente()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 1, 'CLIENTE UNO')")
        Using menu As New GALBERIX.frmMenu()
            menu.Show()
            menu.HerramientasBrimeRexEstablecerRecargoCilentesToolStripMenuItem7.PerformClick()
            menu.Close()
        End Using
        Dim cliente = PointOfSaleTests.Leer("SELECT PORCENTAJE_RECARGO_CTACTE, TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @R").Rows(0)
        Assert.Equal(5D, CDec(cliente(0)))
        Assert.Equal(CInt(mTiposGeneral.TiposCuentaCorrienteENUM.LIMITE), CInt(If(cliente(1) Is DBNull.Value, 0, cliente(1))))
    End Sub

    ''' <summary>
    ''' A new invoice C for freight sent to cost centre 10 fails on its cost destination (that table is
    ''' gone) and rolls back; saved again with the destination skipped, the invoice is inserted.
    ''' </summary>
    <Fact>
    Public Sub Factura_CB_que_no_graba_el_destino_de_costo_se_inserta_al_reintentar()
        Using factura As New GALBERIX.frmMovimientos_compras_facturas_CB()
            Grabar_dos_veces(factura, 6, mTiposGeneral.TiposComprobanteENUM.FACTURA_C, factura.AgregarConceptoGastoToolStripButton1)
        End Using
    End Sub

    ''' <summary>The same for an invoice A of a registered responsible supplier, with no CAE.</summary>
    <Fact>
    Public Sub Factura_A_que_no_graba_el_destino_de_costo_se_inserta_al_reintentar()
        cajero.Acciones("frmMovimientos_ventas_facturas_manual_dialogo_CAE") = Sub(f) CType(f, GALBERIX.frmMovimientos_ventas_facturas_manual_dialogo_CAE).cmdGrabar.PerformClick()
        Using factura As New GALBERIX.frmMovimientos_compras_facturas_A()
            Grabar_dos_veces(factura, 1, mTiposGeneral.TiposComprobanteENUM.FACTURA_A, factura.AgregarItemGastosToolStripButton1)
        End Using
    End Sub

    ''' <summary>A control of the screen by its name, late bound.</summary>
    Private Shared Function Campo(f As Control, nombre As String) As Object
        Return f.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>
    ''' Invoice 3-123 of supplier 1 (IVA condition <paramref name="condicionIva"/>) for freight of 100,
    ''' saved with cost centre 10, which fails, then again with the destination skipped.
    ''' </summary>
    Private Sub Grabar_dos_veces(factura As Object, condicionIva As Integer, tipo As Short, agregar As ToolStripButton)
        PointOfSaleTests.Ejecutar(
            "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NUMERO_INSCIIBB, CODIGO_PROVINCIA, CONDICION_VENTA) VALUES (@R, 1, 'FLETES DEL SUR', " & condicionIva & ", 1, '20111111112', '', 914, 1)",
            "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA) VALUES (@R, 'FLETE', 'FLETES', 'UN', 2)",
            "INSERT INTO TABLA_CENTROS_COSTO (REGISTRO, REGISTRO_CUIT, CODIGO, DESCRIPCION, IMPUTABLE) VALUES (1, @R, '10', 'PLANTA', 1)",
            "UPDATE TABLA_CUITS SET HABILITA_REGISTRO_COSTOS = 1, SOLICITAR_DESTINO_COSTO_FACTURA_COMPRA = 1 WHERE REGISTRO = @R",
            "DROP TABLE ASIENTOS_COSTOS_DESTINOS")
        cajero.Acciones(factura.GetType().Name & "_item_gasto") =
            Sub(f)
                Campo(f, "txtCodigo").Text = "FLETE"
                CodeKeysTests.Salir(Campo(f, "txtCodigo"))
                Campo(f, "txtPrecio").Text = "100"
                Campo(f, "cmdAceptar").PerformClick()
            End Sub
        ' Centre 10 the first time; skipped on the retry.
        Dim destinos As New Queue(Of String)({"10", ""})
        cajero.Acciones("frmMovimientos_remitos_destino_grabar") =
            Sub(f)
                Dim destino = CType(f, GALBERIX.frmMovimientos_remitos_destino_grabar)
                destino.txtCodigo_centro_costos.Text = destinos.Dequeue()
                If destino.txtCodigo_centro_costos.Text = "" Then destino.cmdIgnorar.PerformClick() Else destino.cmdAceptar.PerformClick()
            End Sub
        factura.PARAMETRO_REGISTRO = 0
        factura.PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.FACTURA
        factura.Show()
        Campo(factura, "txtTipo_comprobante").SelectedValue = tipo
        Campo(factura, "txtFecha").Text = Format(Today, "dd/MM/yyyy")
        Campo(factura, "txtFecha_contable").Text = Format(Today, "dd/MM/yyyy")
        Campo(factura, "txtNumero1").Text = "0003"
        Campo(factura, "txtNumero2").Text = "00000123"
        Campo(factura, "opProveedor_registrado").Checked = True
        Campo(factura, "txtNumero_proveedor").Text = "1"
        CodeKeysTests.Salir(Campo(factura, "txtNumero_proveedor"))
        agregar.PerformClick()
        factura.Enabled = True
        Assert.ThrowsAny(Of Exception)(Sub() Campo(factura, "cmdGrabar").PerformClick())
        factura.Enabled = True
        Campo(factura, "cmdGrabar").PerformClick()
        Assert.Equal(1, PointOfSaleTests.Leer("SELECT REGISTRO FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @R AND NUMERO1 = 3 AND NUMERO2 = 123").Rows.Count)
        Assert.Empty(destinos)
    End Sub

    ''' <summary>
    ''' Credit note B (sign -1) for 2000 kg of green leaf with ticket 3-77 of 500 kg: after the ticket is
    ''' taken off, the reloaded line shows its quantity as the screen showed it on opening.
    ''' </summary>
    <Fact>
    Public Sub Tiques_de_una_nota_de_credito_recarga_el_renglon_con_el_signo()
        PointOfSaleTests.Ejecutar(
            "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR) VALUES (@R, 1, CAST(GETDATE() AS DATE), 11, 'B', 1, 45, 20)",
            "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD, CANTIDAD_REMITIDO, CANTIDAD_ANULADO) VALUES (@R, 1, 1, 1, 'HV', 'HOJA VERDE', 'KG', -2000, 0, 0)",
            "INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, NUMERO_PROVEEDOR, PESO_NETO2, PESO_FACTURADO) VALUES (@R, 1, CAST(GETDATE() AS DATE), 3, 77, 20, 500, 500)",
            "INSERT INTO COMPRAS_FACTURAS_TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_TIQUE_BASCULA, IMPORTE, PESO) VALUES (@R, 1, 1, 1, 0, -500)")
        Using imputacion As New GALBERIX.frmMovimientos_compras_facturas_imputacion_tiques_bascula()
            imputacion.PARAMETRO_REGISTRO = 1
            imputacion.Show()
            Dim alAbrir = PointOfSaleTests.Celdas(imputacion.dgITEMS, imputacion.dgcCantidad)
            imputacion.dgTIQUES_BASCULA.CurrentCell = imputacion.dgTIQUES_BASCULA.Rows(0).Cells(imputacion.dgc2Registro.Index)
            imputacion.BorrarToolStripButton.PerformClick()
            Assert.Equal(0, imputacion.dgTIQUES_BASCULA.Rows.Count)
            ' the reloaded line is imported at the end (Mono's grid leaves the old row beside it)
            Assert.Equal(alAbrir(0), PointOfSaleTests.Celdas(imputacion.dgITEMS, imputacion.dgcCantidad).Last())
        End Using
    End Sub

End Class
