' Settings and profiles through the program's screens, on a branch database of the SQL Server
' stand-in made by frmBase_datos_crear (PointOfSaleTests.Estacion): Archivos > Parámetros generales >
' Ventas en cuenta corriente, saved and read back by its screen and by a fiscal invoice B on the
' HASAR 2G stand-in; Archivos > Perfil de ventas of the point-of-sale menu; the title of Ayuda >
' Extender licencia de uso.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ImpresoraFiscalSimulada
Imports Xunit
Imports ZenlaNix

<Collection("mDB")>
Public Class SettingsAndProfilesTests
    Implements IDisposable

    Public Sub New()
        Environment.SetEnvironmentVariable("IMPRESORA_FISCAL_SIMULADA_DIR", IO.Path.Combine(IO.Path.GetTempPath(), "ImpresoraFiscalSimulada_" & Guid.NewGuid().ToString("N")))
        ControladorFiscal.ReiniciarTodas()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    Private Shared Sub Elegir(ByVal combo As ComboBox, ByVal valor As Integer)
        combo.SelectedIndex = Enumerable.Range(0, combo.Items.Count).First(Function(i) CInt(CType(combo.Items(i), DataRowView)(combo.ValueMember)) = valor)
    End Sub

    ''' <summary>
    ''' Ventas en cuenta corriente ticked and saved reopens ticked; then a fiscal invoice B on current
    ''' account prints, after the invoice, the current-account acknowledgement on the printer.
    ''' </summary>
    <Fact>
    Public Sub Ventas_en_cuenta_corriente_reabre_grabado_y_la_factura_imprime_su_constancia()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCC", cajero)

            cajero.Acciones("frmArchivos_parametros_ventas_cuenta_corriente") =
                Sub(f)
                    Dim p = CType(f, GALBERIX.frmArchivos_parametros_ventas_cuenta_corriente)
                    p.chkImprimir_tique_ctacte.Checked = True
                    p.cmdGrabar.PerformClick()
                End Sub
            ' As the node of Archivos > Parámetros generales opens it, then opened again.
            GALBERIX.My.Forms.frmArchivos_parametros_ventas_cuenta_corriente.ShowDialog()
            GALBERIX.My.Forms.frmArchivos_parametros_ventas_cuenta_corriente.Dispose()
            Using otra As New GALBERIX.frmArchivos_parametros_ventas_cuenta_corriente()
                otra.Show()
                Assert.True(otra.chkImprimir_tique_ctacte.Checked)
            End Using

            ' The station's HASAR 2G (point of sale 1), a seller, an item and a customer on current account.
            oConfiguracionLocalEmpresa.IP_IMPRESORA_FISCAL = "127.0.0.1"
            oConfiguracionLocalEmpresa.PUERTO_TCP_IMPRESORA_FISCAL = 1602
            oConfiguracionLocalEmpresa.VELOCIDAD_IMPRESORA_FISCAL = 9600
            oConfiguracionLocalEmpresa.LONGITUD_MEDIO_PAGO_IMPRESORA_FISCAL = 20
            oConfiguracionLocalEmpresa.LONGITUD_DOMICILIO = 40
            oConfiguracionLocalEmpresa.LONGITUD_ENCABEZADO = 40
            oConfiguracionLocalEmpresa.LONGITUD_PIE = 40
            oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = 250
            oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = True
            oConfiguracionLocalEmpresa.TIPO_CONCEPTO_FACTURA_VENTA = TiposConceptoFacturaVentaENUM.PRODUCTOS
            For Each orden In {
                "INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 1, 1, 1)",
                "INSERT INTO TABLA_CAJAS (REGISTRO_CUIT, NUMERO, DESCRIPCION, NUMERO_CIERRE, NUMERO_LOCAL) VALUES (@R, 1, 'CAJA 1', 1, 1)",
                "INSERT INTO TABLA_VENDEDORES (REGISTRO_CUIT, NUMERO, NOMBRE, NOMBRE_USUARIO, REGISTRO_PERFIL_VENTAS, ACTIVO) VALUES (@R, 1, 'VENDEDOR', 'SUPERVISOR', 1, 1)"}
                PointOfSaleTests.Ejecutar(orden)
            Next
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using trs = cn.BeginTransaction()
                    oTABLA_LISTAS_PRECIOS.INSERT(trs, 1, "LISTA GENERAL", 0)
                    oTABLA_ITEMS_VENTA.INSERT(trs, "100", "YERBA MATE 1KG", "", "", "YERBA MATE", "7790000000100", TiposCodigoBarraENUM.EAN13, 1S, "UN", "CAJA", 12D,
                                      Integer.MinValue, Short.MinValue, TiposPorcentajeIvaENUM.IVA_21, TiposPorcentajeIvaENUM.IVA_21, 1, False, False, "",
                                      TiposItemsVentaENUM._NORMAL, 80D, TiposActualizacionPrecioCompraENUM.INFORMADO_1, 25D, 100D, Today,
                                      0D, 0D, 0D, 0D, 1, Integer.MinValue, False, False, False, True, False, False, 0, False, 0D, 0D, False, False, "", False, "", False, Nothing)
                    oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trs, "100", 1, 100D, Today, TiposActualizacionPrecioVentaENUM.PrecioEditable, 0, 0)
                    oTABLA_CLIENTES.INSERT(trs, 10, "JUAN PEREZ", TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL, 1, TiposDocumentoENUM.DNI, "28111222", "", "BELGRANO", "55", "", "", "POSADAS", "3300", 14, "",
                                           TiposCondicionVentaENUM.CUENTA_CORRIENTE, "", "", "", 1, 0D, 0D, False, TiposCuentaCorrienteENUM.ILIMITADA, 0D, "", "", Nothing)
                    trs.Commit()
                End Using
            End Using

            cajero.Acciones("frmMovimientos_tesoreria_cobros_ctacte") = Sub(f) CType(f, GALBERIX.frmMovimientos_tesoreria_cobros_ctacte).cmdAceptar.PerformClick()
            ' The invoice B screen as oMovimientosVentasFacturacion.Nuevo hands it the fiscal printer's point of sale.
            Using f As New GALBERIX.frmMovimientos_ventas_facturas_B
                f.PARAMETRO_TIPO_COMPROBANTE = TiposComprobanteENUM.FACTURA_B
                f.PARAMETRO_PUNTO_VENTA = 1
                f.PARAMETRO_NUMERO_CAJA = 1
                f.PARAMETRO_NUMERO_ALMACEN = Short.MinValue
                f.PARAMETRO_NUMERO_VENDEDOR = 1
                f.PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.CONTROLADOR_FISCAL
                f.PARAMETRO_CODIGO_LISTA_PRECIOS = 1
                f.PARAMETRO_TIPO_CONTROL_ENTREGA = TiposControlEntregaFacturaVentaENUM.ENTREGAN_FACTURA
                f.PARAMETRO_NUMERO_LOCAL_NC = 0
                f.PARAMETRO_REGISTRO_FACTURA_NC = Integer.MinValue
                f.PARAMETRO_REGISTRO_PRESUPUESTO = Integer.MinValue
                f.PARAMETRO_REGISTRO_PEDIDO = Integer.MinValue
                f.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 1
                f.PARAMETRO_NUMERO_ESTABLECIMIENTO = 1
                ' Mono's grid opens its empty new row through the binding source (see ElectronicInvoiceTests).
                f.dg.AllowUserToAddRows = False
                f.Show()
                Application.DoEvents()
                f.txtNumero_cliente.Focus()
                f.txtNumero_cliente.Text = "10"
                f.txtEscaner.Focus()
                Assert.Equal("JUAN PEREZ", f.txtNombre.Text)
                Elegir(f.txtTipo_condicion_iva, TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
                Elegir(f.txtTipo_condicion_venta, TiposCondicionVentaENUM.CUENTA_CORRIENTE)
                f.txtEscaner.Text = "'100"
                PointOfSaleTests.Tecla(f.txtEscaner, Keys.Enter)
                Assert.Equal(1, f.dg.Rows.Count)
                f.cmdImprimirImpresoraFiscal.PerformClick()
                Assert.False(f.CANCELADO, String.Join(" | ", cajero.Mensajes))
            End Using

            Dim impreso = ControladorFiscal.Obtener("HASAR2G:127.0.0.1:1602").Impreso
            Assert.Contains(impreso, Function(l) l.StartsWith("ABRIR NoFiscal"))
            Assert.Contains("N* DE COMPROBANTE: FB 00001-00000001", impreso)
        End Using
    End Sub

    ''' <summary>
    ''' SUPERVISOR adds a sales profile and changes its control type from the point-of-sale menu's
    ''' Archivos > Perfil de ventas; the list shows the type's description each time.
    ''' </summary>
    <Fact>
    Public Sub Supervisor_agrega_y_modifica_un_perfil_de_ventas_y_la_lista_muestra_su_tipo_de_control()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTPF", cajero)
            Dim tipos As New List(Of String)
            Dim tipoNuevo As TiposControlEntregaFacturaVentaENUM = TiposControlEntregaFacturaVentaENUM.REMITOS
            cajero.Acciones("frmArchivos_parametros_perfiles_ventas1") =
                Sub(f)
                    Dim lista = CType(f, GALBERIX.frmArchivos_parametros_perfiles_ventas1)
                    Try
                        If tipos.Count > 0 Then
                            ' Opened again: the list as it reads the saved profiles.
                            tipos.Add(lista.dg.Rows.Count & " " & CStr(lista.dg.Rows(0).Cells(lista.dgcDescripcion.Index).FormattedValue) & " " & CStr(lista.dg.Rows(0).Cells(lista.dgcTipo_control_entrega_facturas.Index).FormattedValue))
                            Return
                        End If
                        lista.NuevoToolStripButton.PerformClick()
                        ' Mono leaves a form disabled when the dialog it opened ends by Hide, and
                        ' its grid without a current row; the user clicks the profile's row.
                        lista.Enabled = True
                        lista.dg.CurrentCell = lista.dg.Rows(0).Cells(lista.dgcDescripcion.Index)
                        tipos.Add(CStr(lista.dg.CurrentRow.Cells(lista.dgcTipo_control_entrega_facturas.Index).FormattedValue))
                        tipoNuevo = TiposControlEntregaFacturaVentaENUM.EntregasParciales
                        lista.ModificarToolStripButton.PerformClick()
                    Finally
                        lista.Enabled = True
                        lista.cmdSalir.PerformClick()
                    End Try
                End Sub
            cajero.Acciones("frmArchivos_parametros_perfiles_ventas2") =
                Sub(f)
                    Dim perfil = CType(f, GALBERIX.frmArchivos_parametros_perfiles_ventas2)
                    If perfil.PARAMETRO_REGISTRO = 0 Then perfil.txtDescripcion.Text = "MOSTRADOR"
                    Elegir(perfil.txtTipo_control_entrega_factura, tipoNuevo)
                    perfil.cmdAplicar.PerformClick()
                End Sub
            ' Mono's grid keeps the bound row that Modificar removes with Rows.Remove (Windows deletes
            ' it), so the changed profile is read in the list as the menu opens it again.
            Using menu As New GALBERIX.frmPV_Menu()
                menu.Show()
                menu.PerfileslVentasToolStripMenuItem2.PerformClick()
                menu.PerfileslVentasToolStripMenuItem2.PerformClick()
                menu.Close()
            End Using

            Assert.Equal({DescripcionTipo(TiposControlEntregaFacturaVentaENUM.REMITOS),
                          "1 MOSTRADOR " & DescripcionTipo(TiposControlEntregaFacturaVentaENUM.EntregasParciales)}, tipos.ToArray())
        End Using
    End Sub

    Private Shared Function DescripcionTipo(ByVal tipo As TiposControlEntregaFacturaVentaENUM) As String
        Return CStr(PointOfSaleTests.Leer("SELECT DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA WHERE TIPO = @P0", CInt(tipo)).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Ayuda > Extender licencia de uso says "ha vencido" only of a date already past; a licence in
    ''' force through a later date is titled with the day it ends.
    ''' </summary>
    <Fact>
    Public Sub El_titulo_de_extender_licencia_dice_vencida_solo_si_la_fecha_ya_paso()
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddYears(1)
        Using f As New GALBERIX.frmHabilitacionLicenciaUso()
            f.Show()
            Assert.Equal("La licencia de uso vence el " & Format(Today.AddYears(1), "dd/MM/yyyy"), f.txtTitulo.Text)
        End Using
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Today.AddDays(-1)
        Using f As New GALBERIX.frmHabilitacionLicenciaUso()
            f.Show()
            Assert.Equal("La licencia de uso ha vencido el " & Format(Today.AddDays(-1), "dd/MM/yyyy"), f.txtTitulo.Text)
        End Using
    End Sub

End Class
