Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Xunit
Imports ZenlaNix

' The code tables' keys and the columns that store them, through the program's own screens on a
' database made by frmBase_datos_crear: the lists show what is stored when a company, a customer or
' a supplier is reopened, and the purchase and manual invoices whose screens cast a list's value
' straight to its enum are saved. The tests run in the locale the program is used in (es_AR, as
' .ci/run starts them), where its screens write and read dates day first.
<Collection("mDB")>
Public Class CodeKeysTests
    Implements IDisposable

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub La_empresa_un_cliente_y_un_proveedor_se_reabren_con_su_condicion_de_iva_y_su_provincia()
        Using cajero As New PointOfSaleTests.Cajero()
            ' The company: responsible registered, province 914 (Misiones), as Estacion stores it.
            PointOfSaleTests.Estacion("GTCK", cajero)
            Using empresa As New GALBERIX.frmArchivos_admin_cuits_grabar()
                empresa.PARAMETRO_REGISTRO = mDB.REGISTRO_CUIT
                empresa.Show()
                Assert.Equal(CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO), empresa.txtCondicion_iva.SelectedValue)
                Assert.Equal(CShort(914), empresa.txtCodigo_provincia.SelectedValue)
                Assert.Equal(CShort(TiposRegimenIngresosBrutosENUM.IngresosBrutosMisiones), empresa.txtTipo_ingresos_brutos.SelectedValue)
            End Using

            ' A supplier typed on its screen, then reopened.
            Dim mensajes As New List(Of String)
            Using alta As New GALBERIX.frmArchivos_proveedores_grabar()
                alta.Show()
                alta.txtNombre.Text = "YERBATERA DEL NORTE SRL"
                alta.txtTipo_documento.SelectedValue = CShort(TiposDocumentoENUM.CUIT)
                alta.txtNumero_documento.Text = "20111111112"
                alta.txtCondicion_iva.SelectedValue = CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO)
                alta.txtCalle.Text = "RUTA 12"
                alta.txtLocalidad.Text = "OBERA"
                alta.txtCodigo_provincia.SelectedValue = CShort(914)
                alta.txtCondicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CUENTA_CORRIENTE)
                alta.cmdGrabar.PerformClick()
                Assert.False(alta.CANCELADO, String.Join(" | ", cajero.Mensajes))
            End Using
            Using proveedor As New GALBERIX.frmArchivos_proveedores_grabar()
                proveedor.PARAMETRO_NUMERO = 1
                proveedor.Show()
                Assert.Equal("YERBATERA DEL NORTE SRL", proveedor.txtNombre.Text)
                Assert.Equal(CInt(TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO), proveedor.txtCondicion_iva.SelectedValue)
                Assert.Equal(CShort(914), proveedor.txtCodigo_provincia.SelectedValue)
                Assert.Equal(CInt(TiposCondicionVentaENUM.CUENTA_CORRIENTE), proveedor.txtCondicion_venta.SelectedValue)
            End Using

            ' A customer on file, reopened on its screen.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, CONDICION_IVA, TIPO_CONDICION_IIBB, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, CALLE, LOCALIDAD, CODIGO_PROVINCIA, CONDICION_VENTA, TIPO_CUENTA_CORRIENTE, CODIGO_LISTA_PRECIOS) " &
                                      "VALUES (@R, 10, 'ALMACEN DON PEDRO', 5, 1, 96, '20111222', 'SAN MARTIN', 'POSADAS', 914, 1, 1, 1)")
            Using cliente As New GALBERIX.frmArchivos_clientes_grabar()
                cliente.PARAMETRO_NUMERO = 10
                cliente.Show()
                Assert.Equal("ALMACEN DON PEDRO", cliente.txtNombre.Text)
                Assert.Equal(CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL), cliente.txtCondicion_iva.SelectedValue)
                Assert.Equal(CShort(914), cliente.txtCodigo_provincia.SelectedValue)
                Assert.Equal(CInt(TiposCondicionVentaENUM.CONTADO), cliente.txtTipo_condicion_venta.SelectedValue)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub La_fecha_de_un_remito_de_talonario_se_escribe_dia_primero()
        Using cajero As New PointOfSaleTests.Cajero()
            PointOfSaleTests.Estacion("GTCF", cajero)
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_UNIDAD_NEGOCIO, NUMERO_ESTABLECIMIENTO) VALUES (@R, 4, 1, 1)")
            ' The manual pad's date as the user writes it: the 25th of November.
            Using numero As New GALBERIX.frmMovimientos_ventas_remitos_grabar_dialogo_numero()
                numero.Show()
                numero.txtFecha.Text = "25/11/" & Date.Today.Year
                numero.txtLetra.Text = "X"
                numero.txtNumero1.Text = "00004"
                numero.txtNumero2.Text = "00000001"
                numero.cmdAceptar.PerformClick()
                Application.DoEvents()
                Assert.False(numero.CANCELADO, String.Join(" | ", cajero.Mensajes))
                Assert.Equal(New Date(Date.Today.Year, 11, 25), Date.Parse(numero.txtFecha.Text))
            End Using
        End Using
    End Sub

End Class
