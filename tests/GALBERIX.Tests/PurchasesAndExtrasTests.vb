' Purchase orders and receptions, the code tables of a new database, conciliation states, the yerba mate ticket
' listings, the iTegra file, quotes, the material requirements plan and three listings, each on a database made by
' frmBase_datos_crear against the SQL Server stand-in (127.0.0.1:1433), driven through the program's screens under
' Xvfb; the dialogs the program shows are answered by Respondedor as a user would.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading
Imports Fenix_Datos_GT
Imports Xunit

<Collection("mDB")>
Public Class PurchasesAndExtrasTests
    Implements IDisposable

    Private ReadOnly cultura As CultureInfo = Thread.CurrentThread.CurrentCulture

    ''' <summary>A new database made by the program's own form, with company 1 and the user SUPERVISOR.</summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
        Dim nombre = "GT_COMPRAS2_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), nombre)
        IO.Directory.CreateDirectory(carpeta)
        ZenlaNix.oConfiguracionPATHs.Init()
        ZenlaNix.oConfiguracionPATHs.PATH_ACTUAL = carpeta
        ZenlaNix.oConfiguracionLocal.Init()
        Using respondedor As New Respondedor(), crear As New GALBERIX.frmBase_datos_crear()
            crear.Show()
            crear.txtFolder.Text = carpeta
            crear.txtNombreServidor.Text = "127.0.0.1"
            crear.txtNombreInstancia.Text = ""
            crear.txtLogin_name.Text = "sa"
            crear.txtPassword.Text = "gt"
            crear.txtNombre_base_datos.Text = nombre
            crear.txtNumero_local.Value = 0
            crear.cmdIniciar.PerformClick()
            Assert.False(crear.cancelado, String.Join(" | ", respondedor.Mensajes))
        End Using
        mDB.ParametrosConexionBaseDatos("127.0.0.1", "", "sa", "gt", nombre)
        mDB.REGISTRO_CUIT = 1
        mDB.P_NUMERO_LOCAL = 0
        mDB.USUARIO = "SUPERVISOR"
        ZenlaNix.oConfiguracionLocalEmpresa.Init(1)
        Ejecutar("INSERT INTO TABLA_CUITS (REGISTRO, CUIT, NOMBRE) VALUES (1, '30-71234567-1', 'YERBATERA DE PRUEBA SA')",
                 "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, CODIGO_PROVINCIA) VALUES (1, 40, 'TRANSPORTES DEL SUR', " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", '20111111112', 1, 14)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    Private Shared Sub Ejecutar(ParamArray sentencias As String())
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            For Each sql As String In sentencias
                Using cmd As New SqlCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Leer(sql As String) As Object
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Answers the modal dialogs while a step runs: message boxes are noted and accepted; a dialog the test hands
    ''' an answer for is answered by it (once each time it is seen).
    ''' </summary>
    Private Class Respondedor
        Implements IDisposable
        Public ReadOnly Mensajes As New List(Of String)
        Public ReadOnly Respuestas As New Dictionary(Of Type, Action(Of Form))
        Private ReadOnly atendidos As New HashSet(Of Form)
        Private WithEvents Reloj As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Visible OrElse Not f.Modal Then Continue For
                If f.GetType().Name.Contains("MessageBox") Then
                    ' Mono's message box draws its text itself, from a private field.
                    Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    Mensajes.Add(If(texto Is Nothing, "", CStr(texto.GetValue(f))))
                    f.DialogResult = DialogResult.OK
                ElseIf Not Respuestas.ContainsKey(f.GetType()) Then
                    ' any other dialog (an error the program did not expect) is noted and closed
                    Mensajes.Add(f.GetType().Name & ": " & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                    f.Close()
                ElseIf atendidos.Add(f) Then
                    ' Mono leaves a dialog disabled after a dialog opened from it is hidden; Windows enables it again
                    f.Enabled = True
                    Dim responder = Respuestas(f.GetType())
                    f.BeginInvoke(New Action(Sub() responder(f)))
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Movimientos > Compras > Órdenes de compra > Nuevo: an order to supplier 40 for 3 of G01 and 2 of G02, each
    ''' to cost centre 0, is saved with its lines and their destinations (a table a new database now has).
    ''' </summary>
    <Fact>
    Public Sub OrdenDeCompra_NuevaEnUnaBaseNueva_SeGrabaConSusRenglonesYDestinos()
        Using respondedor As New Respondedor(), orden As New GALBERIX.frmMovimientos_ordenes_compra_grabar()
            respondedor.Respuestas(GetType(GALBERIX.frmMovimientos_compras_ordenes_compra_grabar_destinos)) =
                Sub(f)
                    Dim destinos = CType(f, GALBERIX.frmMovimientos_compras_ordenes_compra_grabar_destinos)
                    Dim renglon As Short = 0
                    For Each linea In {("G01", "FLETE", 3D), ("G02", "PEAJE", 2D)}
                        renglon += 1S
                        Dim fila = destinos.DATASET_REGISTROS.ITEMS_DESTINOS.NewITEMS_DESTINOSRow
                        fila.RENGLON = renglon : fila.CODIGO = linea.Item1 : fila.DESCRIPCION = linea.Item2 : fila.UNIDAD_MEDIDA = "UN"
                        fila.CANTIDAD = linea.Item3 : fila.CODIGO_CENTRO_COSTO = 0 : fila.DESCRIPCION_CENTRO_COSTO = ""
                        destinos.DATASET_REGISTROS.ITEMS_DESTINOS.AddITEMS_DESTINOSRow(fila)
                    Next
                    destinos.cmdAceptar.PerformClick()
                End Sub
            orden.Show()
            orden.txtNumero_proveedor.Text = "40"
            orden.ItemsToolStripButton.PerformClick()
            orden.Enabled = True
            orden.cmdAceptar.PerformClick()
            Assert.Equal("", String.Join(" | ", respondedor.Mensajes))
            Assert.False(orden.CANCELADO)
        End Using
        Assert.Equal("TRANSPORTES DEL SUR", CStr(Leer("SELECT NOMBRE FROM COMPRAS_ORDENES_COMPRA WHERE REGISTRO_CUIT = 1 AND REGISTRO = 1")))
        Assert.Equal(2, CInt(Leer("SELECT COUNT(*) FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = 1 AND REGISTRO = 1")))
        Assert.Equal(5D, CDec(Leer("SELECT SUM(CANTIDAD) FROM COMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS WHERE REGISTRO_CUIT = 1 AND REGISTRO = 1")))
    End Sub

    ''' <summary>
    ''' Supplier 40's order 900 has 3 of G01 and 1 of G02, order 901 2 of G01. Movimientos > Compras > Recepción de
    ''' compra takes all three order lines: saved, the lines count as delivered, and the next reception is offered
    ''' none of them.
    ''' </summary>
    <Fact>
    Public Sub Recepcion_QueImputaLasOrdenes_LasMarcaRecibidasYNoLasOfreceOtraVez()
        Dim hoy As String = Format(Date.Today, "yyyyMMdd")
        Ejecutar("INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (1, 'G01', 'FLETE', 'KM')",
                 "INSERT INTO TABLA_CONCEPTOS_GASTOS (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (1, 'G02', 'PEAJE', 'UN')",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, ANULADO) VALUES (1, 900, '" & hoy & "', 1, 77, 40, 0)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, ANULADO) VALUES (1, 901, '" & hoy & "', 1, 78, 40, 0)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD) VALUES (1, 900, 1, 2, 'G01', 'FLETE', 'KM', 3)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD) VALUES (1, 900, 2, 2, 'G02', 'PEAJE', 'UN', 1)",
                 "INSERT INTO COMPRAS_ORDENES_COMPRA_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, CANTIDAD) VALUES (1, 901, 1, 2, 'G01', 'FLETE', 'KM', 2)")

        Using respondedor As New Respondedor()
            respondedor.Respuestas(GetType(GALBERIX.frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra)) =
                Sub(f)
                    Dim imputar = CType(f, GALBERIX.frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra)
                    imputar.AgregarTodosToolStripButton.PerformClick()
                    imputar.Enabled = True
                    imputar.cmdAceptar.PerformClick()
                End Sub
            respondedor.Respuestas(GetType(GALBERIX.frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar)) =
                Sub(f)
                    Dim agregar = CType(f, GALBERIX.frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar)
                    agregar.MarcarTodosToolStripButton.PerformClick()
                    agregar.cmdAceptar.PerformClick()
                End Sub
            Using recepcion As New GALBERIX.frmMovimientos_compras_recepcion_grabar()
                recepcion.PARAMETRO_NUMERO_ALMACEN = 1
                recepcion.Show()
                recepcion.txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
                recepcion.txtLetra.Text = "R"
                recepcion.txtNumero1.Text = "2"
                recepcion.txtNumero2.Text = "345"
                recepcion.txtTipo_comprobante.SelectedIndex = 0
                recepcion.txtNumero_proveedor.Text = "40"
                recepcion.ImputarOrdenesCompraToolStripButton1.PerformClick()
                Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("serán marcados como recibidos"))
                recepcion.Enabled = True
                recepcion.cmdGrabar.PerformClick()
                Assert.False(recepcion.CANCELADO)
            End Using
            Assert.Equal(3, CInt(Leer("SELECT COUNT(*) FROM COMPRAS_RECEPCION_ORDENES_COMPRA WHERE REGISTRO_CUIT = 1")))
            Assert.Equal(0D, CDec(Leer("SELECT SUM(CANTIDAD - CANTIDAD_REMITIDO) FROM COMPRAS_ORDENES_COMPRA_ITEMS WHERE REGISTRO_CUIT = 1")))

            ' the next reception of the supplier finds nothing left to receive
            respondedor.Mensajes.Clear()
            respondedor.Respuestas.Remove(GetType(GALBERIX.frmMovimientos_compras_recepcion_imputar_ordenes_compra_agregar))
            Using otra As New GALBERIX.frmMovimientos_compras_recepcion_grabar()
                otra.Show()
                otra.txtNumero_proveedor.Text = "40"
                otra.ImputarOrdenesCompraToolStripButton1.PerformClick()
            End Using
            Assert.Contains(respondedor.Mensajes, Function(m) m.Contains("No se encontraron ordenes de compra sin remitir"))
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Compras > Recepción de compra > Cantidad facturada: 2 of the 5 accepted FLETE of reception 1,
    ''' invoiced on A 0003-00000120, are saved, and the line keeps its invoice and its remark.
    ''' </summary>
    <Fact>
    Public Sub ControlDeFacturacion_CantidadFacturada_SeGrabaYConservaLaFactura()
        Ejecutar("INSERT INTO COMPRAS_RECEPCION (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, ANULADO) VALUES (1, 1, 1, '20240105', 2, 345, 40, 0)",
                 "INSERT INTO COMPRAS_RECEPCION_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD_ACEPTADO, LETRA_FACTURA, NUMERO1_FACTURA, NUMERO2_FACTURA, OBSERVACIONES) VALUES (1, 1, 1, 'G01', 'FLETE', 5, 'A', 3, 120, 'PARCIAL')")
        Using respondedor As New Respondedor(), control As New GALBERIX.frmMovimientos_compras_recepcion_control_facturacion()
            control.PARAMETRO_REGISTRO = 1
            control.Show()
            Dim fila = CType(control.dg.Rows(0).DataBoundItem, DataRowView)
            fila("CANTIDAD_FACTURADO") = 2D
            fila.EndEdit()
            control.cmdGrabar.PerformClick()
            Assert.Equal("El registro ha sido grabado.", String.Join(" | ", respondedor.Mensajes))
        End Using
        Assert.Equal(2D, CDec(Leer("SELECT CANTIDAD_FACTURADO FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = 1 AND REGISTRO = 1 AND RENGLON = 1")))
        Assert.Equal("A 3-120 PARCIAL", CStr(Leer("SELECT LETRA_FACTURA + ' ' + CAST(NUMERO1_FACTURA AS NVARCHAR(10)) + '-' + CAST(NUMERO2_FACTURA AS NVARCHAR(10)) + ' ' + OBSERVACIONES FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = 1 AND REGISTRO = 1 AND RENGLON = 1")))
    End Sub

    ''' <summary>
    ''' The same screen, when the server refuses the update (a constraint the test adds, then drops): the save throws,
    ''' and a second Grabar still writes the 2 invoiced rather than reporting no changes.
    ''' </summary>
    <Fact>
    Public Sub ControlDeFacturacion_GrabarQueFalla_SeReintentaConLaCantidadPendiente()
        Ejecutar("INSERT INTO COMPRAS_RECEPCION (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, ANULADO) VALUES (1, 1, 1, '20240105', 2, 345, 40, 0)",
                 "INSERT INTO COMPRAS_RECEPCION_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, CODIGO, DESCRIPCION, CANTIDAD_ACEPTADO, LETRA_FACTURA, OBSERVACIONES) VALUES (1, 1, 1, 'G01', 'FLETE', 5, '', '')",
                 "ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD CONSTRAINT CK_PRUEBA_FACTURADO CHECK (CANTIDAD_FACTURADO < 2)")
        Using respondedor As New Respondedor(), control As New GALBERIX.frmMovimientos_compras_recepcion_control_facturacion()
            control.PARAMETRO_REGISTRO = 1
            control.Show()
            Dim fila = CType(control.dg.Rows(0).DataBoundItem, DataRowView)
            fila("CANTIDAD_FACTURADO") = 2D
            fila.EndEdit()
            Assert.ThrowsAny(Of Exception)(Sub() control.cmdGrabar.PerformClick())
            Ejecutar("ALTER TABLE COMPRAS_RECEPCION_ITEMS DROP CONSTRAINT CK_PRUEBA_FACTURADO")
            control.cmdGrabar.PerformClick()
            Assert.Equal("El registro ha sido grabado.", String.Join(" | ", respondedor.Mensajes))
        End Using
        Assert.Equal(2D, CDec(Leer("SELECT CANTIDAD_FACTURADO FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = 1 AND REGISTRO = 1 AND RENGLON = 1")))
    End Sub

    ''' <summary>
    ''' A new database has the bank list, so the cheque received on Asientos de tesorería offers Banco de la Nación
    ''' by its code; the raw-material price kinds and the purchase settlement's voucher type (68, with the tax
    ''' authority's code the settlement and the F404 file read) are there too.
    ''' </summary>
    <Fact>
    Public Sub BaseNueva_OfreceLosBancosParaUnChequeYTieneLosTiposDePrecioYLaLiquidacion()
        Using cheque As New GALBERIX.frmMovimientos_valores_ingresos_cheque_tercero()
            cheque.Show()
            Application.DoEvents()
            cheque.txtCodigo_banco.SelectedValue = 11
            Assert.Equal("BANCO DE LA NACION ARGENTINA", cheque.txtCodigo_banco.Text)
        End Using
        Assert.Equal("AL CIERRE", CStr(Leer("SELECT DESCRIPCION FROM TIPOS_PRECIO_MATERIA_PRIMA WHERE TIPO = " & CByte(eTipoPrecioTiqueBascula.AL_CIERRE))))
        Assert.Equal(68S, oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(68))
        Assert.Equal("A", oTIPOS_COMPROBANTE.SELECT_LETRA(68))
    End Sub

    ''' <summary>
    ''' A bank credit entered on Asientos de tesorería (pending, as the entry screen writes it) shows under
    ''' "Falta conciliar" in Conciliación bancaria; marked "Conciliado" it shows under "Conciliados" only.
    ''' </summary>
    <Fact>
    Public Sub ConciliacionBancaria_UnDepositoPendiente_SeConcilia()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim trs As SqlTransaction = cn.BeginTransaction()
            oSEGURIDAD_PERMISOS.UPDATE(trs, oSEGURIDAD_GRUPOS.GRUPO_SUPERVISORES, "GESTION", "MOVIMIENTOS", "CONCILIACION BANCARIA", True, True, True, True, True)
            trs.Commit()
        End Using
        Dim hoy As String = Format(Date.Today, "yyyyMMdd")
        Ejecutar("INSERT INTO TABLA_CUENTAS_TESORERIA (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 5, 'BANCO MACRO CTA CTE')",
                 "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, NOMBRE, ANULADO) VALUES (1, 0, 1, '" & hoy & "', 1, 'DEPOSITO', 0)",
                 "INSERT INTO ASIENTOS_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, TIPO_MEDIO_PAGO, CODIGO_CUENTA, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, ESTADO_CONCILIACION) VALUES (1, 0, 1, 1, " &
                 CInt(mTiposGeneral.TiposMedioPagoENUM.CREDITO_BANCARIO) & ", 5, 'DEPOSITO EN EFECTIVO', 1500, 0, " & CInt(mTiposGeneral.ESTADOS_CONCILIACIONENUM.PENDIENTE_DE_CONCILIAR) & ")")
        Using respondedor As New Respondedor(), pantalla As New GALBERIX.frmMovimientos_tesoreria_conciliacion_banco()
            pantalla.Show()
            pantalla.txtFecha_desde.Text = Format(Date.Today, "dd/MM/yyyy")
            pantalla.txtFecha_hasta.Text = Format(Date.Today, "dd/MM/yyyy")
            pantalla.txtCodigo_cuenta.SelectedValue = 5S
            pantalla.chkFalta_conciliar.Checked = True
            pantalla.chkConciliados.Checked = False
            pantalla.PantallaToolStripButton.PerformClick()
            Assert.Equal(1, pantalla.lv.Items.Count)
            Assert.Equal("DEPOSITO EN EFECTIVO", pantalla.lv.Items(0).SubItems(3).Text)
            pantalla.lv.Items(0).Checked = True
            pantalla.EstadoConciliadoToolStripButton2.PerformClick()
            Assert.Empty(respondedor.Mensajes)

            pantalla.PantallaToolStripButton.PerformClick()
            Assert.Equal(0, pantalla.lv.Items.Count)
            pantalla.chkFalta_conciliar.Checked = False
            pantalla.chkConciliados.Checked = True
            pantalla.PantallaToolStripButton.PerformClick()
            Assert.Equal(1, pantalla.lv.Items.Count)
            Assert.Equal("√", pantalla.lv.Items(0).SubItems(1).Text)
        End Using
    End Sub

    ''' <summary>Supplier 40's two tickets and farm 7's one, as the weighbridge writes them (0.30 a kilo).</summary>
    Private Shared Sub TiquesDeBascula()
        Ejecutar("INSERT INTO TABLA_CHACRAS (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (1, 7, 'LOTE ESTE')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA) VALUES (1, '0-100', 'HOJA VERDE', 'KG')")
        Dim hoy As String = Format(Date.Today, "yyyyMMdd")
        For Each t In {(1, 501, CByte(eTIQUES_BASCULA.PROVEEDOR), 40, 10000), (2, 502, CByte(eTIQUES_BASCULA.PROVEEDOR), 40, 5000), (3, 503, CByte(eTIQUES_BASCULA.CHACRAS), 7, 2000)}
            Ejecutar("INSERT INTO TIQUES_BASCULA (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO_BASCULA, NUMERO_TIQUE, TIPO_PRODUCTOR, NUMERO_PROVEEDOR, CODIGO_MATERIA_PRIMA, PESO_BRUTO, PESO_TARA, PESO_NETO, PESO_NETO2, TIPO_PRECIO, PRECIO_MATERIA_PRIMA, IMPORTE_TOTAL, ANULADO) VALUES (1, " &
                     t.Item1 & ", '" & hoy & "', 1, " & t.Item2 & ", " & t.Item3 & ", " & t.Item4 & ", '0-100', " & (t.Item5 + 1000) & ", 1000, " & t.Item5 & ", " & t.Item5 & ", " & CByte(eTipoPrecioTiqueBascula.AL_CIERRE) & ", 0.3, " & (t.Item5 * 0.3).ToString(CultureInfo.InvariantCulture) & ", 0)")
        Next
    End Sub

    ''' <summary>
    ''' Listados > Yerba mate > Tiques de báscula by producer: supplier 40 is listed with the 4500.00 of its two
    ''' tickets, the farm's ticket left out; the tickets not grouped open with all three rows.
    ''' </summary>
    <Fact>
    Public Sub TiquesDeBascula_PorProductorConSusImportes_YSinAgrupar()
        TiquesDeBascula()
        Dim ds As New GALBERIX.DataSetListados_movimientos_compras_tiques_bascula
        Dim fila = ds.PROVEEDORES.NewPROVEEDORESRow
        fila.NUMERO = 40 : fila.NOMBRE = "TRANSPORTES DEL SUR"
        ds.PROVEEDORES.AddPROVEEDORESRow(fila)
        Using listado As New GALBERIX.frmListados_movimientos_compras_tiques_bascula_proveedores()
            listado.ds = ds
            listado.SQL_TIQUES_BASCULA = oTIQUES_BASCULA.SQL
            listado.Show()
            Application.DoEvents()
            Assert.Equal(4500D, ds.PROVEEDORES(0).IMPORTE_TOTAL)
            Assert.Equal("TOTAL", ds.PROVEEDORES(1).NOMBRE)
            Assert.Equal(4500D, ds.PROVEEDORES(1).IMPORTE_TOTAL)
            Assert.Equal(2, listado.dg2.Rows.Count)
        End Using
        Using listado As New GALBERIX.frmListados_movimientos_compras_tiques_bascula_no_agrupado()
            listado.ds = New GALBERIX.DataSetListados_movimientos_compras_tiques_bascula
            listado.SQL_TIQUES_BASCULA = oTIQUES_BASCULA.SQL
            listado.Show()
            Application.DoEvents()
            Assert.Equal(3, listado.dg.Rows.Count)
            Assert.Equal("AL CIERRE", CStr(CType(listado.dg.DataSource, BindingSource).Cast(Of DataRowView)().First()("DESCRIPCION_TIPO_PRECIO")))
            Assert.Equal(Format(5100D, "###,###,##0.00"), listado.txtImporte_total.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Archivos > iTegra with no consumer price list set refuses before asking for a folder, and writes
    ''' nothing.
    ''' </summary>
    <Fact>
    Public Sub ITegra_SinListaDePreciosDeConsumidorFinal_RehusaAntesDeEscribir()
        Using respondedor As New Respondedor(), itegra As New GALBERIX.frmListados_archivos_generar_iTegra()
            itegra.Show()
            itegra.GenerarToolStripButton1.PerformClick()
            Assert.Equal(1, respondedor.Mensajes.Count)
            Assert.Contains("No se ha establecido el código de lista de precios", respondedor.Mensajes(0))
            Assert.Equal("", itegra.TextBox1.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Archivos > Qendra: a ticket description with a semicolon keeps the PLU line's ten fields, and the
    ''' summary counts the lines written (an item with no department is left out of the file).
    ''' </summary>
    <Fact>
    Public Sub Qendra_DescripcionConPuntoYComa_NoCorreLosCamposYCuentaLosPLUEscritos()
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-qendra-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Ejecutar("UPDATE TABLA_CUITS SET CODIGO_LISTA_PRECIOS_TIQUES = 1 WHERE REGISTRO = 1",
                 "INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 1, 'CONSUMIDOR FINAL')",
                 "INSERT INTO TABLA_DEPARTAMENTOS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (1, 3, 'FIAMBRERIA')",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, DESCRIPCION_TIQUE, CODIGO_BARRAS, TIPO_CODIGO_BARRA, CODIGO_DEPARTAMENTO, TIPO_UNIDAD_MEDIDA, UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, TIPO_PORCENTAJE_IVA_CF, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH, ITEM_VENTA, ACTIVO, ACTUALIZA_BALANZAS) " &
                 "VALUES (1, 'Q1', 'QUESO CREMOSO', 'QUESO;CREMOSO', '2001234', 2, 3, 7, 'KG', 2, 2, 0, 0, 0, 0, 1, 1, 1), (1, 'S1', 'SALAME', 'SALAME', '2001235', 2, NULL, 7, 'KG', 2, 2, 0, 0, 0, 0, 1, 1, 1)",
                 "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, TIPO_ACTUALIZACION_PRECIO) VALUES (1, 'Q1', 1, 1250, 1), (1, 'S1', 1, 900, 1)")
        Using respondedor As New Respondedor(), qendra As New GALBERIX.frmListados_archivos_generar_qendra()
            respondedor.Respuestas(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
                Sub(f)
                    Dim arbol = f.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                    CType(arbol.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(arbol), FolderBrowserDialog).SelectedPath = carpeta
                    f.DialogResult = DialogResult.OK
                End Sub
            qendra.Show()
            qendra.GenerarToolStripButton1.PerformClick()
            Assert.Equal({"Proceso concluido."}, respondedor.Mensajes.ToArray())
            Dim lineas = IO.File.ReadAllLines(IO.Path.Combine(carpeta, "ABMPLU.txt"))
            Assert.Equal(1, lineas.Length)
            Dim campos = lineas(0).Split(";"c)
            Assert.Equal(10, campos.Length)
            Assert.Equal({"3", "2001234", "QUESO-CREMOSO", "2001234"}, campos.Take(4).ToArray())
            Assert.Contains("ABMPLU.txt con 1 PLUs.", qendra.TextBox1.Text)
        End Using
    End Sub

    ''' <summary>Archivos > Tesorería > Cotizaciones: the dollar at 1050,50 is stored with its cents.</summary>
    <Fact>
    Public Sub Cotizacion_ConDecimales_SeGuardaComoSeEscribio()
        Using respondedor As New Respondedor(), cotizaciones As New GALBERIX.frmArchivos_tesoreria_cotizaciones()
            cotizaciones.Show()
            Application.DoEvents()
            Dim dolar As DataGridViewRow = cotizaciones.dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("dgcCodigo").Value) = CInt(mTiposGeneral.TiposMonedaENUM.DOLARES))
            Dim fila = CType(dolar.DataBoundItem, DataRowView)
            fila("FECHA_COTIZACION") = Format(Date.Today, "dd/MM/yyyy")
            fila("COTIZACION_STR") = "1050,50"
            fila.EndEdit()
            cotizaciones.GrabarToolStripButton.PerformClick()
            Assert.Equal("Los registros han sido grabados.", String.Join(" | ", respondedor.Mensajes))
        End Using
        Assert.Equal(1050.5D, CDec(Leer("SELECT COTIZACION FROM TIPOS_MONEDA WHERE TIPO = " & CInt(mTiposGeneral.TiposMonedaENUM.DOLARES))))
    End Sub

    ''' <summary>
    ''' Movimientos > Compras > Comprobantes, a sale item on an A and on a B/C invoice: item Y01 (21 %, 12 units a
    ''' box) is loaded and 3 boxes at 100 are typed, the quantity last. The A line is accepted with the quantity's
    ''' box still in hand and comes out at 300 with 63 of VAT; the B/C line brings 36 units into stock, not 12.
    ''' </summary>
    <Fact>
    Public Sub ItemDeVentaDeFacturaDeCompra_ConLaCantidadCambiada_SeTotalizaYEntraAlStock()
        Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, UNIDAD_MEDIDA_COMPRA, COEFICIENTE_UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, BULTO) VALUES (1, 'Y01', 'YERBA X 1 KG', 'UN', 'CAJA', 12, " & CInt(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21) & ", 0)")
        Using respondedor As New Respondedor(), item As New GALBERIX.frmMovimientos_compras_facturas_A_item_venta()
            item.PARAMETRO_NUMERO_PROVEEDOR = 40
            item.txtCodigo.Text = "Y01"
            item.Show()
            item.txtPrecio.Focus()
            item.txtPrecio.Text = "100"
            item.txtCantidad.Focus()
            item.txtCantidad.Text = "3"
            item.cmdAceptar.PerformClick()
            Assert.Empty(respondedor.Mensajes)
            Assert.False(item.cancelado)
            Assert.Equal(300D, item.IMPORTE_SUBTOTAL)
            Assert.Equal(63D, item.IMPORTE_IVA)
        End Using
        Using respondedor As New Respondedor(), item As New GALBERIX.frmMovimientos_compras_facturas_CB_item_venta()
            item.PARAMETRO_NUMERO_PROVEEDOR = 40
            item.txtCodigo.Text = "Y01"
            item.Show()
            item.txtCantidad.Focus()
            item.txtCantidad.Text = "3"
            item.txtPrecio.Focus()
            item.txtPrecio.Text = "100"
            item.cmdAceptar.PerformClick()
            Assert.Empty(respondedor.Mensajes)
            Assert.False(item.CANCELADO)
            Assert.Equal(36D, Decimal.Parse(item.txtCantidad_ingresada_stock.Text))
        End Using
    End Sub

    ''' <summary>
    ''' Movimientos > Compras > Comprobantes B/C: item Y01 taken free (price 0) on supplier 40's invoice opens again on
    ''' Modificar, with a 0,00 % discount.
    ''' </summary>
    <Fact>
    Public Sub FacturaBC_ItemSinCargo_SeAbreParaModificar()
        Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, UNIDAD_MEDIDA_COMPRA, COEFICIENTE_UNIDAD_MEDIDA, TIPO_PORCENTAJE_IVA, BULTO) VALUES (1, 'Y01', 'YERBA X 1 KG', 'UN', 'CAJA', 12, " & CInt(mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21) & ", 0)")
        Dim porcentajes As New List(Of String)
        Using respondedor As New Respondedor(), factura As New GALBERIX.frmMovimientos_compras_facturas_CB()
            respondedor.Respuestas(GetType(GALBERIX.frmMovimientos_compras_facturas_CB_item_venta)) =
                Sub(f)
                    Dim item = CType(f, GALBERIX.frmMovimientos_compras_facturas_CB_item_venta)
                    If item.txtCodigo.Text = "" Then
                        item.txtCodigo.Focus()
                        item.txtCodigo.Text = "Y01"
                        item.txtCantidad.Focus()
                        item.cmdAceptar.PerformClick()
                    Else
                        porcentajes.Add(item.txtPorcentaje_bonificacion.Text)
                        item.cmdCancelar.PerformClick()
                    End If
                End Sub
            factura.PARAMETRO_REGISTRO = 0
            factura.PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.FACTURA
            factura.Show()
            factura.opProveedor_registrado.Checked = True
            factura.txtNumero_proveedor.Text = "40"
            factura.AgregarItemVentaToolStripButton.PerformClick()
            factura.Enabled = True
            Assert.Equal(1, factura.dg.Rows.Count)
            factura.dg.CurrentCell = factura.dg.Rows(0).Cells(factura.dgcCodigo.Index)
            factura.ModificarToolStripButton.PerformClick()
            Assert.Empty(respondedor.Mensajes)
        End Using
        Assert.Equal({"0,00"}, porcentajes)
    End Sub

    ''' <summary>
    ''' Movimientos > Producción > Órdenes de producción: two orders for 5 of PAQ1 with no plant number, finishing
    ''' this week; a sales order wants 25 next week. Listados > Producción > PRM, by weeks: next week 10 come from
    ''' the orders and 15 are missing, planned as 20 (lots of 10) to be ordered 2 days before.
    ''' </summary>
    <Fact>
    Public Sub PRM_ConDosOrdenesDeProduccion_PlanificaLoQueFalta()
        Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, PLANIFICAR_REQUERIMIENTOS, LOTE_PEDIDO, TIEMPO_REPOSICION) VALUES (1, 'PAQ1', 'YERBA X 1 KG', 'UN', 1, 10, 2)")
        Dim dia As Integer = 2
        Using respondedor As New Respondedor(), ordenes As New GALBERIX.frmMovimientos_ordenes_produccion()
            respondedor.Respuestas(GetType(GALBERIX.frmMovimientos_ordenes_produccion_grabar)) =
                Sub(f)
                    Dim orden = CType(f, GALBERIX.frmMovimientos_ordenes_produccion_grabar)
                    orden.txtCodigo.Text = "PAQ1" : orden.txtDescripcion.Text = "YERBA X 1 KG" : orden.txtUnidad_medida.Text = "UN"
                    orden.txtCantidad.Text = "5"
                    orden.txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
                    orden.txtFecha_inicio.Text = Format(Date.Today, "dd/MM/yyyy")
                    orden.txtFecha_terminacion.Text = Format(Date.Today.AddDays(dia), "dd/MM/yyyy")
                    orden.txtNumero1.Text = ""
                    orden.cmdAceptar.PerformClick()
                End Sub
            ordenes.Show()
            For Each d In {2, 3}
                dia = d
                ordenes.NuevoFEToolStripButton1.PerformClick()
                ordenes.Enabled = True
            Next
            Assert.Empty(respondedor.Mensajes)
        End Using
        Assert.Equal(2, CInt(Leer("SELECT COUNT(*) FROM ORDENES_PRODUCCION WHERE REGISTRO_CUIT = 1 AND NUMERO1 IS NULL")))

        Dim entrega As String = Format(Date.Today.AddDays(8), "yyyyMMdd")
        Ejecutar("INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, FECHA_VENCIMIENTO) VALUES (1, 0, 1, '" & Format(Date.Today, "yyyyMMdd") & "', '" & entrega & "')",
                 "INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) VALUES (1, 0, 1, 1, 'PAQ1', 25, 0, 0)")
        Using respondedor As New Respondedor(), prm As New GALBERIX.frmMovimientos_produccion_prm()
            prm.Show()
            prm.txtFecha_desde.Text = Format(Date.Today, "dd/MM/yyyy")
            prm.txtFecha_hasta.Text = Format(Date.Today.AddDays(14), "dd/MM/yyyy")
            prm.txtDias_por_ciclo.Text = "7"
            prm.ComenzarToolStripButton1.PerformClick()
            Assert.Empty(respondedor.Mensajes)
            Assert.True(prm.ExcelToolStripButton.Enabled)
        End Using
        Dim plan = GALBERIX.oMovimientos_produccion_prm.dsPRM.PRM
        Assert.Equal(1, plan.Rows.Count)
        Assert.Equal(Date.Today.AddDays(7), CDate(plan(0).F1))
        Assert.Equal(10D, plan(0).CANTIDAD_ORDENES)
        Assert.Equal(25D, plan(0).CANTIDAD_PEDIDOS)
        Assert.Equal(15D, plan(0).CANTIDAD_FALTANTE)
        Assert.Equal(20D, plan(0).CANTIDAD_PLANIFICADA)
        Assert.Equal(Date.Today.AddDays(5), plan(0).FECHA_ORDEN)
    End Sub

    ''' <summary>
    ''' PAQ2 takes 2 of MAT1 a unit (Archivos > Items de venta > Estructura); a sales order wants 25 PAQ2 next week.
    ''' PRM plans 30 PAQ2 (lots of 10) and, through the structure, 60 of MAT1, planned as 100 (lots of 50).
    ''' </summary>
    <Fact>
    Public Sub PRM_ItemConEstructura_PlanificaSusMateriales()
        Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, PLANIFICAR_REQUERIMIENTOS, LOTE_PEDIDO, TIEMPO_REPOSICION) VALUES (1, 'PAQ2', 'YERBA X 2 KG', 'UN', 1, 10, 2)",
                 "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, UNIDAD_MEDIDA, PLANIFICAR_REQUERIMIENTOS, LOTE_PEDIDO, TIEMPO_REPOSICION) VALUES (1, 'MAT1', 'BOLSA', 'UN', 0, 50, 4)",
                 "INSERT INTO TABLA_ITEMS_VENTA_ESTRUCTURA (REGISTRO_CUIT, CODIGO, CODIGO_MATERIA_PRIMA, CANTIDAD) VALUES (1, 'PAQ2', 'MAT1', 2)",
                 "INSERT INTO VENTAS_PEDIDOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, FECHA_VENCIMIENTO) VALUES (1, 0, 2, '" & Format(Date.Today, "yyyyMMdd") & "', '" & Format(Date.Today.AddDays(8), "yyyyMMdd") & "')",
                 "INSERT INTO VENTAS_PEDIDOS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CANTIDAD, CANTIDAD_IMPUTADO, CANTIDAD_ANULADO) VALUES (1, 0, 2, 1, 'PAQ2', 25, 0, 0)")
        Using respondedor As New Respondedor(), prm As New GALBERIX.frmMovimientos_produccion_prm()
            prm.Show()
            prm.txtFecha_desde.Text = Format(Date.Today, "dd/MM/yyyy")
            prm.txtFecha_hasta.Text = Format(Date.Today.AddDays(14), "dd/MM/yyyy")
            prm.txtDias_por_ciclo.Text = "7"
            prm.ComenzarToolStripButton1.PerformClick()
            Assert.Empty(respondedor.Mensajes)
        End Using
        Dim plan = GALBERIX.oMovimientos_produccion_prm.dsPRM.PRM
        Assert.Equal(30D, plan.FindByF1CODIGO(Date.Today.AddDays(7), "PAQ2").CANTIDAD_PLANIFICADA)
        Dim material = plan.FindByF1CODIGO(Date.Today.AddDays(7), "MAT1")
        Assert.Equal(60D, material.CANTIDAD_PEDIDOS)
        Assert.Equal(100D, material.CANTIDAD_PLANIFICADA)
        Assert.Equal(Date.Today.AddDays(3), material.FECHA_ORDEN)
    End Sub

    ''' <summary>
    ''' Listados > Tesorería > Vencimientos de proveedores: supplier 40's invoice on account due this week opens on
    ''' the screen with the supplier's document kind by name.
    ''' </summary>
    <Fact>
    Public Sub VencimientosDeProveedores_AbrenConSusFilas()
        Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_VENCE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, IMPORTE_TOTAL, IMPORTE_PAGADO, ANULADO) VALUES (1, 1, '" &
                 Format(Date.Today, "yyyyMMdd") & "', '" & Format(Date.Today.AddDays(3), "yyyyMMdd") & "', 5, 'A', 2, 100, 40, " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", '20111111112', 'TRANSPORTES DEL SUR', " & CInt(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE) & ", 1210, 0, 0)")
        Dim visto As GALBERIX.DataSetListados_movimientos_tesoreria_vencimientos_proveedores = Nothing
        Using respondedor As New Respondedor(), listado As New GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores()
            respondedor.Respuestas(GetType(GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla)) =
                Sub(f)
                    visto = CType(f, GALBERIX.frmListados_movimientos_tesoreria_vencimientos_proveedores_pantalla).ds
                    f.Close()
                End Sub
            listado.Show()
            listado.txtFecha_vencimiento_desde.Text = Format(Date.Today, "dd/MM/yyyy")
            listado.txtFecha_vencimiento_hasta.Text = Format(Date.Today.AddDays(7), "dd/MM/yyyy")
            listado.txtFecha_vencimiento_desde.Focus()
            listado.txtFecha_vencimiento_hasta.Focus()
            listado.PantallaToolStripButton.PerformClick()
            Assert.Empty(respondedor.Mensajes)
        End Using
        Assert.NotNull(visto)
        Assert.Equal(1, visto.PROVEEDORES.Rows.Count)
        Assert.Equal("CUIT", visto.PROVEEDORES(0).TIPO_DOCUMENTO)
    End Sub

    ''' <summary>
    ''' Listados > Costos > Informe de costo total for the production centres: centre C1 with no cost entries yet
    ''' gives the report with its column and no records counted.
    ''' </summary>
    <Fact>
    Public Sub CostoTotal_UnCentroSinAsientos_DaElInforme()
        Ejecutar("INSERT INTO TABLA_CENTROS_COSTO (REGISTRO, REGISTRO_CUIT, CODIGO, DESCRIPCION, IMPUTABLE, TIPO) VALUES (1, 1, 'C1', 'SECADERO', 1, 1)",
                 "INSERT INTO TABLA_CUENTAS_COSTOS (REGISTRO, REGISTRO_CUIT, CODIGO, DESCRIPCION, IMPUTABLE) VALUES (1, 1, '1', 'MANO DE OBRA', 1)")
        Dim visto As GALBERIX.DataSetListados_movimientos_costos_costo_total = Nothing
        Using respondedor As New Respondedor(), informe As New GALBERIX.frmListados_movimientos_costos_costo_total()
            informe.Show()
            Application.DoEvents()
            informe.txtFecha_desde.Text = Format(Date.Today.AddDays(-30), "dd/MM/yyyy")
            informe.txtFecha_hasta.Text = Format(Date.Today, "dd/MM/yyyy")
            informe.lvFiltroCentrosCosto.Items(0).Checked = True
            informe.CalculoToolStripButton1.PerformClick()
            Assert.Equal("El proceso ha concluido.", String.Join(" | ", respondedor.Mensajes))
            respondedor.Respuestas(GetType(GALBERIX.frmListados_movimientos_costos_costo_total_pantalla)) =
                Sub(f)
                    visto = CType(f, GALBERIX.frmListados_movimientos_costos_costo_total_pantalla).PARAMETRO_DATASET_LISTADOS_MOVIMIENTOS_COSTOS_TOTAL
                    f.Close()
                End Sub
            informe.PantallaToolStripButton.PerformClick()
        End Using
        Assert.Equal(1, visto.CENTROS_COSTO.Rows.Count)
        Assert.Equal(0, visto.CENTROS_COSTO(0).CANTIDAD_REGISTROS)
    End Sub

    ''' <summary>Supplier 40's invoice A 0002-00000100 of 1210.00 on current account, unpaid, of IVA condition 1, dated today.</summary>
    Private Shared Sub FacturaDeHoy()
        Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_TOTAL, IMPORTE_PAGADO, ANULADO) VALUES (1, 1, '" &
                 Format(Date.Today, "yyyyMMdd") & "', '" & Format(Date.Today, "yyyyMMdd") & "', 5, 'A', 2, 100, 1, 40, 1, " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", '20111111112', 'TRANSPORTES DEL SUR', " & CInt(mTiposGeneral.TiposCondicionVentaENUM.CUENTA_CORRIENTE) & ", 1000, 210, 1210, 0, 0)")
    End Sub

    ''' <summary>The text a report viewer shows: the report's title, parameters and rows.</summary>
    Private Shared Function Informe(visor As CrystalDecisions.Windows.Forms.CrystalReportViewer) As String
        Return visor.Controls(0).Text
    End Function

    ''' <summary>The form of a save dialog under Mono, answered with the file name the test gives.</summary>
    Private Shared ReadOnly DialogoGuardar As Type = GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)

    ''' <summary>
    ''' Listados > Compras > Facturas printed by IVA condition and by sale condition: the report of each grouping opens
    ''' with supplier 40's invoice (the grouped query is a derived table and needs its parentheses).
    ''' </summary>
    <Fact>
    Public Sub FacturasDeCompra_ImpresasPorCondicionDeIvaYDeVenta_DanElInformeConLaFactura()
        FacturaDeHoy()
        Dim informes As New List(Of String)
        Using respondedor As New Respondedor(), listado As New GALBERIX.frmListados_movimientos_compras_facturas()
            respondedor.Respuestas(GetType(GALBERIX.frmReportesViewerConResumen)) =
                Sub(f)
                    informes.Add(Informe(CType(f, GALBERIX.frmReportesViewerConResumen).crv1))
                    f.Close()
                End Sub
            listado.Show()
            listado.txtFecha_contable_desde.Text = Format(Date.Today, "dd/MM/yyyy")
            listado.txtFecha_contable_hasta.Text = Format(Date.Today, "dd/MM/yyyy")
            For Each pagina In {2, 3}
                listado.tc.SelectedIndex = pagina
                Application.DoEvents()
                listado.ImpresoraToolStripButton.PerformClick()
            Next
            Assert.Empty(respondedor.Mensajes)
        End Using
        Assert.Equal(2, informes.Count)
        Assert.All(informes, Sub(texto) Assert.Contains("REGISTROS_FACTURAS (1 filas)", texto))
    End Sub

    ''' <summary>
    ''' Listados > Compras > Facturas exported by IVA condition after the dates were typed anew for a day without
    ''' purchases: the condition's sheet has no rows and its total row holds 0, not a sum that takes in its own cell.
    ''' </summary>
    <Fact>
    Public Sub FacturasDeCompra_ExcelPorCondicionDeIvaSinComprasEnElPeriodo_TotalEnCero()
        FacturaDeHoy()
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "compras-iva-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Using respondedor As New Respondedor(), listado As New GALBERIX.frmListados_movimientos_compras_facturas()
            respondedor.Respuestas(DialogoGuardar) = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
            listado.Show()
            listado.txtFecha_contable_desde.Text = Format(Date.Today, "dd/MM/yyyy")
            listado.txtFecha_contable_hasta.Text = Format(Date.Today, "dd/MM/yyyy")
            listado.tc.SelectedIndex = 2
            Application.DoEvents()
            Assert.Equal(1, listado.lvCondicion_iva.CheckedItems.Count)
            ' the dates typed again, a year back, and the export clicked straight away
            listado.txtFecha_contable_desde.Text = Format(Date.Today.AddYears(-1), "dd/MM/yyyy")
            listado.txtFecha_contable_hasta.Text = Format(Date.Today.AddYears(-1), "dd/MM/yyyy")
            Try
                listado.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
            Assert.Empty(respondedor.Mensajes)
        End Using
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            Dim hoja = libro.Worksheet(1)
            Dim columna = hoja.Row(9).CellsUsed().First(Function(c) c.GetString() = "TOTAL").Address.ColumnNumber
            Dim total = hoja.Cell(10, columna)
            Assert.True(total.HasFormula)
            Assert.DoesNotContain(total.Address.ToStringRelative(), total.FormulaA1)
        End Using
    End Sub

    ''' <summary>
    ''' Listados > Compras > Resumen de deuda printed for two suppliers: supplier 40's advance of 250.00 with 100.00
    ''' applied keeps its 100.00 applied after the next supplier's invoices are read in.
    ''' </summary>
    <Fact>
    Public Sub ResumenDeDeuda_ImpresoConDosProveedores_ConservaLoImputadoDelPrimero()
        Dim hoy = Format(Date.Today, "yyyyMMdd")
        Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CONDICION_IVA, CODIGO_PROVINCIA) VALUES (1, 41, 'ZONDA SRL', " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", '20222222223', 1, 14)",
                 "INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, IMPORTE_PAGO_A_CUENTA, IMPORTE_PAGO_A_CUENTA_IMPUTADO, ANULADO, F_ALTA) VALUES (1, 1, '" & hoy & "', 1, 1, 40, 'TRANSPORTES DEL SUR', " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", 250, 100, 0, '" & hoy & "')",
                 "INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, FECHA, FECHA_CONTABLE, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, TIPO_INTERNO, NUMERO_PROVEEDOR, CONDICION_IVA, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, CONDICION_VENTA, IMPORTE_TOTAL, IMPORTE_PAGADO, IMPORTE_OTROS_CREDITOS, ANULADO, F_ALTA) VALUES (1, 2, '" &
                 hoy & "', '" & hoy & "', 5, 'A', 3, 7, 1, 41, 1, " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", '20222222223', 'ZONDA SRL', " & CInt(mTiposGeneral.CondicionVentaENUM.Cuenta_corriente) & ", 500, 0, 0, 0, '" & hoy & "')")
        Dim texto As String = Nothing
        Using respondedor As New Respondedor(), listado As New GALBERIX.frmListados_movimientos_compras_resumen_deuda()
            respondedor.Respuestas(GetType(GALBERIX.frmReportesViewerConResumen)) =
                Sub(f)
                    texto = Informe(CType(f, GALBERIX.frmReportesViewerConResumen).crv1)
                    f.Close()
                End Sub
            listado.Show()
            Assert.Equal({"40", "41"}, listado.lvProveedores.CheckedItems.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray())
            listado.ImpresoraToolStripButton.PerformClick()
            Assert.Empty(respondedor.Mensajes)
        End Using
        Dim lineas = texto.Split({ControlChars.CrLf, ControlChars.Lf}, StringSplitOptions.None).ToList()
        Dim columnas = lineas(lineas.FindIndex(Function(l) l.StartsWith("COMPROBANTES (")) + 1).Split(";"c).ToList()
        Dim orden = lineas.Single(Function(l) l.Split(";"c).Length = columnas.Count AndAlso l.Split(";"c)(columnas.IndexOf("DESCRIPCION_CORTA_TIPO_COMPROBANTE")) = "OP").Split(";"c)
        Assert.Equal(100D, Decimal.Parse(orden(columnas.IndexOf("IMPORTE_PAGO_A_CUENTA_IMPUTADO"))))
    End Sub

    ''' <summary>
    ''' Listados > Compras > Resumen de deuda, entry 0: a payment order saved without a supplier, an advance of 300.00,
    ''' is in the print and in the Excel sheet.
    ''' </summary>
    <Fact>
    Public Sub ResumenDeDeuda_OrdenSinProveedor_SaleImpresaYEnExcel()
        Dim hoy = Format(Date.Today, "yyyyMMdd")
        Ejecutar("INSERT INTO ORDENES_PAGO (REGISTRO_CUIT, REGISTRO, FECHA, NUMERO1, NUMERO2, NUMERO_PROVEEDOR, NOMBRE, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, IMPORTE_PAGO_A_CUENTA, IMPORTE_PAGO_A_CUENTA_IMPUTADO, ANULADO, F_ALTA) VALUES (1, 1, '" & hoy & "', 1, 9, NULL, 'PAGOS VARIOS', " & CInt(mTiposGeneral.TiposDocumentoENUM.CUIT) & ", '20333333334', 300, 0, 0, '" & hoy & "')")
        Dim archivo = IO.Path.Combine(IO.Path.GetTempPath(), "deuda-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim texto As String = Nothing
        Using respondedor As New Respondedor(), listado As New GALBERIX.frmListados_movimientos_compras_resumen_deuda()
            respondedor.Respuestas(GetType(GALBERIX.frmReportesViewerConResumen)) =
                Sub(f)
                    texto = Informe(CType(f, GALBERIX.frmReportesViewerConResumen).crv1)
                    f.Close()
                End Sub
            respondedor.Respuestas(DialogoGuardar) = Sub(f) DataMembersColumnsTests.GuardarComo(f, archivo)
            listado.Show()
            Assert.Equal({"0"}, listado.lvProveedores.CheckedItems.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray())
            listado.ImpresoraToolStripButton.PerformClick()
            Try
                listado.ExcelToolStripButton.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' the workbook written is then opened with the desktop's program for it, which this station lacks
            End Try
            Assert.Empty(respondedor.Mensajes)
        End Using
        Assert.Contains("COMPROBANTES (1 filas)", texto)
        Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
            ' the captions on row 9, the order on row 10
            Dim hoja = libro.Worksheet(1)
            Dim columna = hoja.Row(9).CellsUsed().First(Function(c) c.GetString() = "DESCRIPCION_CORTA_TIPO_COMPROBANTE").Address.ColumnNumber
            Assert.Equal("OP", hoja.Cell(10, columna).GetString())
        End Using
    End Sub

End Class
